Partial Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    'REQUIRED BY THE WINDOWS FORM DESIGNER
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSaidaSelecao))
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_descricao_produto = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_codprod = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_descricao = New System.Windows.Forms.Label()
        Me.txt_qtsaida = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_operador = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbloperador = New System.Windows.Forms.Label()
        Me.txt_idendereco_saida = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_saldo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_impressora = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl_codbarras = New System.Windows.Forms.Label()
        Me.lbl_tipo_endereco = New System.Windows.Forms.Label()
        Me.txt_tipo_operacao = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnl_alerta = New System.Windows.Forms.Panel()
        Me.lbl_alerta = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.txt_deposito = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btn_virtual = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.gb_saida = New System.Windows.Forms.GroupBox()
        Me.rb_virtual = New System.Windows.Forms.RadioButton()
        Me.rb_selecao = New System.Windows.Forms.RadioButton()
        Me.pnl_alerta.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gb_saida.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(92, 33)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 97
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lbl_versao
        '
        Me.lbl_versao.AutoSize = True
        Me.lbl_versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_versao.Location = New System.Drawing.Point(13, 33)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(39, 13)
        Me.lbl_versao.TabIndex = 96
        Me.lbl_versao.Text = "versao"
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_titulo.Location = New System.Drawing.Point(12, 8)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(62, 24)
        Me.lbl_titulo.TabIndex = 95
        Me.lbl_titulo.Text = "Titulo"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(720, 247)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Buscar"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'txt_descricao_produto
        '
        Me.txt_descricao_produto.Location = New System.Drawing.Point(688, 320)
        Me.txt_descricao_produto.Name = "txt_descricao_produto"
        Me.txt_descricao_produto.ReadOnly = True
        Me.txt_descricao_produto.Size = New System.Drawing.Size(96, 20)
        Me.txt_descricao_produto.TabIndex = 3
        Me.txt_descricao_produto.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.Location = New System.Drawing.Point(688, 303)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Produto"
        Me.Label2.Visible = False
        '
        'txt_codprod
        '
        Me.txt_codprod.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_codprod.Location = New System.Drawing.Point(275, 263)
        Me.txt_codprod.Name = "txt_codprod"
        Me.txt_codprod.Size = New System.Drawing.Size(261, 38)
        Me.txt_codprod.TabIndex = 0
        Me.txt_codprod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(274, 247)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CodProd"
        '
        'lbl_descricao
        '
        Me.lbl_descricao.AutoSize = True
        Me.lbl_descricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_descricao.Location = New System.Drawing.Point(16, 473)
        Me.lbl_descricao.Name = "lbl_descricao"
        Me.lbl_descricao.Size = New System.Drawing.Size(247, 31)
        Me.lbl_descricao.TabIndex = 100
        Me.lbl_descricao.Text = "DescricaoProduto"
        '
        'txt_qtsaida
        '
        Me.txt_qtsaida.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_qtsaida.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_qtsaida.ForeColor = System.Drawing.Color.Red
        Me.txt_qtsaida.Location = New System.Drawing.Point(275, 331)
        Me.txt_qtsaida.Name = "txt_qtsaida"
        Me.txt_qtsaida.Size = New System.Drawing.Size(261, 38)
        Me.txt_qtsaida.TabIndex = 2
        Me.txt_qtsaida.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(272, 308)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(201, 20)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Quantidade Processada"
        '
        'txt_operador
        '
        Me.txt_operador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_operador.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_operador.Location = New System.Drawing.Point(275, 404)
        Me.txt_operador.Name = "txt_operador"
        Me.txt_operador.Size = New System.Drawing.Size(261, 38)
        Me.txt_operador.TabIndex = 3
        Me.txt_operador.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(272, 381)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 20)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "Operador:"
        '
        'lbloperador
        '
        Me.lbloperador.AutoSize = True
        Me.lbloperador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbloperador.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lbloperador.Location = New System.Drawing.Point(274, 445)
        Me.lbloperador.Name = "lbloperador"
        Me.lbloperador.Size = New System.Drawing.Size(55, 13)
        Me.lbloperador.TabIndex = 5
        Me.lbloperador.Text = "CodProd"
        '
        'txt_idendereco_saida
        '
        Me.txt_idendereco_saida.Location = New System.Drawing.Point(688, 361)
        Me.txt_idendereco_saida.Name = "txt_idendereco_saida"
        Me.txt_idendereco_saida.ReadOnly = True
        Me.txt_idendereco_saida.Size = New System.Drawing.Size(100, 20)
        Me.txt_idendereco_saida.TabIndex = 102
        Me.txt_idendereco_saida.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.Location = New System.Drawing.Point(688, 344)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 103
        Me.Label5.Text = "ID"
        Me.Label5.Visible = False
        '
        'txt_saldo
        '
        Me.txt_saldo.Location = New System.Drawing.Point(688, 402)
        Me.txt_saldo.Name = "txt_saldo"
        Me.txt_saldo.ReadOnly = True
        Me.txt_saldo.Size = New System.Drawing.Size(100, 20)
        Me.txt_saldo.TabIndex = 104
        Me.txt_saldo.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.Location = New System.Drawing.Point(688, 385)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 105
        Me.Label6.Text = "Saldo"
        Me.Label6.Visible = False
        '
        'txt_impressora
        '
        Me.txt_impressora.Location = New System.Drawing.Point(688, 443)
        Me.txt_impressora.Name = "txt_impressora"
        Me.txt_impressora.Size = New System.Drawing.Size(100, 20)
        Me.txt_impressora.TabIndex = 106
        Me.txt_impressora.Text = "localhost"
        Me.txt_impressora.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.Location = New System.Drawing.Point(688, 426)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 13)
        Me.Label7.TabIndex = 107
        Me.Label7.Text = "Impressora"
        Me.Label7.Visible = False
        '
        'lbl_codbarras
        '
        Me.lbl_codbarras.AutoSize = True
        Me.lbl_codbarras.Location = New System.Drawing.Point(541, 454)
        Me.lbl_codbarras.Name = "lbl_codbarras"
        Me.lbl_codbarras.Size = New System.Drawing.Size(70, 13)
        Me.lbl_codbarras.TabIndex = 108
        Me.lbl_codbarras.Text = "lbl_codbarras"
        '
        'lbl_tipo_endereco
        '
        Me.lbl_tipo_endereco.AutoSize = True
        Me.lbl_tipo_endereco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_tipo_endereco.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lbl_tipo_endereco.Location = New System.Drawing.Point(272, 225)
        Me.lbl_tipo_endereco.Name = "lbl_tipo_endereco"
        Me.lbl_tipo_endereco.Size = New System.Drawing.Size(86, 13)
        Me.lbl_tipo_endereco.TabIndex = 111
        Me.lbl_tipo_endereco.Text = "TipoEndereco"
        '
        'txt_tipo_operacao
        '
        Me.txt_tipo_operacao.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_tipo_operacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tipo_operacao.Location = New System.Drawing.Point(273, 184)
        Me.txt_tipo_operacao.Name = "txt_tipo_operacao"
        Me.txt_tipo_operacao.Size = New System.Drawing.Size(261, 38)
        Me.txt_tipo_operacao.TabIndex = 110
        Me.txt_tipo_operacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(270, 161)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 20)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "Tipo Operação:"
        '
        'pnl_alerta
        '
        Me.pnl_alerta.BackColor = System.Drawing.Color.Green
        Me.pnl_alerta.Controls.Add(Me.lbl_alerta)
        Me.pnl_alerta.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnl_alerta.Location = New System.Drawing.Point(0, 512)
        Me.pnl_alerta.Name = "pnl_alerta"
        Me.pnl_alerta.Size = New System.Drawing.Size(800, 31)
        Me.pnl_alerta.TabIndex = 114
        Me.pnl_alerta.Tag = "Entrada"
        Me.pnl_alerta.Visible = False
        '
        'lbl_alerta
        '
        Me.lbl_alerta.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_alerta.AutoSize = True
        Me.lbl_alerta.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_alerta.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_alerta.Location = New System.Drawing.Point(306, 4)
        Me.lbl_alerta.Name = "lbl_alerta"
        Me.lbl_alerta.Size = New System.Drawing.Size(138, 20)
        Me.lbl_alerta.TabIndex = 0
        Me.lbl_alerta.Text = "Saída Passação"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Panel7)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Panel5)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Panel4)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(776, 84)
        Me.GroupBox1.TabIndex = 115
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legenda Operação"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label8.Location = New System.Drawing.Point(45, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 13)
        Me.Label8.TabIndex = 188
        Me.Label8.Text = "7 -Saída Qualidade"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Olive
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Location = New System.Drawing.Point(22, 52)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(14, 14)
        Me.Panel7.TabIndex = 187
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label18.Location = New System.Drawing.Point(614, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(126, 13)
        Me.Label18.TabIndex = 186
        Me.Label18.Text = "6 -Pulmão p/Seleção"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(591, 21)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(14, 14)
        Me.Panel5.TabIndex = 185
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label16.Location = New System.Drawing.Point(460, 23)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 13)
        Me.Label16.TabIndex = 184
        Me.Label16.Text = "5 -Pulmão p/Picking"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkOrchid
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(437, 22)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(14, 14)
        Me.Panel4.TabIndex = 183
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label15.Location = New System.Drawing.Point(345, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 13)
        Me.Label15.TabIndex = 180
        Me.Label15.Text = "4 -Devolução"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkOrange
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(322, 22)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(14, 14)
        Me.Panel3.TabIndex = 179
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label14.Location = New System.Drawing.Point(244, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(69, 13)
        Me.Label14.TabIndex = 178
        Me.Label14.Text = "3 - Estorno"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Red
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Location = New System.Drawing.Point(221, 23)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(14, 14)
        Me.Panel2.TabIndex = 177
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label13.Location = New System.Drawing.Point(145, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 176
        Me.Label13.Text = "2 - Pulmão"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Blue
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(122, 23)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(14, 14)
        Me.Panel1.TabIndex = 175
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label39.Location = New System.Drawing.Point(45, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(68, 13)
        Me.Label39.TabIndex = 174
        Me.Label39.Text = "1 - Picking"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(22, 23)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(14, 14)
        Me.Panel6.TabIndex = 173
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(691, 156)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 38)
        Me.Button3.TabIndex = 109
        Me.Button3.Text = "(ESC) Cancelar"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'txt_deposito
        '
        Me.txt_deposito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_deposito.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_deposito.Location = New System.Drawing.Point(543, 184)
        Me.txt_deposito.Name = "txt_deposito"
        Me.txt_deposito.Size = New System.Drawing.Size(88, 38)
        Me.txt_deposito.TabIndex = 116
        Me.txt_deposito.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Green
        Me.Label17.Location = New System.Drawing.Point(540, 161)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(86, 20)
        Me.Label17.TabIndex = 117
        Me.Label17.Text = "Deposito:"
        '
        'btn_virtual
        '
        Me.btn_virtual.Location = New System.Drawing.Point(691, 200)
        Me.btn_virtual.Name = "btn_virtual"
        Me.btn_virtual.Size = New System.Drawing.Size(104, 38)
        Me.btn_virtual.TabIndex = 118
        Me.btn_virtual.Text = "(F8) Virtual"
        Me.btn_virtual.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = My.Resources._1487311873_Refresh
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(0, 543)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(800, 52)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Transferir"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources._logo_white_fundo5
        Me.PictureBox2.Location = New System.Drawing.Point(662, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 94
        Me.PictureBox2.TabStop = False
        '
        'PBCabecalho
        '
        Me.PBCabecalho.BackColor = System.Drawing.Color.White
        Me.PBCabecalho.BackgroundImage = CType(resources.GetObject("PBCabecalho.BackgroundImage"), System.Drawing.Image)
        Me.PBCabecalho.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBCabecalho.Dock = System.Windows.Forms.DockStyle.Top
        Me.PBCabecalho.Image = My.Resources.cabecalho_sem_logo
        Me.PBCabecalho.Location = New System.Drawing.Point(0, 0)
        Me.PBCabecalho.Name = "PBCabecalho"
        Me.PBCabecalho.Size = New System.Drawing.Size(800, 60)
        Me.PBCabecalho.TabIndex = 98
        Me.PBCabecalho.TabStop = False
        '
        'gb_saida
        '
        Me.gb_saida.Controls.Add(Me.rb_virtual)
        Me.gb_saida.Controls.Add(Me.rb_selecao)
        Me.gb_saida.Location = New System.Drawing.Point(120, 263)
        Me.gb_saida.Name = "gb_saida"
        Me.gb_saida.Size = New System.Drawing.Size(138, 100)
        Me.gb_saida.TabIndex = 119
        Me.gb_saida.TabStop = False
        Me.gb_saida.Text = "Origem Saída"
        '
        'rb_virtual
        '
        Me.rb_virtual.AutoSize = True
        Me.rb_virtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_virtual.ForeColor = System.Drawing.Color.OrangeRed
        Me.rb_virtual.Location = New System.Drawing.Point(17, 53)
        Me.rb_virtual.Name = "rb_virtual"
        Me.rb_virtual.Size = New System.Drawing.Size(101, 20)
        Me.rb_virtual.TabIndex = 1
        Me.rb_virtual.Text = "Virtual (F4)"
        Me.rb_virtual.UseVisualStyleBackColor = True
        '
        'rb_selecao
        '
        Me.rb_selecao.AutoSize = True
        Me.rb_selecao.Checked = True
        Me.rb_selecao.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_selecao.Location = New System.Drawing.Point(17, 27)
        Me.rb_selecao.Name = "rb_selecao"
        Me.rb_selecao.Size = New System.Drawing.Size(115, 20)
        Me.rb_selecao.TabIndex = 0
        Me.rb_selecao.TabStop = True
        Me.rb_selecao.Text = "Seleção (F2)"
        Me.rb_selecao.UseVisualStyleBackColor = True
        '
        'FrmSaidaSelecao
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 595)
        Me.Controls.Add(Me.gb_saida)
        Me.Controls.Add(Me.btn_virtual)
        Me.Controls.Add(Me.txt_deposito)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnl_alerta)
        Me.Controls.Add(Me.lbl_tipo_endereco)
        Me.Controls.Add(Me.txt_tipo_operacao)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.lbl_codbarras)
        Me.Controls.Add(Me.txt_impressora)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txt_saldo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txt_idendereco_saida)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbloperador)
        Me.Controls.Add(Me.txt_descricao_produto)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_operador)
        Me.Controls.Add(Me.txt_codprod)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_qtsaida)
        Me.Controls.Add(Me.lbl_descricao)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmSaidaSelecao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fentaNia | Saída"
        Me.pnl_alerta.ResumeLayout(False)
        Me.pnl_alerta.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gb_saida.ResumeLayout(False)
        Me.gb_saida.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_usuario_logado As System.Windows.Forms.Label
    Friend WithEvents lbl_versao As System.Windows.Forms.Label
    Friend WithEvents lbl_titulo As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txt_descricao_produto As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_codprod As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_descricao As System.Windows.Forms.Label
    Friend WithEvents txt_qtsaida As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_operador As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbloperador As System.Windows.Forms.Label
    Friend WithEvents txt_idendereco_saida As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_saldo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_impressora As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl_codbarras As System.Windows.Forms.Label
    Friend WithEvents lbl_tipo_endereco As System.Windows.Forms.Label
    Friend WithEvents txt_tipo_operacao As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents pnl_alerta As System.Windows.Forms.Panel
    Friend WithEvents lbl_alerta As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents txt_deposito As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents btn_virtual As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PBCabecalho As System.Windows.Forms.PictureBox
    Friend WithEvents gb_saida As System.Windows.Forms.GroupBox
    Friend WithEvents rb_virtual As System.Windows.Forms.RadioButton
    Friend WithEvents rb_selecao As System.Windows.Forms.RadioButton
End Class
