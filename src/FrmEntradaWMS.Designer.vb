<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEntradaWMS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEntradaWMS))
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lblProjectName = New System.Windows.Forms.Label()
        Me.BtnBuscar = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_descricao = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_codprod = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtapto = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtnivel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtpredio = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtrua = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtdeposito = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txttotal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtcamada = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtlastro = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtponto = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtqt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtcapacidade = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cb_nivel_4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rb_inteiro = New System.Windows.Forms.RadioButton()
        Me.rb_cadastro = New System.Windows.Forms.RadioButton()
        Me.rb_caixapreta = New System.Windows.Forms.RadioButton()
        Me.cb_completa_picking = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtlote = New System.Windows.Forms.TextBox()
        Me.btn_enderecar = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtqtentrada = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtnovototal = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtnovocamada = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtnovolastro = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtdtvalidade = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(11, 36)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 178
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lblProjectName
        '
        Me.lblProjectName.AutoSize = True
        Me.lblProjectName.BackColor = System.Drawing.Color.Transparent
        Me.lblProjectName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProjectName.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblProjectName.Location = New System.Drawing.Point(12, 16)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.Size = New System.Drawing.Size(129, 20)
        Me.lblProjectName.TabIndex = 177
        Me.lblProjectName.Text = "lblProjectName"
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(679, 36)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(75, 23)
        Me.BtnBuscar.TabIndex = 181
        Me.BtnBuscar.Text = "Buscar"
        Me.BtnBuscar.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_descricao)
        Me.GroupBox1.Controls.Add(Me.BtnBuscar)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_codprod)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(760, 65)
        Me.GroupBox1.TabIndex = 183
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Dados Produto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(83, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 186
        Me.Label2.Text = "Descrição"
        '
        'txt_descricao
        '
        Me.txt_descricao.Location = New System.Drawing.Point(84, 39)
        Me.txt_descricao.Name = "txt_descricao"
        Me.txt_descricao.ReadOnly = True
        Me.txt_descricao.Size = New System.Drawing.Size(586, 20)
        Me.txt_descricao.TabIndex = 185
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 184
        Me.Label1.Text = "CodProd"
        '
        'txt_codprod
        '
        Me.txt_codprod.Location = New System.Drawing.Point(6, 39)
        Me.txt_codprod.Name = "txt_codprod"
        Me.txt_codprod.Size = New System.Drawing.Size(69, 20)
        Me.txt_codprod.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtapto)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtnivel)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtpredio)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtrua)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtdeposito)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 137)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(338, 85)
        Me.GroupBox2.TabIndex = 184
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Endereço de Picking"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(267, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 196
        Me.Label7.Text = "Apto"
        '
        'txtapto
        '
        Me.txtapto.BackColor = System.Drawing.SystemColors.Info
        Me.txtapto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtapto.Location = New System.Drawing.Point(266, 43)
        Me.txtapto.Name = "txtapto"
        Me.txtapto.ReadOnly = True
        Me.txtapto.Size = New System.Drawing.Size(57, 20)
        Me.txtapto.TabIndex = 195
        Me.txtapto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(201, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 194
        Me.Label6.Text = "Nível"
        '
        'txtnivel
        '
        Me.txtnivel.BackColor = System.Drawing.SystemColors.Info
        Me.txtnivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnivel.Location = New System.Drawing.Point(201, 43)
        Me.txtnivel.Name = "txtnivel"
        Me.txtnivel.ReadOnly = True
        Me.txtnivel.Size = New System.Drawing.Size(57, 20)
        Me.txtnivel.TabIndex = 193
        Me.txtnivel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(135, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 192
        Me.Label5.Text = "Prédio"
        '
        'txtpredio
        '
        Me.txtpredio.BackColor = System.Drawing.SystemColors.Info
        Me.txtpredio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpredio.Location = New System.Drawing.Point(136, 43)
        Me.txtpredio.Name = "txtpredio"
        Me.txtpredio.ReadOnly = True
        Me.txtpredio.Size = New System.Drawing.Size(57, 20)
        Me.txtpredio.TabIndex = 191
        Me.txtpredio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(69, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "Rua"
        '
        'txtrua
        '
        Me.txtrua.BackColor = System.Drawing.SystemColors.Info
        Me.txtrua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtrua.Location = New System.Drawing.Point(71, 43)
        Me.txtrua.Name = "txtrua"
        Me.txtrua.ReadOnly = True
        Me.txtrua.Size = New System.Drawing.Size(57, 20)
        Me.txtrua.TabIndex = 189
        Me.txtrua.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 188
        Me.Label3.Text = "Depósito"
        '
        'txtdeposito
        '
        Me.txtdeposito.BackColor = System.Drawing.SystemColors.Info
        Me.txtdeposito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtdeposito.Location = New System.Drawing.Point(6, 43)
        Me.txtdeposito.Name = "txtdeposito"
        Me.txtdeposito.ReadOnly = True
        Me.txtdeposito.Size = New System.Drawing.Size(57, 20)
        Me.txtdeposito.TabIndex = 187
        Me.txtdeposito.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.txttotal)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtcamada)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.txtlastro)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtponto)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtqt)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtcapacidade)
        Me.GroupBox3.Location = New System.Drawing.Point(358, 137)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(414, 85)
        Me.GroupBox3.TabIndex = 185
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Dados Logístico"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(356, 27)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 206
        Me.Label13.Text = "Total"
        '
        'txttotal
        '
        Me.txttotal.BackColor = System.Drawing.SystemColors.Info
        Me.txttotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txttotal.Location = New System.Drawing.Point(356, 43)
        Me.txttotal.Name = "txttotal"
        Me.txttotal.ReadOnly = True
        Me.txttotal.Size = New System.Drawing.Size(52, 20)
        Me.txttotal.TabIndex = 205
        Me.txttotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(301, 27)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(52, 13)
        Me.Label12.TabIndex = 204
        Me.Label12.Text = "Camada"
        '
        'txtcamada
        '
        Me.txtcamada.BackColor = System.Drawing.SystemColors.Info
        Me.txtcamada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcamada.Location = New System.Drawing.Point(301, 43)
        Me.txtcamada.Name = "txtcamada"
        Me.txtcamada.ReadOnly = True
        Me.txtcamada.Size = New System.Drawing.Size(52, 20)
        Me.txtcamada.TabIndex = 203
        Me.txtcamada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(253, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 13)
        Me.Label11.TabIndex = 202
        Me.Label11.Text = "Lastro"
        '
        'txtlastro
        '
        Me.txtlastro.BackColor = System.Drawing.SystemColors.Info
        Me.txtlastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlastro.Location = New System.Drawing.Point(253, 43)
        Me.txtlastro.Name = "txtlastro"
        Me.txtlastro.ReadOnly = True
        Me.txtlastro.Size = New System.Drawing.Size(42, 20)
        Me.txtlastro.TabIndex = 201
        Me.txtlastro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(176, 27)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 200
        Me.Label10.Text = "Ponto Rep."
        '
        'txtponto
        '
        Me.txtponto.BackColor = System.Drawing.SystemColors.Info
        Me.txtponto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtponto.Location = New System.Drawing.Point(176, 43)
        Me.txtponto.Name = "txtponto"
        Me.txtponto.ReadOnly = True
        Me.txtponto.Size = New System.Drawing.Size(71, 20)
        Me.txtponto.TabIndex = 199
        Me.txtponto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(91, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 200
        Me.Label9.Text = "Qte. Picking"
        '
        'txtqt
        '
        Me.txtqt.BackColor = System.Drawing.SystemColors.Info
        Me.txtqt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtqt.Location = New System.Drawing.Point(91, 43)
        Me.txtqt.Name = "txtqt"
        Me.txtqt.ReadOnly = True
        Me.txtqt.Size = New System.Drawing.Size(79, 20)
        Me.txtqt.TabIndex = 199
        Me.txtqt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, 27)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 198
        Me.Label8.Text = "Cap. Picking"
        '
        'txtcapacidade
        '
        Me.txtcapacidade.BackColor = System.Drawing.SystemColors.Info
        Me.txtcapacidade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtcapacidade.Location = New System.Drawing.Point(6, 43)
        Me.txtcapacidade.Name = "txtcapacidade"
        Me.txtcapacidade.Size = New System.Drawing.Size(79, 20)
        Me.txtcapacidade.TabIndex = 197
        Me.txtcapacidade.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.txtdtvalidade)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.cb_completa_picking)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtlote)
        Me.GroupBox4.Controls.Add(Me.btn_enderecar)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.txtqtentrada)
        Me.GroupBox4.Location = New System.Drawing.Point(16, 333)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(758, 100)
        Me.GroupBox4.TabIndex = 186
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Quantidade Entrada"
        '
        'cb_nivel_4
        '
        Me.cb_nivel_4.AutoSize = True
        Me.cb_nivel_4.Location = New System.Drawing.Point(659, 291)
        Me.cb_nivel_4.Name = "cb_nivel_4"
        Me.cb_nivel_4.Size = New System.Drawing.Size(61, 17)
        Me.cb_nivel_4.TabIndex = 194
        Me.cb_nivel_4.Text = "Nível 4"
        Me.cb_nivel_4.UseVisualStyleBackColor = True
        Me.cb_nivel_4.Visible = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rb_inteiro)
        Me.GroupBox5.Controls.Add(Me.rb_cadastro)
        Me.GroupBox5.Controls.Add(Me.rb_caixapreta)
        Me.GroupBox5.Location = New System.Drawing.Point(396, 17)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(246, 75)
        Me.GroupBox5.TabIndex = 193
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Tipo Endereço"
        Me.GroupBox5.Visible = False
        '
        'rb_inteiro
        '
        Me.rb_inteiro.AutoSize = True
        Me.rb_inteiro.Location = New System.Drawing.Point(181, 33)
        Me.rb_inteiro.Name = "rb_inteiro"
        Me.rb_inteiro.Size = New System.Drawing.Size(54, 17)
        Me.rb_inteiro.TabIndex = 2
        Me.rb_inteiro.Text = "Inteiro"
        Me.rb_inteiro.UseVisualStyleBackColor = True
        '
        'rb_cadastro
        '
        Me.rb_cadastro.AutoSize = True
        Me.rb_cadastro.Checked = True
        Me.rb_cadastro.Location = New System.Drawing.Point(108, 33)
        Me.rb_cadastro.Name = "rb_cadastro"
        Me.rb_cadastro.Size = New System.Drawing.Size(67, 17)
        Me.rb_cadastro.TabIndex = 1
        Me.rb_cadastro.TabStop = True
        Me.rb_cadastro.Text = "Cadastro"
        Me.rb_cadastro.UseVisualStyleBackColor = True
        '
        'rb_caixapreta
        '
        Me.rb_caixapreta.AutoSize = True
        Me.rb_caixapreta.Location = New System.Drawing.Point(23, 33)
        Me.rb_caixapreta.Name = "rb_caixapreta"
        Me.rb_caixapreta.Size = New System.Drawing.Size(79, 17)
        Me.rb_caixapreta.TabIndex = 0
        Me.rb_caixapreta.Text = "Caixa Preta"
        Me.rb_caixapreta.UseVisualStyleBackColor = True
        '
        'cb_completa_picking
        '
        Me.cb_completa_picking.AutoSize = True
        Me.cb_completa_picking.Location = New System.Drawing.Point(645, 17)
        Me.cb_completa_picking.Name = "cb_completa_picking"
        Me.cb_completa_picking.Size = New System.Drawing.Size(111, 17)
        Me.cb_completa_picking.TabIndex = 192
        Me.cb_completa_picking.Text = "Completar Picking"
        Me.cb_completa_picking.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(147, 33)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 191
        Me.Label15.Text = "Lote"
        '
        'txtlote
        '
        Me.txtlote.Location = New System.Drawing.Point(147, 49)
        Me.txtlote.Name = "txtlote"
        Me.txtlote.Size = New System.Drawing.Size(109, 20)
        Me.txtlote.TabIndex = 190
        '
        'btn_enderecar
        '
        Me.btn_enderecar.Location = New System.Drawing.Point(648, 59)
        Me.btn_enderecar.Name = "btn_enderecar"
        Me.btn_enderecar.Size = New System.Drawing.Size(104, 33)
        Me.btn_enderecar.TabIndex = 189
        Me.btn_enderecar.Text = "Registrar Entrada"
        Me.btn_enderecar.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(18, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(111, 13)
        Me.Label14.TabIndex = 188
        Me.Label14.Text = "Qtde em Unidades"
        '
        'txtqtentrada
        '
        Me.txtqtentrada.Location = New System.Drawing.Point(18, 49)
        Me.txtqtentrada.Name = "txtqtentrada"
        Me.txtqtentrada.Size = New System.Drawing.Size(109, 20)
        Me.txtqtentrada.TabIndex = 187
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.txtnovototal)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.txtnovocamada)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.txtnovolastro)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 228)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(340, 85)
        Me.GroupBox6.TabIndex = 207
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Normal Pulmão"
        Me.GroupBox6.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(176, 27)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(36, 13)
        Me.Label20.TabIndex = 200
        Me.Label20.Text = "Total"
        '
        'txtnovototal
        '
        Me.txtnovototal.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtnovototal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnovototal.Location = New System.Drawing.Point(176, 43)
        Me.txtnovototal.Name = "txtnovototal"
        Me.txtnovototal.Size = New System.Drawing.Size(71, 20)
        Me.txtnovototal.TabIndex = 199
        Me.txtnovototal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(91, 27)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 200
        Me.Label21.Text = "Camada"
        '
        'txtnovocamada
        '
        Me.txtnovocamada.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtnovocamada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnovocamada.Location = New System.Drawing.Point(91, 43)
        Me.txtnovocamada.Name = "txtnovocamada"
        Me.txtnovocamada.Size = New System.Drawing.Size(79, 20)
        Me.txtnovocamada.TabIndex = 199
        Me.txtnovocamada.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 13)
        Me.Label22.TabIndex = 198
        Me.Label22.Text = "Lastro"
        '
        'txtnovolastro
        '
        Me.txtnovolastro.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtnovolastro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnovolastro.Location = New System.Drawing.Point(6, 43)
        Me.txtnovolastro.Name = "txtnovolastro"
        Me.txtnovolastro.Size = New System.Drawing.Size(79, 20)
        Me.txtnovolastro.TabIndex = 197
        Me.txtnovolastro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(375, 255)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(362, 33)
        Me.Label17.TabIndex = 208
        Me.Label17.Text = "<----- Atenção Preencher"
        Me.Label17.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Location = New System.Drawing.Point(648, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 179
        Me.PictureBox2.TabStop = False
        '
        'PBCabecalho
        '
        Me.PBCabecalho.BackColor = System.Drawing.Color.White
        Me.PBCabecalho.BackgroundImage = CType(resources.GetObject("PBCabecalho.BackgroundImage"), System.Drawing.Image)
        Me.PBCabecalho.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBCabecalho.Dock = System.Windows.Forms.DockStyle.Top
        Me.PBCabecalho.Location = New System.Drawing.Point(0, 0)
        Me.PBCabecalho.Name = "PBCabecalho"
        Me.PBCabecalho.Size = New System.Drawing.Size(784, 60)
        Me.PBCabecalho.TabIndex = 180
        Me.PBCabecalho.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(266, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 13)
        Me.Label16.TabIndex = 195
        Me.Label16.Text = "Validade"
        '
        'txtdtvalidade
        '
        Me.txtdtvalidade.Location = New System.Drawing.Point(266, 49)
        Me.txtdtvalidade.Name = "txtdtvalidade"
        Me.txtdtvalidade.Size = New System.Drawing.Size(109, 20)
        Me.txtdtvalidade.TabIndex = 194
        '
        'FrmEntradaWMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 445)
        Me.Controls.Add(Me.cb_nivel_4)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lblProjectName)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Controls.Add(Me.GroupBox6)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(800, 484)
        Me.MinimumSize = New System.Drawing.Size(800, 484)
        Me.Name = "FrmEntradaWMS"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fentaNia"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_usuario_logado As System.Windows.Forms.Label
    Friend WithEvents lblProjectName As System.Windows.Forms.Label
    Friend WithEvents PBCabecalho As System.Windows.Forms.PictureBox
    Friend WithEvents BtnBuscar As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_descricao As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_codprod As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtapto As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtnivel As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtpredio As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtrua As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtdeposito As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txttotal As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtcamada As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtlastro As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtponto As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtqt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcapacidade As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_enderecar As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtqtentrada As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtlote As System.Windows.Forms.TextBox
    Friend WithEvents cb_completa_picking As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_inteiro As System.Windows.Forms.RadioButton
    Friend WithEvents rb_cadastro As System.Windows.Forms.RadioButton
    Friend WithEvents rb_caixapreta As System.Windows.Forms.RadioButton
    Friend WithEvents cb_nivel_4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtnovototal As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtnovocamada As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtnovolastro As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtdtvalidade As System.Windows.Forms.TextBox
End Class
