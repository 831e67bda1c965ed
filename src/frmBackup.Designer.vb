<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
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
        Me.lstBackup = New System.Windows.Forms.ListBox
        Me.btnFazerBackup = New System.Windows.Forms.Button
        Me.btnSair = New System.Windows.Forms.Button
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstBackup
        '
        Me.lstBackup.FormattingEnabled = True
        Me.lstBackup.Location = New System.Drawing.Point(12, 60)
        Me.lstBackup.Name = "lstBackup"
        Me.lstBackup.Size = New System.Drawing.Size(265, 225)
        Me.lstBackup.TabIndex = 6
        '
        'btnFazerBackup
        '
        Me.btnFazerBackup.Location = New System.Drawing.Point(12, 296)
        Me.btnFazerBackup.Name = "btnFazerBackup"
        Me.btnFazerBackup.Size = New System.Drawing.Size(120, 28)
        Me.btnFazerBackup.TabIndex = 7
        Me.btnFazerBackup.Text = "Fazer backup"
        Me.btnFazerBackup.UseVisualStyleBackColor = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(157, 296)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(120, 28)
        Me.btnSair.TabIndex = 8
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(289, 334)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.btnFazerBackup)
        Me.Controls.Add(Me.lstBackup)
        Me.Name = "frmBackup"
        Me.Text = "Backup"
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        Me.Controls.SetChildIndex(Me.lstBackup, 0)
        Me.Controls.SetChildIndex(Me.btnFazerBackup, 0)
        Me.Controls.SetChildIndex(Me.btnSair, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstBackup As System.Windows.Forms.ListBox
    Friend WithEvents btnFazerBackup As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
