<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInserirNovo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInserirNovo))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSalvaAlimento = New System.Windows.Forms.Button
        Me.cb12 = New System.Windows.Forms.CheckBox
        Me.cb10 = New System.Windows.Forms.CheckBox
        Me.cb8 = New System.Windows.Forms.CheckBox
        Me.cb11 = New System.Windows.Forms.CheckBox
        Me.cb9 = New System.Windows.Forms.CheckBox
        Me.cb7 = New System.Windows.Forms.CheckBox
        Me.cb6 = New System.Windows.Forms.CheckBox
        Me.cb4 = New System.Windows.Forms.CheckBox
        Me.cb2 = New System.Windows.Forms.CheckBox
        Me.cb5 = New System.Windows.Forms.CheckBox
        Me.cb3 = New System.Windows.Forms.CheckBox
        Me.cb1 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtAlimento = New System.Windows.Forms.TextBox
        Me.pnlMedida = New System.Windows.Forms.Panel
        Me.pnlPreparo = New System.Windows.Forms.Panel
        Me.btnSair = New System.Windows.Forms.Button
        CType(Me.P1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Image1
        '
        Me.Image1.ImageStream = CType(resources.GetObject("Image1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.Image1.Images.SetKeyName(0, "date.png")
        Me.Image1.Images.SetKeyName(1, "time.png")
        '
        'P1
        '
        Me.P1.Location = New System.Drawing.Point(389, 37)
        Me.P1.Size = New System.Drawing.Size(22, 20)
        '
        'picAjuda
        '
        Me.picAjuda.Location = New System.Drawing.Point(388, 12)
        Me.picAjuda.Size = New System.Drawing.Size(22, 21)
        Me.picAjuda.Visible = False
        '
        'ckAjuda
        '
        Me.ckAjuda.Location = New System.Drawing.Point(365, 14)
        Me.ckAjuda.Size = New System.Drawing.Size(17, 18)
        Me.ckAjuda.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.btnSalvaAlimento)
        Me.Panel1.Controls.Add(Me.cb12)
        Me.Panel1.Controls.Add(Me.cb10)
        Me.Panel1.Controls.Add(Me.cb8)
        Me.Panel1.Controls.Add(Me.cb11)
        Me.Panel1.Controls.Add(Me.cb9)
        Me.Panel1.Controls.Add(Me.cb7)
        Me.Panel1.Controls.Add(Me.cb6)
        Me.Panel1.Controls.Add(Me.cb4)
        Me.Panel1.Controls.Add(Me.cb2)
        Me.Panel1.Controls.Add(Me.cb5)
        Me.Panel1.Controls.Add(Me.cb3)
        Me.Panel1.Controls.Add(Me.cb1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtAlimento)
        Me.Panel1.Location = New System.Drawing.Point(1, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(792, 44)
        Me.Panel1.TabIndex = 6
        '
        'btnSalvaAlimento
        '
        Me.btnSalvaAlimento.AutoEllipsis = True
        Me.btnSalvaAlimento.BackgroundImage = My.Resources.Resources.check
        Me.btnSalvaAlimento.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSalvaAlimento.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Silver
        Me.btnSalvaAlimento.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnSalvaAlimento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSalvaAlimento.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalvaAlimento.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnSalvaAlimento.Location = New System.Drawing.Point(497, 5)
        Me.btnSalvaAlimento.Name = "btnSalvaAlimento"
        Me.btnSalvaAlimento.Size = New System.Drawing.Size(31, 30)
        Me.btnSalvaAlimento.TabIndex = 126
        Me.btnSalvaAlimento.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnSalvaAlimento.UseVisualStyleBackColor = True
        '
        'cb12
        '
        Me.cb12.AutoSize = True
        Me.cb12.BackColor = System.Drawing.Color.MediumOrchid
        Me.cb12.Location = New System.Drawing.Point(751, 23)
        Me.cb12.Name = "cb12"
        Me.cb12.Size = New System.Drawing.Size(32, 17)
        Me.cb12.TabIndex = 125
        Me.cb12.Tag = "12"
        Me.cb12.Text = "  "
        Me.cb12.UseVisualStyleBackColor = False
        '
        'cb10
        '
        Me.cb10.AutoSize = True
        Me.cb10.BackColor = System.Drawing.SystemColors.GrayText
        Me.cb10.Location = New System.Drawing.Point(714, 23)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(29, 17)
        Me.cb10.TabIndex = 124
        Me.cb10.Tag = "99"
        Me.cb10.Text = " "
        Me.cb10.UseVisualStyleBackColor = False
        '
        'cb8
        '
        Me.cb8.AutoSize = True
        Me.cb8.BackColor = System.Drawing.Color.DarkKhaki
        Me.cb8.Location = New System.Drawing.Point(677, 23)
        Me.cb8.Name = "cb8"
        Me.cb8.Size = New System.Drawing.Size(32, 17)
        Me.cb8.TabIndex = 123
        Me.cb8.Tag = "08"
        Me.cb8.Text = "  "
        Me.cb8.UseVisualStyleBackColor = False
        '
        'cb11
        '
        Me.cb11.AutoSize = True
        Me.cb11.BackColor = System.Drawing.Color.Khaki
        Me.cb11.Location = New System.Drawing.Point(751, 2)
        Me.cb11.Name = "cb11"
        Me.cb11.Size = New System.Drawing.Size(32, 17)
        Me.cb11.TabIndex = 122
        Me.cb11.Tag = "11"
        Me.cb11.Text = "  "
        Me.cb11.UseVisualStyleBackColor = False
        '
        'cb9
        '
        Me.cb9.AutoSize = True
        Me.cb9.BackColor = System.Drawing.Color.Coral
        Me.cb9.Location = New System.Drawing.Point(714, 2)
        Me.cb9.Name = "cb9"
        Me.cb9.Size = New System.Drawing.Size(32, 17)
        Me.cb9.TabIndex = 121
        Me.cb9.Tag = "09"
        Me.cb9.Text = "  "
        Me.cb9.UseVisualStyleBackColor = False
        '
        'cb7
        '
        Me.cb7.AutoSize = True
        Me.cb7.BackColor = System.Drawing.Color.Olive
        Me.cb7.Location = New System.Drawing.Point(677, 2)
        Me.cb7.Name = "cb7"
        Me.cb7.Size = New System.Drawing.Size(32, 17)
        Me.cb7.TabIndex = 120
        Me.cb7.Tag = "07"
        Me.cb7.Text = "  "
        Me.cb7.UseVisualStyleBackColor = False
        '
        'cb6
        '
        Me.cb6.AutoSize = True
        Me.cb6.BackColor = System.Drawing.Color.DarkOrange
        Me.cb6.Location = New System.Drawing.Point(640, 24)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(32, 17)
        Me.cb6.TabIndex = 119
        Me.cb6.Tag = "06"
        Me.cb6.Text = "  "
        Me.cb6.UseVisualStyleBackColor = False
        '
        'cb4
        '
        Me.cb4.AutoSize = True
        Me.cb4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cb4.Location = New System.Drawing.Point(603, 24)
        Me.cb4.Name = "cb4"
        Me.cb4.Size = New System.Drawing.Size(32, 17)
        Me.cb4.TabIndex = 118
        Me.cb4.Tag = "04"
        Me.cb4.Text = "  "
        Me.cb4.UseVisualStyleBackColor = False
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.BackColor = System.Drawing.Color.DodgerBlue
        Me.cb2.Location = New System.Drawing.Point(566, 24)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(32, 17)
        Me.cb2.TabIndex = 117
        Me.cb2.Tag = "02"
        Me.cb2.Text = "  "
        Me.cb2.UseVisualStyleBackColor = False
        '
        'cb5
        '
        Me.cb5.AutoSize = True
        Me.cb5.BackColor = System.Drawing.Color.Red
        Me.cb5.Location = New System.Drawing.Point(640, 3)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(32, 17)
        Me.cb5.TabIndex = 116
        Me.cb5.Tag = "05"
        Me.cb5.Text = "  "
        Me.cb5.UseVisualStyleBackColor = False
        '
        'cb3
        '
        Me.cb3.AutoSize = True
        Me.cb3.BackColor = System.Drawing.Color.Yellow
        Me.cb3.Location = New System.Drawing.Point(603, 3)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(32, 17)
        Me.cb3.TabIndex = 114
        Me.cb3.Tag = "03"
        Me.cb3.Text = "  "
        Me.cb3.UseVisualStyleBackColor = False
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.BackColor = System.Drawing.Color.MediumSpringGreen
        Me.cb1.Location = New System.Drawing.Point(566, 3)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(32, 17)
        Me.cb1.TabIndex = 112
        Me.cb1.Tag = "01"
        Me.cb1.Text = "  "
        Me.cb1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(-1, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "Alimento:"
        '
        'txtAlimento
        '
        Me.txtAlimento.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAlimento.Location = New System.Drawing.Point(100, 10)
        Me.txtAlimento.Name = "txtAlimento"
        Me.txtAlimento.ReadOnly = True
        Me.txtAlimento.Size = New System.Drawing.Size(382, 20)
        Me.txtAlimento.TabIndex = 111
        '
        'pnlMedida
        '
        Me.pnlMedida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMedida.Location = New System.Drawing.Point(2, 49)
        Me.pnlMedida.Name = "pnlMedida"
        Me.pnlMedida.Size = New System.Drawing.Size(791, 435)
        Me.pnlMedida.TabIndex = 7
        '
        'pnlPreparo
        '
        Me.pnlPreparo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPreparo.Location = New System.Drawing.Point(1, 485)
        Me.pnlPreparo.Name = "pnlPreparo"
        Me.pnlPreparo.Size = New System.Drawing.Size(741, 82)
        Me.pnlPreparo.TabIndex = 8
        '
        'btnSair
        '
        Me.btnSair.BackgroundImage = My.Resources.Resources._exit
        Me.btnSair.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnSair.FlatAppearance.BorderColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSair.FlatAppearance.BorderSize = 0
        Me.btnSair.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSair.Location = New System.Drawing.Point(743, 517)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(50, 50)
        Me.btnSair.TabIndex = 25
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'frmInserirNovo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(794, 568)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.pnlPreparo)
        Me.Controls.Add(Me.pnlMedida)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmInserirNovo"
        Me.Text = "Inserção"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        Me.Controls.SetChildIndex(Me.pnlMedida, 0)
        Me.Controls.SetChildIndex(Me.pnlPreparo, 0)
        Me.Controls.SetChildIndex(Me.btnSair, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlMedida As System.Windows.Forms.Panel
    Friend WithEvents pnlPreparo As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAlimento As System.Windows.Forms.TextBox
    Friend WithEvents cb1 As System.Windows.Forms.CheckBox
    Friend WithEvents cb5 As System.Windows.Forms.CheckBox
    Friend WithEvents cb3 As System.Windows.Forms.CheckBox
    Friend WithEvents cb12 As System.Windows.Forms.CheckBox
    Friend WithEvents cb10 As System.Windows.Forms.CheckBox
    Friend WithEvents cb8 As System.Windows.Forms.CheckBox
    Friend WithEvents cb11 As System.Windows.Forms.CheckBox
    Friend WithEvents cb9 As System.Windows.Forms.CheckBox
    Friend WithEvents cb7 As System.Windows.Forms.CheckBox
    Friend WithEvents cb6 As System.Windows.Forms.CheckBox
    Friend WithEvents cb4 As System.Windows.Forms.CheckBox
    Friend WithEvents cb2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSalvaAlimento As System.Windows.Forms.Button
    Friend WithEvents btnSair As System.Windows.Forms.Button
End Class
