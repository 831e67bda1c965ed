<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmTurma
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNome = New System.Windows.Forms.TextBox
        Me.lblNumero = New System.Windows.Forms.Label
        Me.cmbEscola = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBoxDados.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxDados
        '
        Me.GroupBoxDados.Controls.Add(Me.cmbEscola)
        Me.GroupBoxDados.Controls.Add(Me.Label3)
        Me.GroupBoxDados.Controls.Add(Me.Label2)
        Me.GroupBoxDados.Controls.Add(Me.Label1)
        Me.GroupBoxDados.Controls.Add(Me.txtNome)
        Me.GroupBoxDados.Controls.Add(Me.lblNumero)
        Me.GroupBoxDados.Controls.SetChildIndex(Me.lblNumero, 0)
        Me.GroupBoxDados.Controls.SetChildIndex(Me.txtNome, 0)
        Me.GroupBoxDados.Controls.SetChildIndex(Me.Label1, 0)
        Me.GroupBoxDados.Controls.SetChildIndex(Me.Label2, 0)
        Me.GroupBoxDados.Controls.SetChildIndex(Me.Label3, 0)
        Me.GroupBoxDados.Controls.SetChildIndex(Me.cmbEscola, 0)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(195, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 32)
        Me.Label2.TabIndex = 138
        Me.Label2.Text = "Número:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(193, 134)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 32)
        Me.Label1.TabIndex = 137
        Me.Label1.Text = "Nome item 2:"
        '
        'txtNome
        '
        Me.txtNome.Location = New System.Drawing.Point(413, 92)
        Me.txtNome.Name = "txtNome"
        Me.txtNome.Size = New System.Drawing.Size(570, 35)
        Me.txtNome.TabIndex = 136
        '
        'lblNumero
        '
        Me.lblNumero.AutoSize = True
        Me.lblNumero.Location = New System.Drawing.Point(370, 43)
        Me.lblNumero.Name = "lblNumero"
        Me.lblNumero.Size = New System.Drawing.Size(22, 29)
        Me.lblNumero.TabIndex = 135
        Me.lblNumero.Text = "-"
        '
        'cmbEscola
        '
        Me.cmbEscola.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbEscola.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbEscola.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbEscola.Location = New System.Drawing.Point(413, 135)
        Me.cmbEscola.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbEscola.Name = "cmbEscola"
        Me.cmbEscola.Size = New System.Drawing.Size(570, 33)
        Me.cmbEscola.TabIndex = 140
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(192, 89)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(211, 32)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "Nome item 1:"
        '
        'frmTurma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.ClientSize = New System.Drawing.Size(1176, 865)
        Me.Name = "frmTurma"
        Me.GroupBoxDados.ResumeLayout(False)
        Me.GroupBoxDados.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNome As System.Windows.Forms.TextBox
    Friend WithEvents lblNumero As System.Windows.Forms.Label
    Friend WithEvents cmbEscola As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
