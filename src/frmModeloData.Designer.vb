<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModeloData
    Inherits SistemaRecordatorio.frmModeloForm

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblMes As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAno As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModeloData))
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblMes = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblAno = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button37 = New System.Windows.Forms.Button
        Me.Button38 = New System.Windows.Forms.Button
        Me.Button39 = New System.Windows.Forms.Button
        Me.Button40 = New System.Windows.Forms.Button
        Me.Button41 = New System.Windows.Forms.Button
        Me.Button42 = New System.Windows.Forms.Button
        Me.Button43 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button32 = New System.Windows.Forms.Button
        Me.Button33 = New System.Windows.Forms.Button
        Me.Button34 = New System.Windows.Forms.Button
        Me.Button35 = New System.Windows.Forms.Button
        Me.Button36 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.btn1Dia = New System.Windows.Forms.Button
        Me.Button44 = New System.Windows.Forms.Button
        Me.Button45 = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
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
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(185, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(30, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "S"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(154, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 20)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Q"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(123, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Q"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMes
        '
        Me.lblMes.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMes.ForeColor = System.Drawing.Color.Blue
        Me.lblMes.Location = New System.Drawing.Point(26, 11)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(114, 24)
        Me.lblMes.TabIndex = 18
        Me.lblMes.Text = "Label9"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(92, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(30, 20)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "T"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(61, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 20)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "S"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAno
        '
        Me.lblAno.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAno.ForeColor = System.Drawing.Color.Blue
        Me.lblAno.Location = New System.Drawing.Point(146, 11)
        Me.lblAno.Name = "lblAno"
        Me.lblAno.Size = New System.Drawing.Size(56, 20)
        Me.lblAno.TabIndex = 21
        Me.lblAno.Text = "Label8"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(30, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 20)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "D"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(216, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "S"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button37
        '
        Me.Button37.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button37.Enabled = False
        Me.Button37.Location = New System.Drawing.Point(216, 217)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(30, 30)
        Me.Button37.TabIndex = 104
        Me.Button37.Tag = "42"
        Me.Button37.UseVisualStyleBackColor = False
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button38.Enabled = False
        Me.Button38.Location = New System.Drawing.Point(185, 217)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(30, 30)
        Me.Button38.TabIndex = 103
        Me.Button38.Tag = "41"
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button39
        '
        Me.Button39.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button39.Enabled = False
        Me.Button39.Location = New System.Drawing.Point(154, 217)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(30, 30)
        Me.Button39.TabIndex = 102
        Me.Button39.Tag = "40"
        Me.Button39.UseVisualStyleBackColor = False
        '
        'Button40
        '
        Me.Button40.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button40.Enabled = False
        Me.Button40.Location = New System.Drawing.Point(123, 217)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(30, 30)
        Me.Button40.TabIndex = 101
        Me.Button40.Tag = "39"
        Me.Button40.UseVisualStyleBackColor = False
        '
        'Button41
        '
        Me.Button41.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button41.Enabled = False
        Me.Button41.Location = New System.Drawing.Point(92, 217)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(30, 30)
        Me.Button41.TabIndex = 100
        Me.Button41.Tag = "38"
        Me.Button41.UseVisualStyleBackColor = False
        '
        'Button42
        '
        Me.Button42.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button42.Enabled = False
        Me.Button42.Location = New System.Drawing.Point(61, 217)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(30, 30)
        Me.Button42.TabIndex = 99
        Me.Button42.Tag = "37"
        Me.Button42.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button43.Enabled = False
        Me.Button43.Location = New System.Drawing.Point(30, 217)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(30, 30)
        Me.Button43.TabIndex = 98
        Me.Button43.Tag = "36"
        Me.Button43.UseVisualStyleBackColor = False
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(216, 62)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(30, 30)
        Me.Button8.TabIndex = 69
        Me.Button8.Tag = "7"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(185, 62)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(30, 30)
        Me.Button7.TabIndex = 68
        Me.Button7.Tag = "6"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button14.Enabled = False
        Me.Button14.Location = New System.Drawing.Point(61, 93)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(30, 30)
        Me.Button14.TabIndex = 71
        Me.Button14.Tag = "9"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button30.Enabled = False
        Me.Button30.Location = New System.Drawing.Point(216, 186)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(30, 30)
        Me.Button30.TabIndex = 97
        Me.Button30.Tag = "35"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Button31
        '
        Me.Button31.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button31.Enabled = False
        Me.Button31.Location = New System.Drawing.Point(185, 186)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(30, 30)
        Me.Button31.TabIndex = 96
        Me.Button31.Tag = "34"
        Me.Button31.UseVisualStyleBackColor = False
        '
        'Button32
        '
        Me.Button32.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button32.Enabled = False
        Me.Button32.Location = New System.Drawing.Point(154, 186)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(30, 30)
        Me.Button32.TabIndex = 95
        Me.Button32.Tag = "33"
        Me.Button32.UseVisualStyleBackColor = False
        '
        'Button33
        '
        Me.Button33.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button33.Enabled = False
        Me.Button33.Location = New System.Drawing.Point(123, 186)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(30, 30)
        Me.Button33.TabIndex = 94
        Me.Button33.Tag = "32"
        Me.Button33.UseVisualStyleBackColor = False
        '
        'Button34
        '
        Me.Button34.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button34.Enabled = False
        Me.Button34.Location = New System.Drawing.Point(92, 186)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(30, 30)
        Me.Button34.TabIndex = 93
        Me.Button34.Tag = "31"
        Me.Button34.UseVisualStyleBackColor = False
        '
        'Button35
        '
        Me.Button35.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button35.Enabled = False
        Me.Button35.Location = New System.Drawing.Point(61, 186)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(30, 30)
        Me.Button35.TabIndex = 92
        Me.Button35.Tag = "30"
        Me.Button35.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button36.Enabled = False
        Me.Button36.Location = New System.Drawing.Point(30, 186)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(30, 30)
        Me.Button36.TabIndex = 91
        Me.Button36.Tag = "29"
        Me.Button36.UseVisualStyleBackColor = False
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button23.Enabled = False
        Me.Button23.Location = New System.Drawing.Point(216, 155)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(30, 30)
        Me.Button23.TabIndex = 90
        Me.Button23.Tag = "28"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button24.Enabled = False
        Me.Button24.Location = New System.Drawing.Point(185, 155)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(30, 30)
        Me.Button24.TabIndex = 89
        Me.Button24.Tag = "27"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button25.Enabled = False
        Me.Button25.Location = New System.Drawing.Point(154, 155)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(30, 30)
        Me.Button25.TabIndex = 88
        Me.Button25.Tag = "26"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button26.Enabled = False
        Me.Button26.Location = New System.Drawing.Point(123, 155)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(30, 30)
        Me.Button26.TabIndex = 87
        Me.Button26.Tag = "25"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button27.Enabled = False
        Me.Button27.Location = New System.Drawing.Point(92, 155)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(30, 30)
        Me.Button27.TabIndex = 86
        Me.Button27.Tag = "24"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button28.Enabled = False
        Me.Button28.Location = New System.Drawing.Point(61, 155)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(30, 30)
        Me.Button28.TabIndex = 85
        Me.Button28.Tag = "23"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button29.Enabled = False
        Me.Button29.Location = New System.Drawing.Point(30, 155)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(30, 30)
        Me.Button29.TabIndex = 84
        Me.Button29.Tag = "22"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button16.Enabled = False
        Me.Button16.Location = New System.Drawing.Point(216, 124)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(30, 30)
        Me.Button16.TabIndex = 83
        Me.Button16.Tag = "21"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button17.Enabled = False
        Me.Button17.Location = New System.Drawing.Point(185, 124)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(30, 30)
        Me.Button17.TabIndex = 82
        Me.Button17.Tag = "20"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button18.Enabled = False
        Me.Button18.Location = New System.Drawing.Point(154, 124)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(30, 30)
        Me.Button18.TabIndex = 81
        Me.Button18.Tag = "19"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button19.Enabled = False
        Me.Button19.Location = New System.Drawing.Point(123, 124)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(30, 30)
        Me.Button19.TabIndex = 80
        Me.Button19.Tag = "18"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button20.Enabled = False
        Me.Button20.Location = New System.Drawing.Point(92, 124)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(30, 30)
        Me.Button20.TabIndex = 79
        Me.Button20.Tag = "17"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button21.Enabled = False
        Me.Button21.Location = New System.Drawing.Point(61, 124)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(30, 30)
        Me.Button21.TabIndex = 78
        Me.Button21.Tag = "16"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button22.Enabled = False
        Me.Button22.Location = New System.Drawing.Point(30, 124)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(30, 30)
        Me.Button22.TabIndex = 77
        Me.Button22.Tag = "15"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(216, 93)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(30, 30)
        Me.Button9.TabIndex = 76
        Me.Button9.Tag = "14"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(185, 93)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(30, 30)
        Me.Button10.TabIndex = 75
        Me.Button10.Tag = "13"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button11.Enabled = False
        Me.Button11.Location = New System.Drawing.Point(154, 93)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(30, 30)
        Me.Button11.TabIndex = 74
        Me.Button11.Tag = "12"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button12.Enabled = False
        Me.Button12.Location = New System.Drawing.Point(123, 93)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(30, 30)
        Me.Button12.TabIndex = 73
        Me.Button12.Tag = "11"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button13.Enabled = False
        Me.Button13.Location = New System.Drawing.Point(92, 93)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(30, 30)
        Me.Button13.TabIndex = 72
        Me.Button13.Tag = "10"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(154, 62)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(30, 30)
        Me.Button6.TabIndex = 67
        Me.Button6.Tag = "5"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button15.Enabled = False
        Me.Button15.Location = New System.Drawing.Point(30, 93)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(30, 30)
        Me.Button15.TabIndex = 70
        Me.Button15.Tag = "8"
        Me.Button15.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button5.Enabled = False
        Me.Button5.Location = New System.Drawing.Point(123, 62)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(30, 30)
        Me.Button5.TabIndex = 66
        Me.Button5.Tag = "4"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(92, 62)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 30)
        Me.Button4.TabIndex = 65
        Me.Button4.Tag = "3"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(61, 62)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 30)
        Me.Button3.TabIndex = 64
        Me.Button3.Tag = "2"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'btn1Dia
        '
        Me.btn1Dia.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn1Dia.Enabled = False
        Me.btn1Dia.Location = New System.Drawing.Point(30, 62)
        Me.btn1Dia.Name = "btn1Dia"
        Me.btn1Dia.Size = New System.Drawing.Size(30, 30)
        Me.btn1Dia.TabIndex = 63
        Me.btn1Dia.Tag = "1"
        Me.btn1Dia.UseVisualStyleBackColor = False
        '
        'Button44
        '
        Me.Button44.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Button44.ForeColor = System.Drawing.SystemColors.Window
        Me.Button44.Location = New System.Drawing.Point(158, 267)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(92, 20)
        Me.Button44.TabIndex = 105
        Me.Button44.Text = "Proximo Mês"
        Me.Button44.UseVisualStyleBackColor = False
        '
        'Button45
        '
        Me.Button45.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Button45.ForeColor = System.Drawing.SystemColors.Window
        Me.Button45.Location = New System.Drawing.Point(34, 267)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(92, 20)
        Me.Button45.TabIndex = 106
        Me.Button45.Text = "Mês Anterior"
        Me.Button45.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "door_open.png")
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1})
        Me.ToolBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 306)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(289, 28)
        Me.ToolBar1.TabIndex = 108
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ToolTipText = "Sair"
        '
        'frmModeloData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(289, 334)
        Me.Controls.Add(Me.ToolBar1)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button37)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Button39)
        Me.Controls.Add(Me.Button40)
        Me.Controls.Add(Me.Button41)
        Me.Controls.Add(Me.Button42)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Button30)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.Button32)
        Me.Controls.Add(Me.Button33)
        Me.Controls.Add(Me.Button34)
        Me.Controls.Add(Me.Button35)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button27)
        Me.Controls.Add(Me.Button28)
        Me.Controls.Add(Me.Button29)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.Button18)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btn1Dia)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblMes)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblAno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Name = "frmModeloData"
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        Me.Controls.SetChildIndex(Me.Label7, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.lblAno, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.lblMes, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.Label6, 0)
        Me.Controls.SetChildIndex(Me.btn1Dia, 0)
        Me.Controls.SetChildIndex(Me.Button3, 0)
        Me.Controls.SetChildIndex(Me.Button4, 0)
        Me.Controls.SetChildIndex(Me.Button5, 0)
        Me.Controls.SetChildIndex(Me.Button15, 0)
        Me.Controls.SetChildIndex(Me.Button6, 0)
        Me.Controls.SetChildIndex(Me.Button13, 0)
        Me.Controls.SetChildIndex(Me.Button12, 0)
        Me.Controls.SetChildIndex(Me.Button11, 0)
        Me.Controls.SetChildIndex(Me.Button10, 0)
        Me.Controls.SetChildIndex(Me.Button9, 0)
        Me.Controls.SetChildIndex(Me.Button22, 0)
        Me.Controls.SetChildIndex(Me.Button21, 0)
        Me.Controls.SetChildIndex(Me.Button20, 0)
        Me.Controls.SetChildIndex(Me.Button19, 0)
        Me.Controls.SetChildIndex(Me.Button18, 0)
        Me.Controls.SetChildIndex(Me.Button17, 0)
        Me.Controls.SetChildIndex(Me.Button16, 0)
        Me.Controls.SetChildIndex(Me.Button29, 0)
        Me.Controls.SetChildIndex(Me.Button28, 0)
        Me.Controls.SetChildIndex(Me.Button27, 0)
        Me.Controls.SetChildIndex(Me.Button26, 0)
        Me.Controls.SetChildIndex(Me.Button25, 0)
        Me.Controls.SetChildIndex(Me.Button24, 0)
        Me.Controls.SetChildIndex(Me.Button23, 0)
        Me.Controls.SetChildIndex(Me.Button36, 0)
        Me.Controls.SetChildIndex(Me.Button35, 0)
        Me.Controls.SetChildIndex(Me.Button34, 0)
        Me.Controls.SetChildIndex(Me.Button33, 0)
        Me.Controls.SetChildIndex(Me.Button32, 0)
        Me.Controls.SetChildIndex(Me.Button31, 0)
        Me.Controls.SetChildIndex(Me.Button30, 0)
        Me.Controls.SetChildIndex(Me.Button14, 0)
        Me.Controls.SetChildIndex(Me.Button7, 0)
        Me.Controls.SetChildIndex(Me.Button8, 0)
        Me.Controls.SetChildIndex(Me.Button43, 0)
        Me.Controls.SetChildIndex(Me.Button42, 0)
        Me.Controls.SetChildIndex(Me.Button41, 0)
        Me.Controls.SetChildIndex(Me.Button40, 0)
        Me.Controls.SetChildIndex(Me.Button39, 0)
        Me.Controls.SetChildIndex(Me.Button38, 0)
        Me.Controls.SetChildIndex(Me.Button37, 0)
        Me.Controls.SetChildIndex(Me.Button45, 0)
        Me.Controls.SetChildIndex(Me.Button44, 0)
        Me.Controls.SetChildIndex(Me.ToolBar1, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btn1Dia As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
End Class
