<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCriarEndereco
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
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCriarEndereco))
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.btn_criar_picking = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_codprod = New System.Windows.Forms.TextBox()
        Me.txt_descricao = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_area = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_empresa = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.txt_tipo_armazenagem = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_deposito = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_rua = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_predio = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_nivel = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_apto = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(94, 34)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 102
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lbl_versao
        '
        Me.lbl_versao.AutoSize = True
        Me.lbl_versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_versao.Location = New System.Drawing.Point(15, 34)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(39, 13)
        Me.lbl_versao.TabIndex = 101
        Me.lbl_versao.Text = "versao"
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_titulo.Location = New System.Drawing.Point(14, 9)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(62, 24)
        Me.lbl_titulo.TabIndex = 100
        Me.lbl_titulo.Text = "Titulo"
        '
        'btn_criar_picking
        '
        Me.btn_criar_picking.Location = New System.Drawing.Point(341, 196)
        Me.btn_criar_picking.Name = "btn_criar_picking"
        Me.btn_criar_picking.Size = New System.Drawing.Size(75, 23)
        Me.btn_criar_picking.TabIndex = 104
        Me.btn_criar_picking.Text = "Criar Picking"
        Me.btn_criar_picking.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label1.Location = New System.Drawing.Point(15, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 105
        Me.Label1.Text = "Codprod"
        '
        'txt_codprod
        '
        Me.txt_codprod.Location = New System.Drawing.Point(12, 93)
        Me.txt_codprod.Name = "txt_codprod"
        Me.txt_codprod.ReadOnly = True
        Me.txt_codprod.Size = New System.Drawing.Size(100, 20)
        Me.txt_codprod.TabIndex = 106
        '
        'txt_descricao
        '
        Me.txt_descricao.Location = New System.Drawing.Point(121, 93)
        Me.txt_descricao.Name = "txt_descricao"
        Me.txt_descricao.ReadOnly = True
        Me.txt_descricao.Size = New System.Drawing.Size(372, 20)
        Me.txt_descricao.TabIndex = 108
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label2.Location = New System.Drawing.Point(124, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = "Descrição"
        '
        'txt_area
        '
        Me.txt_area.Location = New System.Drawing.Point(499, 93)
        Me.txt_area.Name = "txt_area"
        Me.txt_area.ReadOnly = True
        Me.txt_area.Size = New System.Drawing.Size(56, 20)
        Me.txt_area.TabIndex = 110
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label3.Location = New System.Drawing.Point(502, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Área"
        '
        'txt_empresa
        '
        Me.txt_empresa.Location = New System.Drawing.Point(560, 93)
        Me.txt_empresa.Name = "txt_empresa"
        Me.txt_empresa.ReadOnly = True
        Me.txt_empresa.Size = New System.Drawing.Size(68, 20)
        Me.txt_empresa.TabIndex = 112
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label4.Location = New System.Drawing.Point(563, 77)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 111
        Me.Label4.Text = "Empresa"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources._logo_white_fundo5
        Me.PictureBox2.Location = New System.Drawing.Point(664, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 99
        Me.PictureBox2.TabStop = False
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
        Me.PBCabecalho.TabIndex = 103
        Me.PBCabecalho.TabStop = False
        '
        'txt_tipo_armazenagem
        '
        Me.txt_tipo_armazenagem.Location = New System.Drawing.Point(633, 93)
        Me.txt_tipo_armazenagem.Name = "txt_tipo_armazenagem"
        Me.txt_tipo_armazenagem.ReadOnly = True
        Me.txt_tipo_armazenagem.Size = New System.Drawing.Size(100, 20)
        Me.txt_tipo_armazenagem.TabIndex = 114
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.ForestGreen
        Me.Label5.Location = New System.Drawing.Point(630, 77)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 13)
        Me.Label5.TabIndex = 113
        Me.Label5.Text = "Tipo Armazenagem"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_apto)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txt_nivel)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txt_predio)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_rua)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txt_deposito)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.ForestGreen
        Me.GroupBox1.Location = New System.Drawing.Point(12, 119)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 100)
        Me.GroupBox1.TabIndex = 115
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sugestão Picking"
        '
        'txt_deposito
        '
        Me.txt_deposito.Location = New System.Drawing.Point(10, 48)
        Me.txt_deposito.Name = "txt_deposito"
        Me.txt_deposito.ReadOnly = True
        Me.txt_deposito.Size = New System.Drawing.Size(56, 20)
        Me.txt_deposito.TabIndex = 117
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "Dep."
        '
        'txt_rua
        '
        Me.txt_rua.Location = New System.Drawing.Point(70, 48)
        Me.txt_rua.Name = "txt_rua"
        Me.txt_rua.ReadOnly = True
        Me.txt_rua.Size = New System.Drawing.Size(56, 20)
        Me.txt_rua.TabIndex = 119
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(71, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 118
        Me.Label7.Text = "Rua"
        '
        'txt_predio
        '
        Me.txt_predio.Location = New System.Drawing.Point(130, 48)
        Me.txt_predio.Name = "txt_predio"
        Me.txt_predio.ReadOnly = True
        Me.txt_predio.Size = New System.Drawing.Size(56, 20)
        Me.txt_predio.TabIndex = 121
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(127, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 120
        Me.Label8.Text = "Predio"
        '
        'txt_nivel
        '
        Me.txt_nivel.Location = New System.Drawing.Point(190, 48)
        Me.txt_nivel.Name = "txt_nivel"
        Me.txt_nivel.ReadOnly = True
        Me.txt_nivel.Size = New System.Drawing.Size(56, 20)
        Me.txt_nivel.TabIndex = 123
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(188, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 13)
        Me.Label9.TabIndex = 122
        Me.Label9.Text = "Nivel"
        '
        'txt_apto
        '
        Me.txt_apto.Location = New System.Drawing.Point(250, 48)
        Me.txt_apto.Name = "txt_apto"
        Me.txt_apto.ReadOnly = True
        Me.txt_apto.Size = New System.Drawing.Size(56, 20)
        Me.txt_apto.TabIndex = 125
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(252, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 124
        Me.Label10.Text = "Apto"
        '
        'FrmCriarEndereco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 231)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txt_tipo_armazenagem)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_empresa)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_area)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_descricao)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_codprod)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_criar_picking)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCriarEndereco"
        Me.Text = "Detalhes do Produto"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lbl_usuario_logado As Label
    Friend WithEvents lbl_versao As Label
    Friend WithEvents lbl_titulo As Label
    Friend WithEvents PBCabecalho As PictureBox
    Friend WithEvents btn_criar_picking As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_codprod As TextBox
    Friend WithEvents txt_descricao As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_area As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_empresa As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents txt_tipo_armazenagem As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents txt_apto As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_nivel As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_predio As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_rua As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_deposito As TextBox
    Friend WithEvents Label6 As Label
End Class
