<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModeloForm
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModeloForm))
        Me.TimerAjuda = New System.Windows.Forms.Timer(Me.components)
        Me.Image1 = New System.Windows.Forms.ImageList(Me.components)
        Me.P1 = New System.Windows.Forms.PictureBox
        Me.picAjuda = New System.Windows.Forms.PictureBox
        Me.ckAjuda = New System.Windows.Forms.CheckBox
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimerAjuda
        '
        Me.TimerAjuda.Interval = 350
        '
        'Image1
        '
        Me.Image1.ImageStream = CType(resources.GetObject("Image1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image1.TransparentColor = System.Drawing.Color.Transparent
        Me.Image1.Images.SetKeyName(0, "date.png")
        Me.Image1.Images.SetKeyName(1, "time.png")
        '
        'P1
        '
        Me.P1.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.P1.Location = New System.Drawing.Point(265, 37)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(21, 20)
        Me.P1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.P1.TabIndex = 3
        Me.P1.TabStop = False
        Me.P1.Visible = False
        '
        'picAjuda
        '
        Me.picAjuda.Image = CType(resources.GetObject("picAjuda.Image"), System.Drawing.Image)
        Me.picAjuda.Location = New System.Drawing.Point(264, 12)
        Me.picAjuda.Name = "picAjuda"
        Me.picAjuda.Size = New System.Drawing.Size(21, 21)
        Me.picAjuda.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picAjuda.TabIndex = 4
        Me.picAjuda.TabStop = False
        '
        'ckAjuda
        '
        Me.ckAjuda.ForeColor = System.Drawing.Color.Black
        Me.ckAjuda.Location = New System.Drawing.Point(241, 14)
        Me.ckAjuda.Name = "ckAjuda"
        Me.ckAjuda.Size = New System.Drawing.Size(34, 18)
        Me.ckAjuda.TabIndex = 5
        '
        'frmModeloForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(289, 334)
        Me.ControlBox = False
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.picAjuda)
        Me.Controls.Add(Me.ckAjuda)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmModeloForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmModeloForm"
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents TimerAjuda As System.Windows.Forms.Timer
    Public WithEvents Image1 As System.Windows.Forms.ImageList
    Protected WithEvents P1 As System.Windows.Forms.PictureBox
    Public WithEvents picAjuda As System.Windows.Forms.PictureBox
    Public WithEvents ckAjuda As System.Windows.Forms.CheckBox
End Class
