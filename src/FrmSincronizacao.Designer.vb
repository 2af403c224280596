<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSincronizacao
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblLincenciado = New System.Windows.Forms.Label()
        Me.lbl = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.txtMensagem = New System.Windows.Forms.TextBox()
        Me.Frainfo = New System.Windows.Forms.GroupBox()
        Me.lblInfoLocal = New System.Windows.Forms.Label()
        Me.lblInfRemoto = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdMSGTemp = New System.Windows.Forms.Button()
        Me.tmrProcessa = New System.Windows.Forms.Timer(Me.components)
        Me.Frainfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLincenciado
        '
        Me.lblLincenciado.AutoSize = True
        Me.lblLincenciado.Location = New System.Drawing.Point(12, 428)
        Me.lblLincenciado.Name = "lblLincenciado"
        Me.lblLincenciado.Size = New System.Drawing.Size(254, 13)
        Me.lblLincenciado.TabIndex = 0
        Me.lblLincenciado.Text = "Licenciado para: Empresa Exemplo S.A."
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl.Location = New System.Drawing.Point(12, 9)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(127, 13)
        Me.lbl.TabIndex = 1
        Me.lbl.Text = "Quitanda Exemplo"
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(12, 22)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(181, 13)
        Me.lbl1.TabIndex = 2
        Me.lbl1.Text = "Sincronizador de Pedidos de Compra"
        '
        'txtMensagem
        '
        Me.txtMensagem.Location = New System.Drawing.Point(12, 38)
        Me.txtMensagem.Multiline = True
        Me.txtMensagem.Name = "txtMensagem"
        Me.txtMensagem.Size = New System.Drawing.Size(776, 292)
        Me.txtMensagem.TabIndex = 3
        '
        'Frainfo
        '
        Me.Frainfo.Controls.Add(Me.lblInfRemoto)
        Me.Frainfo.Controls.Add(Me.lblInfoLocal)
        Me.Frainfo.Location = New System.Drawing.Point(12, 336)
        Me.Frainfo.Name = "Frainfo"
        Me.Frainfo.Size = New System.Drawing.Size(680, 89)
        Me.Frainfo.TabIndex = 4
        Me.Frainfo.TabStop = False
        Me.Frainfo.Text = "Informações da Conexao"
        '
        'lblInfoLocal
        '
        Me.lblInfoLocal.AutoSize = True
        Me.lblInfoLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoLocal.Location = New System.Drawing.Point(6, 26)
        Me.lblInfoLocal.Name = "lblInfoLocal"
        Me.lblInfoLocal.Size = New System.Drawing.Size(42, 13)
        Me.lblInfoLocal.TabIndex = 2
        Me.lblInfoLocal.Text = "Local:"
        '
        'lblInfRemoto
        '
        Me.lblInfRemoto.AutoSize = True
        Me.lblInfRemoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfRemoto.Location = New System.Drawing.Point(212, 26)
        Me.lblInfRemoto.Name = "lblInfRemoto"
        Me.lblInfRemoto.Size = New System.Drawing.Size(54, 13)
        Me.lblInfRemoto.TabIndex = 3
        Me.lblInfRemoto.Text = "Remoto:"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(713, 336)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 5
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdMSGTemp
        '
        Me.cmdMSGTemp.Location = New System.Drawing.Point(368, 9)
        Me.cmdMSGTemp.Name = "cmdMSGTemp"
        Me.cmdMSGTemp.Size = New System.Drawing.Size(75, 23)
        Me.cmdMSGTemp.TabIndex = 6
        Me.cmdMSGTemp.Text = "temp"
        Me.cmdMSGTemp.UseVisualStyleBackColor = True
        '
        'tmrProcessa
        '
        Me.tmrProcessa.Enabled = True
        Me.tmrProcessa.Interval = 30000
        '
        'FrmSincronizacao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.cmdMSGTemp)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Frainfo)
        Me.Controls.Add(Me.txtMensagem)
        Me.Controls.Add(Me.lbl1)
        Me.Controls.Add(Me.lbl)
        Me.Controls.Add(Me.lblLincenciado)
        Me.Name = "FrmSincronizacao"
        Me.Text = "FrmSincronizacao"
        Me.Frainfo.ResumeLayout(False)
        Me.Frainfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblLincenciado As Label
    Friend WithEvents lbl As Label
    Friend WithEvents lbl1 As Label
    Friend WithEvents txtMensagem As TextBox
    Friend WithEvents Frainfo As GroupBox
    Friend WithEvents lblInfRemoto As Label
    Friend WithEvents lblInfoLocal As Label
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdMSGTemp As Button
    Friend WithEvents tmrProcessa As Timer
End Class
