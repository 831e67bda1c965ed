<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrincipal
    Inherits SistemaRecordatorio.frmModeloForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.btnAnterior = New System.Windows.Forms.Button
        Me.btnProximo = New System.Windows.Forms.Button
        Me.btnEntrevistador = New System.Windows.Forms.Button
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbEscola = New System.Windows.Forms.ComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtCodEscola = New System.Windows.Forms.TextBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbTurma = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.LabelAlun = New System.Windows.Forms.Label
        Me.cmbAluno = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCodAluno = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.rb0 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.rb0_2 = New System.Windows.Forms.RadioButton
        Me.rb1_2 = New System.Windows.Forms.RadioButton
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G1 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G1 = New System.Windows.Forms.RadioButton
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G2 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G2 = New System.Windows.Forms.RadioButton
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G3 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G3 = New System.Windows.Forms.RadioButton
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G4 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G4 = New System.Windows.Forms.RadioButton
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G5 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G5 = New System.Windows.Forms.RadioButton
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G6 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G6 = New System.Windows.Forms.RadioButton
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G7 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G7 = New System.Windows.Forms.RadioButton
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.rb0_3_G8 = New System.Windows.Forms.RadioButton
        Me.rb1_3_G8 = New System.Windows.Forms.RadioButton
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.rb0_4 = New System.Windows.Forms.RadioButton
        Me.rb1_4 = New System.Windows.Forms.RadioButton
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.rb0_5_G1 = New System.Windows.Forms.RadioButton
        Me.rb1_5_G1 = New System.Windows.Forms.RadioButton
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.rb0_5_G2 = New System.Windows.Forms.RadioButton
        Me.rb1_5_G2 = New System.Windows.Forms.RadioButton
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.rb0_5_G3 = New System.Windows.Forms.RadioButton
        Me.rb1_5_G3 = New System.Windows.Forms.RadioButton
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.rb0_5_G4 = New System.Windows.Forms.RadioButton
        Me.rb1_5_G4 = New System.Windows.Forms.RadioButton
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.rb0_5_G5 = New System.Windows.Forms.RadioButton
        Me.rb1_5_G5 = New System.Windows.Forms.RadioButton
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.rb0_5_G6 = New System.Windows.Forms.RadioButton
        Me.rb1_5_G6 = New System.Windows.Forms.RadioButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbSimRecordatorio = New System.Windows.Forms.RadioButton
        Me.rbNaoRecordatorio = New System.Windows.Forms.RadioButton
        Me.lblAlimento = New System.Windows.Forms.Label
        Me.txtAlimentacao = New System.Windows.Forms.TextBox
        Me.cmbAlimento = New System.Windows.Forms.ComboBox
        Me.btnExcluirAlimentonovo = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbPreparacao = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbHora = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbLocal = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbOcasiao = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.cmbUnidade = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtQuantidade = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmbAdicao = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbAdicao2 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbAdicao3 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbAdicao4 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbAdicao5 = New System.Windows.Forms.ComboBox
        Me.btnSalvaAlimento = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.DataGridViewAlimentosAdicionados = New System.Windows.Forms.DataGridView
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtcodAluno2 = New System.Windows.Forms.TextBox
        Me.txtNomeAluno = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.DataGridViewAlimentosRel = New System.Windows.Forms.DataGridView
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblAlunosColetados = New System.Windows.Forms.Label
        Me.btnEncerrar = New System.Windows.Forms.Button
        Me.btnDescarga = New System.Windows.Forms.Button
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.LblStatus = New System.Windows.Forms.Label
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label18 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.DataGridViewImageColumn1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewImageColumn2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ALIMENTO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.PREPARACAO = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HORA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LOCAL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewImageColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewImageColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UNIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.QUANTIDADE = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewAlimentosAdicionados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewAlimentosRel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(968, 34)
        Me.P1.TabIndex = 14
        '
        'picAjuda
        '
        Me.picAjuda.Location = New System.Drawing.Point(968, 8)
        Me.picAjuda.TabIndex = 15
        '
        'ckAjuda
        '
        Me.ckAjuda.Location = New System.Drawing.Point(944, 10)
        Me.ckAjuda.Size = New System.Drawing.Size(20, 18)
        Me.ckAjuda.TabIndex = 13
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.SteelBlue
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(12, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(320, 36)
        Me.Button1.TabIndex = 6
        Me.Button1.TabStop = False
        Me.Button1.Tag = "0"
        Me.Button1.Text = "1. Escola"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.SteelBlue
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(12, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(320, 36)
        Me.Button2.TabIndex = 7
        Me.Button2.TabStop = False
        Me.Button2.Tag = "1"
        Me.Button2.Text = "2. Aluno"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.SteelBlue
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(12, 10)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(320, 36)
        Me.Button3.TabIndex = 8
        Me.Button3.TabStop = False
        Me.Button3.Tag = "2"
        Me.Button3.Text = "3. Alimentos"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.SteelBlue
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(12, 10)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(320, 36)
        Me.Button4.TabIndex = 9
        Me.Button4.TabStop = False
        Me.Button4.Tag = "3"
        Me.Button4.Text = "4. Revisão"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.SteelBlue
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Location = New System.Drawing.Point(12, 10)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(320, 36)
        Me.Button5.TabIndex = 10
        Me.Button5.TabStop = False
        Me.Button5.Tag = "4"
        Me.Button5.Text = "5. Encerramento"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.UseVisualStyleBackColor = False
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.SteelBlue
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(12, 10)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(320, 36)
        Me.Button6.TabIndex = 11
        Me.Button6.TabStop = False
        Me.Button6.Tag = "5"
        Me.Button6.Text = "6. Fim"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'btnAnterior
        '
        Me.btnAnterior.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnterior.Location = New System.Drawing.Point(760, 651)
        Me.btnAnterior.Name = "btnAnterior"
        Me.btnAnterior.Size = New System.Drawing.Size(110, 38)
        Me.btnAnterior.TabIndex = 1
        Me.btnAnterior.Text = "< Anterior"
        Me.btnAnterior.UseVisualStyleBackColor = True
        Me.btnAnterior.Visible = False
        '
        'btnProximo
        '
        Me.btnProximo.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProximo.Location = New System.Drawing.Point(878, 651)
        Me.btnProximo.Name = "btnProximo"
        Me.btnProximo.Size = New System.Drawing.Size(110, 38)
        Me.btnProximo.TabIndex = 2
        Me.btnProximo.Text = "Próximo >"
        Me.btnProximo.UseVisualStyleBackColor = True
        '
        'btnEntrevistador
        '
        Me.btnEntrevistador.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntrevistador.Location = New System.Drawing.Point(12, 651)
        Me.btnEntrevistador.Name = "btnEntrevistador"
        Me.btnEntrevistador.Size = New System.Drawing.Size(130, 38)
        Me.btnEntrevistador.TabIndex = 3
        Me.btnEntrevistador.Text = "Entrevistados"
        Me.btnEntrevistador.UseVisualStyleBackColor = True
        '
        'btnBackup
        '
        Me.btnBackup.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackup.Location = New System.Drawing.Point(150, 651)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(110, 38)
        Me.btnBackup.TabIndex = 4
        Me.btnBackup.Text = "Backup"
        Me.btnBackup.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSair.Location = New System.Drawing.Point(268, 651)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(100, 38)
        Me.btnSair.TabIndex = 5
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(4, 60)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(992, 582)
        Me.TabControl1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.PictureBox4)
        Me.Panel3.Controls.Add(Me.PictureBox5)
        Me.Panel3.Controls.Add(Me.PictureBox7)
        Me.Panel3.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1000, 56)
        Me.Panel3.TabIndex = 12
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(760, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(792, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(824, 16)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox4.TabIndex = 2
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(856, 16)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox5.TabIndex = 3
        Me.PictureBox5.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(888, 16)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox7.TabIndex = 4
        Me.PictureBox7.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Label6)
        Me.TabPage6.Controls.Add(Me.cmbEscola)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.txtCodEscola)
        Me.TabPage6.Controls.Add(Me.PictureBox13)
        Me.TabPage6.Controls.Add(Me.GroupBox1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(984, 553)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Escola"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(30, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Escola:"
        '
        'cmbEscola
        '
        Me.cmbEscola.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEscola.FormattingEnabled = True
        Me.cmbEscola.Location = New System.Drawing.Point(110, 44)
        Me.cmbEscola.Name = "cmbEscola"
        Me.cmbEscola.Size = New System.Drawing.Size(560, 24)
        Me.cmbEscola.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(30, 82)
        Me.Label19.Name = "Label19"
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Código:"
        '
        'txtCodEscola
        '
        Me.txtCodEscola.Location = New System.Drawing.Point(110, 79)
        Me.txtCodEscola.Name = "txtCodEscola"
        Me.txtCodEscola.Size = New System.Drawing.Size(100, 23)
        Me.txtCodEscola.TabIndex = 3
        '
        'PictureBox13
        '
        Me.PictureBox13.Location = New System.Drawing.Point(940, 10)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox13.TabIndex = 5
        Me.PictureBox13.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(700, 110)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Escola"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.cmbTurma)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.LabelAlun)
        Me.TabPage2.Controls.Add(Me.cmbAluno)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.txtCodAluno)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Controls.Add(Me.PictureBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(984, 553)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Aluno"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Turma:"
        '
        'cmbTurma
        '
        Me.cmbTurma.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurma.FormattingEnabled = True
        Me.cmbTurma.Location = New System.Drawing.Point(90, 28)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(420, 24)
        Me.cmbTurma.TabIndex = 1
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(520, 26)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(100, 28)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Turmas"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'LabelAlun
        '
        Me.LabelAlun.AutoSize = True
        Me.LabelAlun.Location = New System.Drawing.Point(22, 63)
        Me.LabelAlun.Name = "LabelAlun"
        Me.LabelAlun.TabIndex = 3
        Me.LabelAlun.Text = "Aluno:"
        '
        'cmbAluno
        '
        Me.cmbAluno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAluno.FormattingEnabled = True
        Me.cmbAluno.Location = New System.Drawing.Point(90, 60)
        Me.cmbAluno.Name = "cmbAluno"
        Me.cmbAluno.Size = New System.Drawing.Size(420, 24)
        Me.cmbAluno.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(530, 63)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Código:"
        '
        'txtCodAluno
        '
        Me.txtCodAluno.Location = New System.Drawing.Point(595, 60)
        Me.txtCodAluno.Name = "txtCodAluno"
        Me.txtCodAluno.Size = New System.Drawing.Size(90, 23)
        Me.txtCodAluno.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Perguntas ao aluno:"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Controls.Add(Me.TabPage9)
        Me.TabControl2.Controls.Add(Me.TabPage10)
        Me.TabControl2.Controls.Add(Me.TabPage11)
        Me.TabControl2.Controls.Add(Me.TabPage12)
        Me.TabControl2.Location = New System.Drawing.Point(15, 123)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(955, 420)
        Me.TabControl2.TabIndex = 8
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(940, 10)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.TabIndex = 10
        Me.PictureBox8.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(700, 92)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Turma e aluno"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(947, 391)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "1. Bebida"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.rb0)
        Me.GroupBox11.Controls.Add(Me.rb1)
        Me.GroupBox11.Controls.Add(Me.rb2)
        Me.GroupBox11.Controls.Add(Me.rb3)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(500, 170)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "1. Bebida"
        '
        'rb0
        '
        Me.rb0.AutoSize = True
        Me.rb0.Location = New System.Drawing.Point(20, 30)
        Me.rb0.Name = "rb0"
        Me.rb0.Size = New System.Drawing.Size(80, 20)
        Me.rb0.TabIndex = 0
        Me.rb0.TabStop = True
        Me.rb0.Text = "Opção 1"
        Me.rb0.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(20, 62)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(80, 20)
        Me.rb1.TabIndex = 1
        Me.rb1.TabStop = True
        Me.rb1.Text = "Opção 2"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(20, 94)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(80, 20)
        Me.rb2.TabIndex = 2
        Me.rb2.TabStop = True
        Me.rb2.Text = "Opção 3"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(20, 126)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(80, 20)
        Me.rb3.TabIndex = 3
        Me.rb3.TabStop = True
        Me.rb3.Text = "Opção 4"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.GroupBox13)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(947, 391)
        Me.TabPage9.TabIndex = 1
        Me.TabPage9.Text = "2. Sal"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.rb0_2)
        Me.GroupBox13.Controls.Add(Me.rb1_2)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(600, 70)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "2. Têm o hábito de adicionar sal ao prato de comida?"
        '
        'rb0_2
        '
        Me.rb0_2.AutoSize = True
        Me.rb0_2.Location = New System.Drawing.Point(20, 30)
        Me.rb0_2.Name = "rb0_2"
        Me.rb0_2.Size = New System.Drawing.Size(60, 20)
        Me.rb0_2.TabIndex = 0
        Me.rb0_2.TabStop = True
        Me.rb0_2.Text = "Sim"
        Me.rb0_2.UseVisualStyleBackColor = True
        '
        'rb1_2
        '
        Me.rb1_2.AutoSize = True
        Me.rb1_2.Location = New System.Drawing.Point(120, 30)
        Me.rb1_2.Name = "rb1_2"
        Me.rb1_2.Size = New System.Drawing.Size(60, 20)
        Me.rb1_2.TabIndex = 1
        Me.rb1_2.TabStop = True
        Me.rb1_2.Text = "Não"
        Me.rb1_2.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.GroupBox14)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(947, 391)
        Me.TabPage10.TabIndex = 2
        Me.TabPage10.Text = "3. Últimos 30 dias"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox15)
        Me.GroupBox14.Controls.Add(Me.GroupBox18)
        Me.GroupBox14.Controls.Add(Me.GroupBox20)
        Me.GroupBox14.Controls.Add(Me.GroupBox22)
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Controls.Add(Me.GroupBox17)
        Me.GroupBox14.Controls.Add(Me.GroupBox19)
        Me.GroupBox14.Controls.Add(Me.GroupBox21)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(930, 375)
        Me.GroupBox14.TabIndex = 0
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "3. Utilizou nos últimos 30 dias"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.rb0_3_G1)
        Me.GroupBox15.Controls.Add(Me.rb1_3_G1)
        Me.GroupBox15.Location = New System.Drawing.Point(15, 25)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox15.TabIndex = 0
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Opção 1"
        '
        'rb0_3_G1
        '
        Me.rb0_3_G1.AutoSize = True
        Me.rb0_3_G1.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G1.Name = "rb0_3_G1"
        Me.rb0_3_G1.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G1.TabIndex = 0
        Me.rb0_3_G1.TabStop = True
        Me.rb0_3_G1.Text = "Sim"
        Me.rb0_3_G1.UseVisualStyleBackColor = True
        '
        'rb1_3_G1
        '
        Me.rb1_3_G1.AutoSize = True
        Me.rb1_3_G1.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G1.Name = "rb1_3_G1"
        Me.rb1_3_G1.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G1.TabIndex = 1
        Me.rb1_3_G1.TabStop = True
        Me.rb1_3_G1.Text = "Não"
        Me.rb1_3_G1.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.rb0_3_G2)
        Me.GroupBox18.Controls.Add(Me.rb1_3_G2)
        Me.GroupBox18.Location = New System.Drawing.Point(15, 111)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox18.TabIndex = 1
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Opção 2"
        '
        'rb0_3_G2
        '
        Me.rb0_3_G2.AutoSize = True
        Me.rb0_3_G2.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G2.Name = "rb0_3_G2"
        Me.rb0_3_G2.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G2.TabIndex = 0
        Me.rb0_3_G2.TabStop = True
        Me.rb0_3_G2.Text = "Sim"
        Me.rb0_3_G2.UseVisualStyleBackColor = True
        '
        'rb1_3_G2
        '
        Me.rb1_3_G2.AutoSize = True
        Me.rb1_3_G2.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G2.Name = "rb1_3_G2"
        Me.rb1_3_G2.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G2.TabIndex = 1
        Me.rb1_3_G2.TabStop = True
        Me.rb1_3_G2.Text = "Não"
        Me.rb1_3_G2.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.rb0_3_G3)
        Me.GroupBox20.Controls.Add(Me.rb1_3_G3)
        Me.GroupBox20.Location = New System.Drawing.Point(15, 197)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox20.TabIndex = 2
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Opção 3"
        '
        'rb0_3_G3
        '
        Me.rb0_3_G3.AutoSize = True
        Me.rb0_3_G3.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G3.Name = "rb0_3_G3"
        Me.rb0_3_G3.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G3.TabIndex = 0
        Me.rb0_3_G3.TabStop = True
        Me.rb0_3_G3.Text = "Sim"
        Me.rb0_3_G3.UseVisualStyleBackColor = True
        '
        'rb1_3_G3
        '
        Me.rb1_3_G3.AutoSize = True
        Me.rb1_3_G3.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G3.Name = "rb1_3_G3"
        Me.rb1_3_G3.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G3.TabIndex = 1
        Me.rb1_3_G3.TabStop = True
        Me.rb1_3_G3.Text = "Não"
        Me.rb1_3_G3.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.rb0_3_G4)
        Me.GroupBox22.Controls.Add(Me.rb1_3_G4)
        Me.GroupBox22.Location = New System.Drawing.Point(15, 283)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox22.TabIndex = 3
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Opção 4"
        '
        'rb0_3_G4
        '
        Me.rb0_3_G4.AutoSize = True
        Me.rb0_3_G4.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G4.Name = "rb0_3_G4"
        Me.rb0_3_G4.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G4.TabIndex = 0
        Me.rb0_3_G4.TabStop = True
        Me.rb0_3_G4.Text = "Sim"
        Me.rb0_3_G4.UseVisualStyleBackColor = True
        '
        'rb1_3_G4
        '
        Me.rb1_3_G4.AutoSize = True
        Me.rb1_3_G4.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G4.Name = "rb1_3_G4"
        Me.rb1_3_G4.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G4.TabIndex = 1
        Me.rb1_3_G4.TabStop = True
        Me.rb1_3_G4.Text = "Não"
        Me.rb1_3_G4.UseVisualStyleBackColor = True
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.rb0_3_G5)
        Me.GroupBox16.Controls.Add(Me.rb1_3_G5)
        Me.GroupBox16.Location = New System.Drawing.Point(475, 25)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox16.TabIndex = 4
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Opção 5"
        '
        'rb0_3_G5
        '
        Me.rb0_3_G5.AutoSize = True
        Me.rb0_3_G5.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G5.Name = "rb0_3_G5"
        Me.rb0_3_G5.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G5.TabIndex = 0
        Me.rb0_3_G5.TabStop = True
        Me.rb0_3_G5.Text = "Sim"
        Me.rb0_3_G5.UseVisualStyleBackColor = True
        '
        'rb1_3_G5
        '
        Me.rb1_3_G5.AutoSize = True
        Me.rb1_3_G5.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G5.Name = "rb1_3_G5"
        Me.rb1_3_G5.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G5.TabIndex = 1
        Me.rb1_3_G5.TabStop = True
        Me.rb1_3_G5.Text = "Não"
        Me.rb1_3_G5.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.rb0_3_G6)
        Me.GroupBox17.Controls.Add(Me.rb1_3_G6)
        Me.GroupBox17.Location = New System.Drawing.Point(475, 111)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox17.TabIndex = 5
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Opção 6"
        '
        'rb0_3_G6
        '
        Me.rb0_3_G6.AutoSize = True
        Me.rb0_3_G6.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G6.Name = "rb0_3_G6"
        Me.rb0_3_G6.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G6.TabIndex = 0
        Me.rb0_3_G6.TabStop = True
        Me.rb0_3_G6.Text = "Sim"
        Me.rb0_3_G6.UseVisualStyleBackColor = True
        '
        'rb1_3_G6
        '
        Me.rb1_3_G6.AutoSize = True
        Me.rb1_3_G6.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G6.Name = "rb1_3_G6"
        Me.rb1_3_G6.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G6.TabIndex = 1
        Me.rb1_3_G6.TabStop = True
        Me.rb1_3_G6.Text = "Não"
        Me.rb1_3_G6.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.rb0_3_G7)
        Me.GroupBox19.Controls.Add(Me.rb1_3_G7)
        Me.GroupBox19.Location = New System.Drawing.Point(475, 197)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox19.TabIndex = 6
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Opção 7"
        '
        'rb0_3_G7
        '
        Me.rb0_3_G7.AutoSize = True
        Me.rb0_3_G7.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G7.Name = "rb0_3_G7"
        Me.rb0_3_G7.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G7.TabIndex = 0
        Me.rb0_3_G7.TabStop = True
        Me.rb0_3_G7.Text = "Sim"
        Me.rb0_3_G7.UseVisualStyleBackColor = True
        '
        'rb1_3_G7
        '
        Me.rb1_3_G7.AutoSize = True
        Me.rb1_3_G7.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G7.Name = "rb1_3_G7"
        Me.rb1_3_G7.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G7.TabIndex = 1
        Me.rb1_3_G7.TabStop = True
        Me.rb1_3_G7.Text = "Não"
        Me.rb1_3_G7.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.rb0_3_G8)
        Me.GroupBox21.Controls.Add(Me.rb1_3_G8)
        Me.GroupBox21.Location = New System.Drawing.Point(475, 283)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox21.TabIndex = 7
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Opção 8"
        '
        'rb0_3_G8
        '
        Me.rb0_3_G8.AutoSize = True
        Me.rb0_3_G8.Location = New System.Drawing.Point(20, 30)
        Me.rb0_3_G8.Name = "rb0_3_G8"
        Me.rb0_3_G8.Size = New System.Drawing.Size(60, 20)
        Me.rb0_3_G8.TabIndex = 0
        Me.rb0_3_G8.TabStop = True
        Me.rb0_3_G8.Text = "Sim"
        Me.rb0_3_G8.UseVisualStyleBackColor = True
        '
        'rb1_3_G8
        '
        Me.rb1_3_G8.AutoSize = True
        Me.rb1_3_G8.Location = New System.Drawing.Point(120, 30)
        Me.rb1_3_G8.Name = "rb1_3_G8"
        Me.rb1_3_G8.Size = New System.Drawing.Size(60, 20)
        Me.rb1_3_G8.TabIndex = 1
        Me.rb1_3_G8.TabStop = True
        Me.rb1_3_G8.Text = "Não"
        Me.rb1_3_G8.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GroupBox23)
        Me.TabPage11.Location = New System.Drawing.Point(4, 25)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(947, 391)
        Me.TabPage11.TabIndex = 3
        Me.TabPage11.Text = "4. Dieta"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.rb0_4)
        Me.GroupBox23.Controls.Add(Me.rb1_4)
        Me.GroupBox23.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(600, 70)
        Me.GroupBox23.TabIndex = 0
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "4. Faz alguma dieta?"
        '
        'rb0_4
        '
        Me.rb0_4.AutoSize = True
        Me.rb0_4.Location = New System.Drawing.Point(20, 30)
        Me.rb0_4.Name = "rb0_4"
        Me.rb0_4.Size = New System.Drawing.Size(60, 20)
        Me.rb0_4.TabIndex = 0
        Me.rb0_4.TabStop = True
        Me.rb0_4.Text = "Sim"
        Me.rb0_4.UseVisualStyleBackColor = True
        '
        'rb1_4
        '
        Me.rb1_4.AutoSize = True
        Me.rb1_4.Location = New System.Drawing.Point(120, 30)
        Me.rb1_4.Name = "rb1_4"
        Me.rb1_4.Size = New System.Drawing.Size(60, 20)
        Me.rb1_4.TabIndex = 1
        Me.rb1_4.TabStop = True
        Me.rb1_4.Text = "Não"
        Me.rb1_4.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.GroupBox24)
        Me.TabPage12.Location = New System.Drawing.Point(4, 25)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(947, 391)
        Me.TabPage12.TabIndex = 4
        Me.TabPage12.Text = "5. Dieta para"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.GroupBox32)
        Me.GroupBox24.Controls.Add(Me.GroupBox25)
        Me.GroupBox24.Controls.Add(Me.GroupBox26)
        Me.GroupBox24.Controls.Add(Me.GroupBox27)
        Me.GroupBox24.Controls.Add(Me.GroupBox28)
        Me.GroupBox24.Controls.Add(Me.GroupBox29)
        Me.GroupBox24.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(930, 290)
        Me.GroupBox24.TabIndex = 0
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "5. Dieta para"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.rb0_5_G1)
        Me.GroupBox32.Controls.Add(Me.rb1_5_G1)
        Me.GroupBox32.Location = New System.Drawing.Point(15, 25)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox32.TabIndex = 0
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Opção 1"
        '
        'rb0_5_G1
        '
        Me.rb0_5_G1.AutoSize = True
        Me.rb0_5_G1.Location = New System.Drawing.Point(20, 30)
        Me.rb0_5_G1.Name = "rb0_5_G1"
        Me.rb0_5_G1.Size = New System.Drawing.Size(60, 20)
        Me.rb0_5_G1.TabIndex = 0
        Me.rb0_5_G1.TabStop = True
        Me.rb0_5_G1.Text = "Sim"
        Me.rb0_5_G1.UseVisualStyleBackColor = True
        '
        'rb1_5_G1
        '
        Me.rb1_5_G1.AutoSize = True
        Me.rb1_5_G1.Location = New System.Drawing.Point(120, 30)
        Me.rb1_5_G1.Name = "rb1_5_G1"
        Me.rb1_5_G1.Size = New System.Drawing.Size(60, 20)
        Me.rb1_5_G1.TabIndex = 1
        Me.rb1_5_G1.TabStop = True
        Me.rb1_5_G1.Text = "Não"
        Me.rb1_5_G1.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.rb0_5_G2)
        Me.GroupBox25.Controls.Add(Me.rb1_5_G2)
        Me.GroupBox25.Location = New System.Drawing.Point(15, 111)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox25.TabIndex = 1
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Opção 2"
        '
        'rb0_5_G2
        '
        Me.rb0_5_G2.AutoSize = True
        Me.rb0_5_G2.Location = New System.Drawing.Point(20, 30)
        Me.rb0_5_G2.Name = "rb0_5_G2"
        Me.rb0_5_G2.Size = New System.Drawing.Size(60, 20)
        Me.rb0_5_G2.TabIndex = 0
        Me.rb0_5_G2.TabStop = True
        Me.rb0_5_G2.Text = "Sim"
        Me.rb0_5_G2.UseVisualStyleBackColor = True
        '
        'rb1_5_G2
        '
        Me.rb1_5_G2.AutoSize = True
        Me.rb1_5_G2.Location = New System.Drawing.Point(120, 30)
        Me.rb1_5_G2.Name = "rb1_5_G2"
        Me.rb1_5_G2.Size = New System.Drawing.Size(60, 20)
        Me.rb1_5_G2.TabIndex = 1
        Me.rb1_5_G2.TabStop = True
        Me.rb1_5_G2.Text = "Não"
        Me.rb1_5_G2.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.rb0_5_G3)
        Me.GroupBox26.Controls.Add(Me.rb1_5_G3)
        Me.GroupBox26.Location = New System.Drawing.Point(15, 197)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox26.TabIndex = 2
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Opção 3"
        '
        'rb0_5_G3
        '
        Me.rb0_5_G3.AutoSize = True
        Me.rb0_5_G3.Location = New System.Drawing.Point(20, 30)
        Me.rb0_5_G3.Name = "rb0_5_G3"
        Me.rb0_5_G3.Size = New System.Drawing.Size(60, 20)
        Me.rb0_5_G3.TabIndex = 0
        Me.rb0_5_G3.TabStop = True
        Me.rb0_5_G3.Text = "Sim"
        Me.rb0_5_G3.UseVisualStyleBackColor = True
        '
        'rb1_5_G3
        '
        Me.rb1_5_G3.AutoSize = True
        Me.rb1_5_G3.Location = New System.Drawing.Point(120, 30)
        Me.rb1_5_G3.Name = "rb1_5_G3"
        Me.rb1_5_G3.Size = New System.Drawing.Size(60, 20)
        Me.rb1_5_G3.TabIndex = 1
        Me.rb1_5_G3.TabStop = True
        Me.rb1_5_G3.Text = "Não"
        Me.rb1_5_G3.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.rb0_5_G4)
        Me.GroupBox27.Controls.Add(Me.rb1_5_G4)
        Me.GroupBox27.Location = New System.Drawing.Point(475, 25)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox27.TabIndex = 3
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Opção 4"
        '
        'rb0_5_G4
        '
        Me.rb0_5_G4.AutoSize = True
        Me.rb0_5_G4.Location = New System.Drawing.Point(20, 30)
        Me.rb0_5_G4.Name = "rb0_5_G4"
        Me.rb0_5_G4.Size = New System.Drawing.Size(60, 20)
        Me.rb0_5_G4.TabIndex = 0
        Me.rb0_5_G4.TabStop = True
        Me.rb0_5_G4.Text = "Sim"
        Me.rb0_5_G4.UseVisualStyleBackColor = True
        '
        'rb1_5_G4
        '
        Me.rb1_5_G4.AutoSize = True
        Me.rb1_5_G4.Location = New System.Drawing.Point(120, 30)
        Me.rb1_5_G4.Name = "rb1_5_G4"
        Me.rb1_5_G4.Size = New System.Drawing.Size(60, 20)
        Me.rb1_5_G4.TabIndex = 1
        Me.rb1_5_G4.TabStop = True
        Me.rb1_5_G4.Text = "Não"
        Me.rb1_5_G4.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.rb0_5_G5)
        Me.GroupBox28.Controls.Add(Me.rb1_5_G5)
        Me.GroupBox28.Location = New System.Drawing.Point(475, 111)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox28.TabIndex = 4
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Opção 5"
        '
        'rb0_5_G5
        '
        Me.rb0_5_G5.AutoSize = True
        Me.rb0_5_G5.Location = New System.Drawing.Point(20, 30)
        Me.rb0_5_G5.Name = "rb0_5_G5"
        Me.rb0_5_G5.Size = New System.Drawing.Size(60, 20)
        Me.rb0_5_G5.TabIndex = 0
        Me.rb0_5_G5.TabStop = True
        Me.rb0_5_G5.Text = "Sim"
        Me.rb0_5_G5.UseVisualStyleBackColor = True
        '
        'rb1_5_G5
        '
        Me.rb1_5_G5.AutoSize = True
        Me.rb1_5_G5.Location = New System.Drawing.Point(120, 30)
        Me.rb1_5_G5.Name = "rb1_5_G5"
        Me.rb1_5_G5.Size = New System.Drawing.Size(60, 20)
        Me.rb1_5_G5.TabIndex = 1
        Me.rb1_5_G5.TabStop = True
        Me.rb1_5_G5.Text = "Não"
        Me.rb1_5_G5.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.rb0_5_G6)
        Me.GroupBox29.Controls.Add(Me.rb1_5_G6)
        Me.GroupBox29.Location = New System.Drawing.Point(475, 197)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(445, 70)
        Me.GroupBox29.TabIndex = 5
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Opção 6"
        '
        'rb0_5_G6
        '
        Me.rb0_5_G6.AutoSize = True
        Me.rb0_5_G6.Location = New System.Drawing.Point(20, 30)
        Me.rb0_5_G6.Name = "rb0_5_G6"
        Me.rb0_5_G6.Size = New System.Drawing.Size(60, 20)
        Me.rb0_5_G6.TabIndex = 0
        Me.rb0_5_G6.TabStop = True
        Me.rb0_5_G6.Text = "Sim"
        Me.rb0_5_G6.UseVisualStyleBackColor = True
        '
        'rb1_5_G6
        '
        Me.rb1_5_G6.AutoSize = True
        Me.rb1_5_G6.Location = New System.Drawing.Point(120, 30)
        Me.rb1_5_G6.Name = "rb1_5_G6"
        Me.rb1_5_G6.Size = New System.Drawing.Size(60, 20)
        Me.rb1_5_G6.TabIndex = 1
        Me.rb1_5_G6.TabStop = True
        Me.rb1_5_G6.Text = "Não"
        Me.rb1_5_G6.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label25)
        Me.TabPage3.Controls.Add(Me.DateTimePicker1)
        Me.TabPage3.Controls.Add(Me.Label26)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.lblAlimento)
        Me.TabPage3.Controls.Add(Me.txtAlimentacao)
        Me.TabPage3.Controls.Add(Me.cmbAlimento)
        Me.TabPage3.Controls.Add(Me.btnExcluirAlimentonovo)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.cmbPreparacao)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.cmbHora)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.cmbLocal)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.cmbOcasiao)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.cmbUnidade)
        Me.TabPage3.Controls.Add(Me.Label24)
        Me.TabPage3.Controls.Add(Me.txtQuantidade)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.cmbAdicao)
        Me.TabPage3.Controls.Add(Me.Label7)
        Me.TabPage3.Controls.Add(Me.cmbAdicao2)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.cmbAdicao3)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.cmbAdicao4)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.cmbAdicao5)
        Me.TabPage3.Controls.Add(Me.btnSalvaAlimento)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.DataGridViewAlimentosAdicionados)
        Me.TabPage3.Controls.Add(Me.PictureBox10)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(984, 553)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Alimentos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(20, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Dia recordado:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DateTimePicker1.Location = New System.Drawing.Point(125, 14)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(130, 23)
        Me.DateTimePicker1.TabIndex = 1
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(345, 17)
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "Dia atípico?"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbSimRecordatorio)
        Me.GroupBox2.Controls.Add(Me.rbNaoRecordatorio)
        Me.GroupBox2.Location = New System.Drawing.Point(445, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(190, 40)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        '
        'rbSimRecordatorio
        '
        Me.rbSimRecordatorio.AutoSize = True
        Me.rbSimRecordatorio.Location = New System.Drawing.Point(15, 14)
        Me.rbSimRecordatorio.Name = "rbSimRecordatorio"
        Me.rbSimRecordatorio.Size = New System.Drawing.Size(60, 20)
        Me.rbSimRecordatorio.TabIndex = 0
        Me.rbSimRecordatorio.TabStop = True
        Me.rbSimRecordatorio.Text = "Sim"
        Me.rbSimRecordatorio.UseVisualStyleBackColor = True
        '
        'rbNaoRecordatorio
        '
        Me.rbNaoRecordatorio.AutoSize = True
        Me.rbNaoRecordatorio.Location = New System.Drawing.Point(100, 14)
        Me.rbNaoRecordatorio.Name = "rbNaoRecordatorio"
        Me.rbNaoRecordatorio.Size = New System.Drawing.Size(60, 20)
        Me.rbNaoRecordatorio.TabIndex = 1
        Me.rbNaoRecordatorio.TabStop = True
        Me.rbNaoRecordatorio.Text = "Não"
        Me.rbNaoRecordatorio.UseVisualStyleBackColor = True
        '
        'lblAlimento
        '
        Me.lblAlimento.AutoSize = True
        Me.lblAlimento.Location = New System.Drawing.Point(20, 75)
        Me.lblAlimento.Name = "lblAlimento"
        Me.lblAlimento.TabIndex = 4
        Me.lblAlimento.Text = "Alimento:"
        '
        'txtAlimentacao
        '
        Me.txtAlimentacao.Location = New System.Drawing.Point(125, 72)
        Me.txtAlimentacao.Name = "txtAlimentacao"
        Me.txtAlimentacao.Size = New System.Drawing.Size(440, 23)
        Me.txtAlimentacao.TabIndex = 5
        '
        'cmbAlimento
        '
        Me.cmbAlimento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAlimento.FormattingEnabled = True
        Me.cmbAlimento.Location = New System.Drawing.Point(125, 102)
        Me.cmbAlimento.Name = "cmbAlimento"
        Me.cmbAlimento.Size = New System.Drawing.Size(440, 24)
        Me.cmbAlimento.TabIndex = 6
        Me.cmbAlimento.Visible = False
        '
        'btnExcluirAlimentonovo
        '
        Me.btnExcluirAlimentonovo.Location = New System.Drawing.Point(580, 70)
        Me.btnExcluirAlimentonovo.Name = "btnExcluirAlimentonovo"
        Me.btnExcluirAlimentonovo.Size = New System.Drawing.Size(190, 28)
        Me.btnExcluirAlimentonovo.TabIndex = 7
        Me.btnExcluirAlimentonovo.Text = "Excluir alimento novo"
        Me.btnExcluirAlimentonovo.UseVisualStyleBackColor = True
        Me.btnExcluirAlimentonovo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(580, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Digite 3 letras ou mais e tecle Enter para pesquisar."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 143)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Preparação:"
        '
        'cmbPreparacao
        '
        Me.cmbPreparacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreparacao.FormattingEnabled = True
        Me.cmbPreparacao.Location = New System.Drawing.Point(125, 140)
        Me.cmbPreparacao.Name = "cmbPreparacao"
        Me.cmbPreparacao.Size = New System.Drawing.Size(200, 24)
        Me.cmbPreparacao.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(340, 143)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Hora:"
        '
        'cmbHora
        '
        Me.cmbHora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHora.FormattingEnabled = True
        Me.cmbHora.Location = New System.Drawing.Point(445, 140)
        Me.cmbHora.Name = "cmbHora"
        Me.cmbHora.Size = New System.Drawing.Size(80, 24)
        Me.cmbHora.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(660, 143)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Local:"
        '
        'cmbLocal
        '
        Me.cmbLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal.FormattingEnabled = True
        Me.cmbLocal.Location = New System.Drawing.Point(765, 140)
        Me.cmbLocal.Name = "cmbLocal"
        Me.cmbLocal.Size = New System.Drawing.Size(200, 24)
        Me.cmbLocal.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(20, 177)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Ocasião:"
        '
        'cmbOcasiao
        '
        Me.cmbOcasiao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOcasiao.FormattingEnabled = True
        Me.cmbOcasiao.Location = New System.Drawing.Point(125, 174)
        Me.cmbOcasiao.Name = "cmbOcasiao"
        Me.cmbOcasiao.Size = New System.Drawing.Size(200, 24)
        Me.cmbOcasiao.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(340, 177)
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "Unidade:"
        '
        'cmbUnidade
        '
        Me.cmbUnidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidade.FormattingEnabled = True
        Me.cmbUnidade.Location = New System.Drawing.Point(445, 174)
        Me.cmbUnidade.Name = "cmbUnidade"
        Me.cmbUnidade.Size = New System.Drawing.Size(200, 24)
        Me.cmbUnidade.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(660, 177)
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 19
        Me.Label24.Text = "Quantidade:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Location = New System.Drawing.Point(765, 174)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(100, 23)
        Me.txtQuantidade.TabIndex = 20
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(20, 211)
        Me.Label22.Name = "Label22"
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Adição 1:"
        '
        'cmbAdicao
        '
        Me.cmbAdicao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao.FormattingEnabled = True
        Me.cmbAdicao.Location = New System.Drawing.Point(125, 208)
        Me.cmbAdicao.Name = "cmbAdicao"
        Me.cmbAdicao.Size = New System.Drawing.Size(200, 24)
        Me.cmbAdicao.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(340, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Adição 2:"
        '
        'cmbAdicao2
        '
        Me.cmbAdicao2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao2.FormattingEnabled = True
        Me.cmbAdicao2.Location = New System.Drawing.Point(445, 208)
        Me.cmbAdicao2.Name = "cmbAdicao2"
        Me.cmbAdicao2.Size = New System.Drawing.Size(200, 24)
        Me.cmbAdicao2.TabIndex = 24
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(660, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Adição 3:"
        '
        'cmbAdicao3
        '
        Me.cmbAdicao3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao3.FormattingEnabled = True
        Me.cmbAdicao3.Location = New System.Drawing.Point(765, 208)
        Me.cmbAdicao3.Name = "cmbAdicao3"
        Me.cmbAdicao3.Size = New System.Drawing.Size(200, 24)
        Me.cmbAdicao3.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 245)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Adição 4:"
        '
        'cmbAdicao4
        '
        Me.cmbAdicao4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao4.FormattingEnabled = True
        Me.cmbAdicao4.Location = New System.Drawing.Point(125, 242)
        Me.cmbAdicao4.Name = "cmbAdicao4"
        Me.cmbAdicao4.Size = New System.Drawing.Size(200, 24)
        Me.cmbAdicao4.TabIndex = 28
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(340, 245)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Adição 5:"
        '
        'cmbAdicao5
        '
        Me.cmbAdicao5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao5.FormattingEnabled = True
        Me.cmbAdicao5.Location = New System.Drawing.Point(445, 242)
        Me.cmbAdicao5.Name = "cmbAdicao5"
        Me.cmbAdicao5.Size = New System.Drawing.Size(200, 24)
        Me.cmbAdicao5.TabIndex = 30
        '
        'btnSalvaAlimento
        '
        Me.btnSalvaAlimento.Location = New System.Drawing.Point(765, 236)
        Me.btnSalvaAlimento.Name = "btnSalvaAlimento"
        Me.btnSalvaAlimento.Size = New System.Drawing.Size(200, 30)
        Me.btnSalvaAlimento.TabIndex = 31
        Me.btnSalvaAlimento.Text = "Salvar alimento"
        Me.btnSalvaAlimento.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(15, 290)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Alimentos adicionados:"
        '
        'DataGridViewAlimentosAdicionados
        '
        Me.DataGridViewAlimentosAdicionados.AutoGenerateColumns = False
        Me.DataGridViewAlimentosAdicionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewImageColumn1, Me.DataGridViewImageColumn2, Me.ID, Me.ALIMENTO, Me.PREPARACAO, Me.HORA, Me.LOCAL})
        Me.DataGridViewAlimentosAdicionados.AllowUserToAddRows = False
        Me.DataGridViewAlimentosAdicionados.AllowUserToDeleteRows = False
        Me.DataGridViewAlimentosAdicionados.AllowUserToResizeRows = False
        Me.DataGridViewAlimentosAdicionados.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridViewAlimentosAdicionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAlimentosAdicionados.Location = New System.Drawing.Point(15, 310)
        Me.DataGridViewAlimentosAdicionados.MultiSelect = False
        Me.DataGridViewAlimentosAdicionados.Name = "DataGridViewAlimentosAdicionados"
        Me.DataGridViewAlimentosAdicionados.ReadOnly = True
        Me.DataGridViewAlimentosAdicionados.RowHeadersVisible = False
        Me.DataGridViewAlimentosAdicionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewAlimentosAdicionados.Size = New System.Drawing.Size(955, 232)
        Me.DataGridViewAlimentosAdicionados.TabIndex = 33
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(940, 8)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.TabIndex = 34
        Me.PictureBox10.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(8, 50)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(968, 228)
        Me.GroupBox4.TabIndex = 35
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Alimento consumido"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label20)
        Me.TabPage4.Controls.Add(Me.txtcodAluno2)
        Me.TabPage4.Controls.Add(Me.txtNomeAluno)
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.PictureBox9)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.DataGridViewAlimentosRel)
        Me.TabPage4.Controls.Add(Me.PictureBox6)
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(984, 553)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Revisão"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(22, 31)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Aluno:"
        '
        'txtcodAluno2
        '
        Me.txtcodAluno2.Location = New System.Drawing.Point(80, 28)
        Me.txtcodAluno2.Name = "txtcodAluno2"
        Me.txtcodAluno2.ReadOnly = True
        Me.txtcodAluno2.Size = New System.Drawing.Size(80, 23)
        Me.txtcodAluno2.TabIndex = 1
        '
        'txtNomeAluno
        '
        Me.txtNomeAluno.Location = New System.Drawing.Point(170, 28)
        Me.txtNomeAluno.Name = "txtNomeAluno"
        Me.txtNomeAluno.ReadOnly = True
        Me.txtNomeAluno.Size = New System.Drawing.Size(500, 23)
        Me.txtNomeAluno.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightGreen
        Me.PictureBox1.Location = New System.Drawing.Point(15, 80)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(36, 80)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Alimento completo"
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Salmon
        Me.PictureBox9.Location = New System.Drawing.Point(220, 80)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.TabIndex = 5
        Me.PictureBox9.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(241, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "Alimento incompleto (clique em Editar para completar)"
        '
        'DataGridViewAlimentosRel
        '
        Me.DataGridViewAlimentosRel.AutoGenerateColumns = False
        Me.DataGridViewAlimentosRel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.UNIDADE, Me.QUANTIDADE})
        Me.DataGridViewAlimentosRel.AllowUserToAddRows = False
        Me.DataGridViewAlimentosRel.AllowUserToDeleteRows = False
        Me.DataGridViewAlimentosRel.AllowUserToResizeRows = False
        Me.DataGridViewAlimentosRel.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DataGridViewAlimentosRel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAlimentosRel.Location = New System.Drawing.Point(15, 105)
        Me.DataGridViewAlimentosRel.MultiSelect = False
        Me.DataGridViewAlimentosRel.Name = "DataGridViewAlimentosRel"
        Me.DataGridViewAlimentosRel.ReadOnly = True
        Me.DataGridViewAlimentosRel.RowHeadersVisible = False
        Me.DataGridViewAlimentosRel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewAlimentosRel.Size = New System.Drawing.Size(955, 437)
        Me.DataGridViewAlimentosRel.TabIndex = 7
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(940, 10)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.TabIndex = 8
        Me.PictureBox6.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(8, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(700, 64)
        Me.GroupBox5.TabIndex = 9
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Aluno entrevistado"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label17)
        Me.TabPage5.Controls.Add(Me.Label21)
        Me.TabPage5.Controls.Add(Me.lblAlunosColetados)
        Me.TabPage5.Controls.Add(Me.btnEncerrar)
        Me.TabPage5.Controls.Add(Me.btnDescarga)
        Me.TabPage5.Controls.Add(Me.ProgressBar1)
        Me.TabPage5.Controls.Add(Me.LblStatus)
        Me.TabPage5.Controls.Add(Me.PictureBox11)
        Me.TabPage5.Controls.Add(Me.GroupBox8)
        Me.TabPage5.Controls.Add(Me.GroupBox6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(984, 553)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Encerramento"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(20, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Encerramento da coleta"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(35, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Alunos coletados:"
        '
        'lblAlunosColetados
        '
        Me.lblAlunosColetados.AutoSize = True
        Me.lblAlunosColetados.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlunosColetados.Location = New System.Drawing.Point(170, 87)
        Me.lblAlunosColetados.Name = "lblAlunosColetados"
        Me.lblAlunosColetados.TabIndex = 2
        Me.lblAlunosColetados.Text = "0"
        '
        'btnEncerrar
        '
        Me.btnEncerrar.Location = New System.Drawing.Point(35, 125)
        Me.btnEncerrar.Name = "btnEncerrar"
        Me.btnEncerrar.Size = New System.Drawing.Size(200, 34)
        Me.btnEncerrar.TabIndex = 3
        Me.btnEncerrar.Text = "Encerrar coleta"
        Me.btnEncerrar.UseVisualStyleBackColor = True
        '
        'btnDescarga
        '
        Me.btnDescarga.Location = New System.Drawing.Point(250, 125)
        Me.btnDescarga.Name = "btnDescarga"
        Me.btnDescarga.Size = New System.Drawing.Size(200, 34)
        Me.btnDescarga.TabIndex = 4
        Me.btnDescarga.Text = "Gerar arquivo CSV"
        Me.btnDescarga.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(35, 230)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(560, 23)
        Me.ProgressBar1.TabIndex = 5
        Me.ProgressBar1.Visible = False
        '
        'LblStatus
        '
        Me.LblStatus.Location = New System.Drawing.Point(35, 262)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(560, 40)
        Me.LblStatus.TabIndex = 6
        '
        'PictureBox11
        '
        Me.PictureBox11.Location = New System.Drawing.Point(940, 10)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox11.TabIndex = 7
        Me.PictureBox11.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(15, 60)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(600, 120)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Coleta"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(15, 200)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(600, 115)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Andamento"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label18)
        Me.TabPage7.Controls.Add(Me.Button7)
        Me.TabPage7.Controls.Add(Me.PictureBox12)
        Me.TabPage7.Controls.Add(Me.GroupBox7)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(984, 553)
        Me.TabPage7.TabIndex = 5
        Me.TabPage7.Text = "Fim"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(35, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(560, 50)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Recordatório deste aluno concluído. Clique em ""Próximo aluno"" para entrevistar outro aluno."
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(35, 115)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(200, 36)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Próximo aluno"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'PictureBox12
        '
        Me.PictureBox12.Location = New System.Drawing.Point(940, 10)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox12.TabIndex = 2
        Me.PictureBox12.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(15, 15)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(600, 160)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Fim da entrevista"
        '
        'DataGridViewImageColumn1
        '
        Me.DataGridViewImageColumn1.HeaderText = "Excluir"
        Me.DataGridViewImageColumn1.Name = "DataGridViewImageColumn1"
        Me.DataGridViewImageColumn1.ReadOnly = True
        Me.DataGridViewImageColumn1.Width = 55
        '
        'DataGridViewImageColumn2
        '
        Me.DataGridViewImageColumn2.HeaderText = "Editar"
        Me.DataGridViewImageColumn2.Name = "DataGridViewImageColumn2"
        Me.DataGridViewImageColumn2.ReadOnly = True
        Me.DataGridViewImageColumn2.Width = 55
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 50
        '
        'ALIMENTO
        '
        Me.ALIMENTO.DataPropertyName = "ALIMENTO"
        Me.ALIMENTO.HeaderText = "Alimento"
        Me.ALIMENTO.Name = "ALIMENTO"
        Me.ALIMENTO.ReadOnly = True
        Me.ALIMENTO.Width = 380
        '
        'PREPARACAO
        '
        Me.PREPARACAO.DataPropertyName = "PREPARACAO"
        Me.PREPARACAO.HeaderText = "Preparação"
        Me.PREPARACAO.Name = "PREPARACAO"
        Me.PREPARACAO.ReadOnly = True
        Me.PREPARACAO.Width = 200
        '
        'HORA
        '
        Me.HORA.DataPropertyName = "HORA"
        Me.HORA.HeaderText = "Hora"
        Me.HORA.Name = "HORA"
        Me.HORA.ReadOnly = True
        Me.HORA.Width = 60
        '
        'LOCAL
        '
        Me.LOCAL.DataPropertyName = "LOCAL"
        Me.LOCAL.HeaderText = "Local"
        Me.LOCAL.Name = "LOCAL"
        Me.LOCAL.ReadOnly = True
        Me.LOCAL.Width = 130
        '
        'Column1
        '
        Me.Column1.HeaderText = "Excluir"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 55
        '
        'Column2
        '
        Me.Column2.HeaderText = "Editar"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 55
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "ALIMENTO"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Alimento"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 240
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "PREPARACAO"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Preparação"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 160
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "HORA"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Hora"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 55
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "LOCAL"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Local"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 100
        '
        'UNIDADE
        '
        Me.UNIDADE.DataPropertyName = "UNIDADE"
        Me.UNIDADE.HeaderText = "Unidade"
        Me.UNIDADE.Name = "UNIDADE"
        Me.UNIDADE.ReadOnly = True
        Me.UNIDADE.Width = 120
        '
        'QUANTIDADE
        '
        Me.QUANTIDADE.DataPropertyName = "QUANTIDADE"
        Me.QUANTIDADE.HeaderText = "Quantidade"
        Me.QUANTIDADE.Name = "QUANTIDADE"
        Me.QUANTIDADE.ReadOnly = True
        Me.QUANTIDADE.Width = 90
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.btnAnterior)
        Me.Controls.Add(Me.btnProximo)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnEntrevistador)
        Me.Controls.Add(Me.btnBackup)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel3)
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recordatório 24 horas"
        Me.Controls.SetChildIndex(Me.Panel3, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.Controls.SetChildIndex(Me.btnBackup, 0)
        Me.Controls.SetChildIndex(Me.btnEntrevistador, 0)
        Me.Controls.SetChildIndex(Me.btnSair, 0)
        Me.Controls.SetChildIndex(Me.btnProximo, 0)
        Me.Controls.SetChildIndex(Me.btnAnterior, 0)
        Me.Controls.SetChildIndex(Me.Button6, 0)
        Me.Controls.SetChildIndex(Me.Button5, 0)
        Me.Controls.SetChildIndex(Me.Button4, 0)
        Me.Controls.SetChildIndex(Me.Button3, 0)
        Me.Controls.SetChildIndex(Me.Button2, 0)
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewAlimentosAdicionados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewAlimentosRel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbHora As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLocal As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPreparacao As System.Windows.Forms.ComboBox
    Friend WithEvents txtAlimentacao As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAlimento As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbAluno As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodAluno As System.Windows.Forms.TextBox
    Friend WithEvents LabelAlun As System.Windows.Forms.Label
    Friend WithEvents cmbTurma As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbEscola As System.Windows.Forms.ComboBox
    Friend WithEvents txtCodEscola As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnAnterior As System.Windows.Forms.Button
    Friend WithEvents btnProximo As System.Windows.Forms.Button
    Friend WithEvents btnEntrevistador As System.Windows.Forms.Button
    Friend WithEvents btnSalvaAlimento As System.Windows.Forms.Button
    Friend WithEvents DataGridViewAlimentosAdicionados As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewAlimentosRel As System.Windows.Forms.DataGridView
    Friend WithEvents txtcodAluno2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtNomeAluno As System.Windows.Forms.TextBox
    Friend WithEvents btnEncerrar As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblAlunosColetados As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
End Class
