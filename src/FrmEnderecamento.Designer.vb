<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEnderecamento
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEnderecamento))
        Me.txtetiqueta = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_etiqueta = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCopias = New System.Windows.Forms.TextBox()
        Me.txtcodprod = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btn_sim = New System.Windows.Forms.Button()
        Me.btn_nao = New System.Windows.Forms.Button()
        Me.txt_etiqueta_zpl = New System.Windows.Forms.TextBox()
        Me.lbl_produto = New System.Windows.Forms.Label()
        Me.lbl_quantidade = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtetiqueta
        '
        Me.txtetiqueta.Location = New System.Drawing.Point(19, 94)
        Me.txtetiqueta.Name = "txtetiqueta"
        Me.txtetiqueta.Size = New System.Drawing.Size(147, 20)
        Me.txtetiqueta.TabIndex = 0
        Me.txtetiqueta.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Etiqueta"
        Me.Label1.Visible = False
        '
        'btn_etiqueta
        '
        Me.btn_etiqueta.Location = New System.Drawing.Point(185, 91)
        Me.btn_etiqueta.Name = "btn_etiqueta"
        Me.btn_etiqueta.Size = New System.Drawing.Size(75, 23)
        Me.btn_etiqueta.TabIndex = 2
        Me.btn_etiqueta.Text = "Etiqueta"
        Me.btn_etiqueta.UseVisualStyleBackColor = True
        Me.btn_etiqueta.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources._logo_white_fundo5
        Me.PictureBox2.Location = New System.Drawing.Point(661, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 183
        Me.PictureBox2.TabStop = False
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(13, 33)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 182
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.BackColor = System.Drawing.Color.Transparent
        Me.lblProjectName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblProjectName.Location = New System.Drawing.Point(14, 13)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(129, 20)
        Me.lblProjectName.TabIndex = 181
        Me.lblProjectName.Text = "lblProjectName"
        '
        'PBCabecalho
        '
        Me.PBCabecalho.BackColor = System.Drawing.Color.White
        Me.PBCabecalho.BackgroundImage = CType(resources.GetObject("PBCabecalho.BackgroundImage"), System.Drawing.Image)
        Me.PBCabecalho.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBCabecalho.Dock = System.Windows.Forms.DockStyle.Top
        Me.PBCabecalho.Image = My.Resources.Resources.cabecalho_sem_logo
        Me.PBCabecalho.Location = New System.Drawing.Point(0, 0)
        Me.PBCabecalho.Name = "PBCabecalho"
        Me.PBCabecalho.Size = New System.Drawing.Size(800, 60)
        Me.PBCabecalho.TabIndex = 184
        Me.PBCabecalho.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(286, 91)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 185
        Me.TextBox1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "Local:"
        Me.Label2.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 404)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 37)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "ETIQUETA"
        '
        'txtCopias
        '
        Me.txtCopias.Location = New System.Drawing.Point(637, 75)
        Me.txtCopias.Name = "txtCopias"
        Me.txtCopias.Size = New System.Drawing.Size(100, 20)
        Me.txtCopias.TabIndex = 189
        Me.txtCopias.Text = "1"
        Me.txtCopias.Visible = False
        '
        'txtcodprod
        '
        Me.txtcodprod.Location = New System.Drawing.Point(637, 101)
        Me.txtcodprod.Name = "txtcodprod"
        Me.txtcodprod.Size = New System.Drawing.Size(100, 20)
        Me.txtcodprod.TabIndex = 190
        Me.txtcodprod.Text = "0"
        Me.txtcodprod.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(254, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(294, 37)
        Me.Label3.TabIndex = 192
        Me.Label3.Text = "Imprimir Etiqueta?"
        '
        'btn_sim
        '
        Me.btn_sim.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_sim.ForeColor = System.Drawing.Color.Green
        Me.btn_sim.Location = New System.Drawing.Point(225, 197)
        Me.btn_sim.Name = "btn_sim"
        Me.btn_sim.Size = New System.Drawing.Size(166, 67)
        Me.btn_sim.TabIndex = 193
        Me.btn_sim.Text = "SIM (S)"
        Me.btn_sim.UseVisualStyleBackColor = True
        '
        'btn_nao
        '
        Me.btn_nao.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_nao.ForeColor = System.Drawing.Color.Red
        Me.btn_nao.Location = New System.Drawing.Point(399, 197)
        Me.btn_nao.Name = "btn_nao"
        Me.btn_nao.Size = New System.Drawing.Size(166, 67)
        Me.btn_nao.TabIndex = 194
        Me.btn_nao.Text = "NÃO (N)"
        Me.btn_nao.UseVisualStyleBackColor = True
        '
        'txt_etiqueta_zpl
        '
        Me.txt_etiqueta_zpl.Location = New System.Drawing.Point(599, 66)
        Me.txt_etiqueta_zpl.Multiline = True
        Me.txt_etiqueta_zpl.Name = "txt_etiqueta_zpl"
        Me.txt_etiqueta_zpl.Size = New System.Drawing.Size(189, 126)
        Me.txt_etiqueta_zpl.TabIndex = 195
        Me.txt_etiqueta_zpl.Visible = False
        '
        'lbl_produto
        '
        Me.lbl_produto.AutoSize = True
        Me.lbl_produto.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_produto.Location = New System.Drawing.Point(16, 312)
        Me.lbl_produto.Name = "lbl_produto"
        Me.lbl_produto.Size = New System.Drawing.Size(137, 37)
        Me.lbl_produto.TabIndex = 196
        Me.lbl_produto.Text = "Produto"
        '
        'lbl_quantidade
        '
        Me.lbl_quantidade.AutoSize = True
        Me.lbl_quantidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_quantidade.Location = New System.Drawing.Point(16, 354)
        Me.lbl_quantidade.Name = "lbl_quantidade"
        Me.lbl_quantidade.Size = New System.Drawing.Size(270, 37)
        Me.lbl_quantidade.TabIndex = 197
        Me.lbl_quantidade.Text = "Quantidade: 000"
        '
        'Timer1
        '
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(749, 428)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 198
        Me.Label18.Text = "00:00:00"
        '
        'FrmEnderecamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.lbl_quantidade)
        Me.Controls.Add(Me.lbl_produto)
        Me.Controls.Add(Me.txt_etiqueta_zpl)
        Me.Controls.Add(Me.btn_nao)
        Me.Controls.Add(Me.btn_sim)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtcodprod)
        Me.Controls.Add(Me.txtCopias)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Controls.Add(Me.btn_etiqueta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtetiqueta)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "FrmEnderecamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fentaNia Endereçamento"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtetiqueta As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_etiqueta As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_usuario_logado As System.Windows.Forms.Label
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents PBCabecalho As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCopias As System.Windows.Forms.TextBox
    Friend WithEvents txtcodprod As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btn_sim As System.Windows.Forms.Button
    Friend WithEvents btn_nao As System.Windows.Forms.Button
    Friend WithEvents txt_etiqueta_zpl As System.Windows.Forms.TextBox
    Friend WithEvents lbl_produto As System.Windows.Forms.Label
    Friend WithEvents lbl_quantidade As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
