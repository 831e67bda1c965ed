<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCadastroEntrevistado
    Inherits SistemaRecordatorio.frmCadastro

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
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblNumero = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbSexo = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpNascimento = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbEscola = New System.Windows.Forms.ComboBox
        Me.GroupBoxDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxDados
        '
        Me.GroupBoxDados.Controls.Add(Me.cmbEscola)
        Me.GroupBoxDados.Controls.Add(Me.Label3)
        Me.GroupBoxDados.Controls.Add(Me.txtNome)
        Me.GroupBoxDados.Controls.Add(Me.Label1)
        Me.GroupBoxDados.Controls.Add(Me.dtpNascimento)
        Me.GroupBoxDados.Controls.Add(Me.Label5)
        Me.GroupBoxDados.Controls.Add(Me.cmbSexo)
        Me.GroupBoxDados.Controls.Add(Me.Label4)
        Me.GroupBoxDados.Controls.Add(Me.lblNumero)
        Me.GroupBoxDados.Controls.Add(Me.Label2)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(20, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 28)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Número:"
        '
        'lblNumero
        '
        Me.lblNumero.AutoSize = True
        Me.lblNumero.Location = New System.Drawing.Point(160, 35)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(14, 20)
        Me.lblNumero.TabIndex = 1
        Me.lblNumero.Text = "-"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(300, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 28)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Sexo:"
        '
        'cmbSexo
        '
        Me.cmbSexo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSexo.Items.AddRange(New Object() {"M", "F"})
        Me.cmbSexo.Location = New System.Drawing.Point(390, 32)
        Me.cmbSexo.Name = "cmbSexo"
        Me.cmbSexo.Size = New System.Drawing.Size(70, 28)
        Me.cmbSexo.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(540, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 28)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Nascimento:"
        '
        'dtpNascimento
        '
        Me.dtpNascimento.CustomFormat = "dd/MM/yyyy"
        Me.dtpNascimento.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNascimento.Location = New System.Drawing.Point(720, 32)
        Me.dtpNascimento.Name = "dtpNascimento"
        Me.dtpNascimento.Size = New System.Drawing.Size(160, 26)
        Me.dtpNascimento.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(20, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 28)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Nome:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(160, 82)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(820, 26)
        Me.txtNome.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(20, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 28)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Escola:"
        '
        'cmbEscola
        '
        Me.cmbEscola.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEscola.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEscola.Location = New System.Drawing.Point(160, 132)
        Me.cmbEscola.Name = "cmbEscola"
        Me.cmbEscola.Size = New System.Drawing.Size(820, 28)
        Me.cmbEscola.TabIndex = 9
        '
        'frmCadastroEntrevistado
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.ClientSize = New System.Drawing.Size(1176, 865)
        Me.Name = "frmCadastroEntrevistado"
        Me.Text = "Entrevistado"
        Me.GroupBoxDados.ResumeLayout(False)
        Me.GroupBoxDados.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblNumero As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbSexo As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpNascimento As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbEscola As System.Windows.Forms.ComboBox
End Class
