<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCadastro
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
        Me.GroupBoxDados = New System.Windows.Forms.GroupBox
        Me.gridOpcao = New System.Windows.Forms.DataGridView
        Me.btnNovo = New System.Windows.Forms.Button
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.btnExcluir = New System.Windows.Forms.Button
        Me.btnPesquisar = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridOpcao, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(1152, 37)
        '
        'picAjuda
        '
        Me.picAjuda.Location = New System.Drawing.Point(1151, 12)
        '
        'ckAjuda
        '
        Me.ckAjuda.Location = New System.Drawing.Point(1128, 14)
        '
        'GroupBoxDados
        '
        Me.GroupBoxDados.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxDados.Name = "GroupBoxDados"
        Me.GroupBoxDados.Size = New System.Drawing.Size(1000, 185)
        Me.GroupBoxDados.TabIndex = 6
        Me.GroupBoxDados.TabStop = False
        Me.GroupBoxDados.Text = "Dados"
        '
        'gridOpcao
        '
        Me.gridOpcao.AllowUserToAddRows = False
        Me.gridOpcao.AllowUserToDeleteRows = False
        Me.gridOpcao.Location = New System.Drawing.Point(12, 210)
        Me.gridOpcao.Name = "gridOpcao"
        Me.gridOpcao.Size = New System.Drawing.Size(1152, 570)
        Me.gridOpcao.TabIndex = 7
        '
        'btnNovo
        '
        Me.btnNovo.Location = New System.Drawing.Point(12, 795)
        Me.btnNovo.Name = "btnNovo"
        Me.btnNovo.Size = New System.Drawing.Size(150, 55)
        Me.btnNovo.TabIndex = 8
        Me.btnNovo.Text = "Novo"
        Me.btnNovo.UseVisualStyleBackColor = True
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(174, 795)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(150, 55)
        Me.btnSalvar.TabIndex = 9
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnExcluir
        '
        Me.btnExcluir.Location = New System.Drawing.Point(336, 795)
        Me.btnExcluir.Name = "btnExcluir"
        Me.btnExcluir.Size = New System.Drawing.Size(150, 55)
        Me.btnExcluir.TabIndex = 10
        Me.btnExcluir.Text = "Excluir"
        Me.btnExcluir.UseVisualStyleBackColor = True
        '
        'btnPesquisar
        '
        Me.btnPesquisar.Location = New System.Drawing.Point(498, 795)
        Me.btnPesquisar.Name = "btnPesquisar"
        Me.btnPesquisar.Size = New System.Drawing.Size(150, 55)
        Me.btnPesquisar.TabIndex = 11
        Me.btnPesquisar.Text = "Pesquisar"
        Me.btnPesquisar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(1014, 795)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(150, 55)
        Me.btnSair.TabIndex = 12
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmCadastro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1176, 865)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnPesquisar)
        Me.Controls.Add(Me.btnExcluir)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnNovo)
        Me.Controls.Add(Me.gridOpcao)
        Me.Controls.Add(Me.GroupBoxDados)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCadastro"
        Me.Text = "Cadastro"
        Me.Controls.SetChildIndex(Me.GroupBoxDados, 0)
        Me.Controls.SetChildIndex(Me.gridOpcao, 0)
        Me.Controls.SetChildIndex(Me.btnNovo, 0)
        Me.Controls.SetChildIndex(Me.btnSalvar, 0)
        Me.Controls.SetChildIndex(Me.btnExcluir, 0)
        Me.Controls.SetChildIndex(Me.btnPesquisar, 0)
        Me.Controls.SetChildIndex(Me.btnSair, 0)
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridOpcao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxDados As System.Windows.Forms.GroupBox
    Friend WithEvents gridOpcao As System.Windows.Forms.DataGridView
    Friend WithEvents btnNovo As System.Windows.Forms.Button
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnExcluir As System.Windows.Forms.Button
    Friend WithEvents btnPesquisar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
