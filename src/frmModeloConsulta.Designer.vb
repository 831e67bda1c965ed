<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModeloConsulta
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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmModeloConsulta))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButtonPri = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonAnt = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonPro = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonUlt = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonResultado = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButtonSair = New System.Windows.Forms.ToolBarButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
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
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "resultset_previous.png")
        Me.ImageList1.Images.SetKeyName(1, "resultset_first.png")
        Me.ImageList1.Images.SetKeyName(2, "resultset_last.png")
        Me.ImageList1.Images.SetKeyName(3, "resultset_next.png")
        Me.ImageList1.Images.SetKeyName(4, "arrow_right.png")
        Me.ImageList1.Images.SetKeyName(5, "door_open.png")
        Me.ImageList1.Images.SetKeyName(6, "page_go.png")
        '
        'ToolBar1
        '
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButtonPri, Me.ToolBarButtonAnt, Me.ToolBarButtonPro, Me.ToolBarButtonUlt, Me.ToolBarButton1, Me.ToolBarButtonResultado, Me.ToolBarButton2, Me.ToolBarButtonSair})
        Me.ToolBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ImageList1
        Me.ToolBar1.Location = New System.Drawing.Point(0, 306)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(289, 28)
        Me.ToolBar1.TabIndex = 7
        '
        'ToolBarButtonPri
        '
        Me.ToolBarButtonPri.ImageIndex = 1
        Me.ToolBarButtonPri.Name = "ToolBarButtonPri"
        Me.ToolBarButtonPri.ToolTipText = "Pri"
        '
        'ToolBarButtonAnt
        '
        Me.ToolBarButtonAnt.ImageIndex = 0
        Me.ToolBarButtonAnt.Name = "ToolBarButtonAnt"
        Me.ToolBarButtonAnt.ToolTipText = "Ant"
        '
        'ToolBarButtonPro
        '
        Me.ToolBarButtonPro.ImageIndex = 3
        Me.ToolBarButtonPro.Name = "ToolBarButtonPro"
        Me.ToolBarButtonPro.ToolTipText = "Pro"
        '
        'ToolBarButtonUlt
        '
        Me.ToolBarButtonUlt.ImageIndex = 2
        Me.ToolBarButtonUlt.Name = "ToolBarButtonUlt"
        Me.ToolBarButtonUlt.ToolTipText = "Ult"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = False
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        '
        'ToolBarButtonResultado
        '
        Me.ToolBarButtonResultado.ImageIndex = 4
        Me.ToolBarButtonResultado.Name = "ToolBarButtonResultado"
        Me.ToolBarButtonResultado.ToolTipText = "Resultado"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Enabled = False
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        '
        'ToolBarButtonSair
        '
        Me.ToolBarButtonSair.ImageIndex = 5
        Me.ToolBarButtonSair.Name = "ToolBarButtonSair"
        Me.ToolBarButtonSair.ToolTipText = "Sai"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 277)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(289, 29)
        Me.Panel1.TabIndex = 12
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTotal.Location = New System.Drawing.Point(134, 6)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(58, 16)
        Me.lblTotal.TabIndex = 12
        Me.lblTotal.Text = "0"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(96, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Total:"
        '
        'frmModeloConsulta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(289, 334)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Name = "frmModeloConsulta"
        Me.Controls.SetChildIndex(Me.ckAjuda, 0)
        Me.Controls.SetChildIndex(Me.picAjuda, 0)
        Me.Controls.SetChildIndex(Me.P1, 0)
        Me.Controls.SetChildIndex(Me.ToolBar1, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        CType(Me.P1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAjuda, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Protected WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButtonPri As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonAnt As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonPro As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonUlt As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonResultado As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButtonSair As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Protected WithEvents Label1 As System.Windows.Forms.Label

End Class
