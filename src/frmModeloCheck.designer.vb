<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModeloCheck
    Inherits SistemaRecordatorio.frmModeloResultado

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModeloCheck))
        Me.pnlAssociacao = New System.Windows.Forms.Panel
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Image1
        '
        Me.Image1.ImageStream = CType(resources.GetObject("Image1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image1.Images.SetKeyName(0, "date.png")
        Me.Image1.Images.SetKeyName(1, "time.png")
        '
        'pnlAssociacao
        '
        Me.pnlAssociacao.AutoScroll = True
        Me.pnlAssociacao.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.pnlAssociacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAssociacao.Location = New System.Drawing.Point(0, 0)
        Me.pnlAssociacao.Name = "pnlAssociacao"
        Me.pnlAssociacao.Size = New System.Drawing.Size(289, 306)
        Me.pnlAssociacao.TabIndex = 9
        '
        'frmModeloCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(289, 334)
        Me.Controls.Add(Me.pnlAssociacao)
        Me.Name = "frmModeloCheck"
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        Me.Controls.SetChildIndex(Me.pnlAssociacao, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlAssociacao As System.Windows.Forms.Panel
    Public WithEvents myCheck As System.Windows.Forms.CheckBox
    Public WithEvents myTextBox As System.Windows.Forms.TextBox
End Class
