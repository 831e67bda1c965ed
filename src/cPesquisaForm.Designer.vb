<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cPesquisaForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cPesquisaForm))
        Me.pnlBotoes = New System.Windows.Forms.Panel()
        Me.btnConfirmar = New System.Windows.Forms.Button()
        Me.btnCancelar = New System.Windows.Forms.Button()
        Me.pnlPesquisa = New System.Windows.Forms.Panel()
        Me.pnlBotoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBotoes
        '
        Me.pnlBotoes.Controls.Add(Me.btnConfirmar)
        Me.pnlBotoes.Controls.Add(Me.btnCancelar)
        Me.pnlBotoes.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBotoes.Location = New System.Drawing.Point(0, 335)
        Me.pnlBotoes.Name = "pnlBotoes"
        Me.pnlBotoes.Size = New System.Drawing.Size(322, 73)
        Me.pnlBotoes.TabIndex = 1
        '
        'btnConfirmar
        '
        Me.btnConfirmar.BackgroundImage = CType(resources.GetObject("btnConfirmar.BackgroundImage"), System.Drawing.Image)
        Me.btnConfirmar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnConfirmar.Location = New System.Drawing.Point(12, 6)
        Me.btnConfirmar.Name = "btnConfirmar"
        Me.btnConfirmar.Size = New System.Drawing.Size(60, 60)
        Me.btnConfirmar.TabIndex = 1
        Me.btnConfirmar.UseVisualStyleBackColor = True
        '
        'btnCancelar
        '
        Me.btnCancelar.BackgroundImage = CType(resources.GetObject("btnCancelar.BackgroundImage"), System.Drawing.Image)
        Me.btnCancelar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnCancelar.Location = New System.Drawing.Point(259, 7)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(60, 60)
        Me.btnCancelar.TabIndex = 0
        Me.btnCancelar.UseVisualStyleBackColor = True
        '
        'pnlPesquisa
        '
        Me.pnlPesquisa.AutoScroll = True
        Me.pnlPesquisa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPesquisa.Location = New System.Drawing.Point(0, 0)
        Me.pnlPesquisa.Name = "pnlPesquisa"
        Me.pnlPesquisa.Size = New System.Drawing.Size(322, 335)
        Me.pnlPesquisa.TabIndex = 2
        '
        'cPesquisaForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 408)
        Me.Controls.Add(Me.pnlPesquisa)
        Me.Controls.Add(Me.pnlBotoes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "cPesquisaForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pesquisa"
        Me.pnlBotoes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBotoes As System.Windows.Forms.Panel
    Friend WithEvents pnlPesquisa As System.Windows.Forms.Panel
    Friend WithEvents btnCancelar As System.Windows.Forms.Button
    Friend WithEvents btnConfirmar As System.Windows.Forms.Button
End Class
