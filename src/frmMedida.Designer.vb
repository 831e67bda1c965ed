<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMedida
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAlimento = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbUnidade = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtQuantidade = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbPreparacao = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbHora = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmbLocal = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbOcasiao = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbAdicao = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmbAdicao2 = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbAdicao3 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbAdicao4 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmbAdicao5 = New System.Windows.Forms.ComboBox
        Me.btnSalvar = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(673, 37)
        '
        'picAjuda
        '
        Me.picAjuda.Location = New System.Drawing.Point(672, 12)
        '
        'ckAjuda
        '
        Me.ckAjuda.Location = New System.Drawing.Point(649, 14)
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 16)
        Me.Label1.Text = "Alimento:"
        '
        'txtAlimento
        '
        Me.txtAlimento.Location = New System.Drawing.Point(100, 15)
        Me.txtAlimento.Name = "txtAlimento"
        Me.txtAlimento.ReadOnly = True
        Me.txtAlimento.Size = New System.Drawing.Size(530, 20)
        Me.txtAlimento.TabStop = False
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 16)
        Me.Label2.Text = "Unidade:"
        '
        'cmbUnidade
        '
        Me.cmbUnidade.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnidade.Location = New System.Drawing.Point(100, 50)
        Me.cmbUnidade.Name = "cmbUnidade"
        Me.cmbUnidade.Size = New System.Drawing.Size(240, 21)
        Me.cmbUnidade.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(360, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 16)
        Me.Label3.Text = "Quantidade:"
        '
        'txtQuantidade
        '
        Me.txtQuantidade.Location = New System.Drawing.Point(448, 50)
        Me.txtQuantidade.Name = "txtQuantidade"
        Me.txtQuantidade.Size = New System.Drawing.Size(240, 21)
        Me.txtQuantidade.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(12, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 16)
        Me.Label4.Text = "Preparação:"
        '
        'cmbPreparacao
        '
        Me.cmbPreparacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPreparacao.Location = New System.Drawing.Point(100, 80)
        Me.cmbPreparacao.Name = "cmbPreparacao"
        Me.cmbPreparacao.Size = New System.Drawing.Size(240, 21)
        Me.cmbPreparacao.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(360, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 16)
        Me.Label5.Text = "Hora:"
        '
        'cmbHora
        '
        Me.cmbHora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHora.Location = New System.Drawing.Point(448, 80)
        Me.cmbHora.Name = "cmbHora"
        Me.cmbHora.Size = New System.Drawing.Size(240, 21)
        Me.cmbHora.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(12, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 16)
        Me.Label6.Text = "Local:"
        '
        'cmbLocal
        '
        Me.cmbLocal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocal.Location = New System.Drawing.Point(100, 110)
        Me.cmbLocal.Name = "cmbLocal"
        Me.cmbLocal.Size = New System.Drawing.Size(240, 21)
        Me.cmbLocal.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(360, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 16)
        Me.Label7.Text = "Ocasião:"
        '
        'cmbOcasiao
        '
        Me.cmbOcasiao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOcasiao.Location = New System.Drawing.Point(448, 110)
        Me.cmbOcasiao.Name = "cmbOcasiao"
        Me.cmbOcasiao.Size = New System.Drawing.Size(240, 21)
        Me.cmbOcasiao.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(12, 143)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 16)
        Me.Label8.Text = "Adição 1:"
        '
        'cmbAdicao
        '
        Me.cmbAdicao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao.Location = New System.Drawing.Point(100, 140)
        Me.cmbAdicao.Name = "cmbAdicao"
        Me.cmbAdicao.Size = New System.Drawing.Size(240, 21)
        Me.cmbAdicao.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(360, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 16)
        Me.Label9.Text = "Adição 2:"
        '
        'cmbAdicao2
        '
        Me.cmbAdicao2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao2.Location = New System.Drawing.Point(448, 140)
        Me.cmbAdicao2.Name = "cmbAdicao2"
        Me.cmbAdicao2.Size = New System.Drawing.Size(240, 21)
        Me.cmbAdicao2.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(12, 173)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 16)
        Me.Label10.Text = "Adição 3:"
        '
        'cmbAdicao3
        '
        Me.cmbAdicao3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao3.Location = New System.Drawing.Point(100, 170)
        Me.cmbAdicao3.Name = "cmbAdicao3"
        Me.cmbAdicao3.Size = New System.Drawing.Size(240, 21)
        Me.cmbAdicao3.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(360, 173)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 16)
        Me.Label11.Text = "Adição 4:"
        '
        'cmbAdicao4
        '
        Me.cmbAdicao4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao4.Location = New System.Drawing.Point(448, 170)
        Me.cmbAdicao4.Name = "cmbAdicao4"
        Me.cmbAdicao4.Size = New System.Drawing.Size(240, 21)
        Me.cmbAdicao4.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label12.Location = New System.Drawing.Point(12, 203)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 16)
        Me.Label12.Text = "Adição 5:"
        '
        'cmbAdicao5
        '
        Me.cmbAdicao5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdicao5.Location = New System.Drawing.Point(100, 200)
        Me.cmbAdicao5.Name = "cmbAdicao5"
        Me.cmbAdicao5.Size = New System.Drawing.Size(240, 21)
        Me.cmbAdicao5.TabIndex = 11
        '
        'btnSalvar
        '
        Me.btnSalvar.Location = New System.Drawing.Point(490, 205)
        Me.btnSalvar.Name = "btnSalvar"
        Me.btnSalvar.Size = New System.Drawing.Size(90, 30)
        Me.btnSalvar.TabIndex = 12
        Me.btnSalvar.Text = "Salvar"
        Me.btnSalvar.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(590, 205)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(90, 30)
        Me.btnSair.TabIndex = 13
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmMedida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(700, 250)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAlimento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbUnidade)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtQuantidade)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbPreparacao)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbHora)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbLocal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbOcasiao)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbAdicao)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbAdicao2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbAdicao3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbAdicao4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbAdicao5)
        Me.Controls.Add(Me.btnSalvar)
        Me.Controls.Add(Me.btnSair)
        Me.Name = "frmMedida"
        Me.Text = "Alimento consumido"
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAlimento As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbUnidade As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtQuantidade As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbPreparacao As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbHora As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbLocal As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbOcasiao As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbAdicao5 As System.Windows.Forms.ComboBox
    Friend WithEvents btnSalvar As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
