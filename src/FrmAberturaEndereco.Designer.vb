<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAberturaEndereco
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAberturaEndereco))
        Me.nu_predio_fim = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.nu_nivel_fim = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nu_nivel_inicio = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.nu_ap_fim = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nu_ap_inicio = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btn_criar = New System.Windows.Forms.Button()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rb_lado_ambos = New System.Windows.Forms.RadioButton()
        Me.rb_lado_impar = New System.Windows.Forms.RadioButton()
        Me.rb_lado_par = New System.Windows.Forms.RadioButton()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.rb_ae = New System.Windows.Forms.RadioButton()
        Me.rb_AP = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btn_fechar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cb_palete = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cb_armazenagem = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_estrutura = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.nu_predio_inicio = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.nu_deposito = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.nu_rua_final = New System.Windows.Forms.NumericUpDown()
        Me.nu_rua_fim = New System.Windows.Forms.Label()
        Me.nu_rua_inicio = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.cb_area = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        CType(Me.nu_predio_fim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.nu_nivel_fim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu_nivel_inicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.nu_ap_fim, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu_ap_inicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nu_predio_inicio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nu_deposito, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.nu_rua_final, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nu_rua_inicio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'nu_predio_fim
        '
        Me.nu_predio_fim.Location = New System.Drawing.Point(100, 38)
        Me.nu_predio_fim.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_predio_fim.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_predio_fim.Name = "nu_predio_fim"
        Me.nu_predio_fim.Size = New System.Drawing.Size(78, 20)
        Me.nu_predio_fim.TabIndex = 8
        Me.nu_predio_fim.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.nu_nivel_fim)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.nu_nivel_inicio)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Location = New System.Drawing.Point(398, 172)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(187, 79)
        Me.GroupBox5.TabIndex = 111
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Nível"
        '
        'nu_nivel_fim
        '
        Me.nu_nivel_fim.Location = New System.Drawing.Point(100, 38)
        Me.nu_nivel_fim.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_nivel_fim.Name = "nu_nivel_fim"
        Me.nu_nivel_fim.Size = New System.Drawing.Size(78, 20)
        Me.nu_nivel_fim.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label8.Location = New System.Drawing.Point(97, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Fim"
        '
        'nu_nivel_inicio
        '
        Me.nu_nivel_inicio.Location = New System.Drawing.Point(8, 38)
        Me.nu_nivel_inicio.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_nivel_inicio.Name = "nu_nivel_inicio"
        Me.nu_nivel_inicio.Size = New System.Drawing.Size(78, 20)
        Me.nu_nivel_inicio.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label9.Location = New System.Drawing.Point(5, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Inicio"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.nu_ap_fim)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.nu_ap_inicio)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Location = New System.Drawing.Point(591, 172)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(187, 79)
        Me.GroupBox6.TabIndex = 112
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Apartamento"
        '
        'nu_ap_fim
        '
        Me.nu_ap_fim.Location = New System.Drawing.Point(100, 38)
        Me.nu_ap_fim.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_ap_fim.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_ap_fim.Name = "nu_ap_fim"
        Me.nu_ap_fim.Size = New System.Drawing.Size(78, 20)
        Me.nu_ap_fim.TabIndex = 8
        Me.nu_ap_fim.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label10.Location = New System.Drawing.Point(97, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Fim"
        '
        'nu_ap_inicio
        '
        Me.nu_ap_inicio.Location = New System.Drawing.Point(8, 38)
        Me.nu_ap_inicio.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_ap_inicio.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_ap_inicio.Name = "nu_ap_inicio"
        Me.nu_ap_inicio.Size = New System.Drawing.Size(78, 20)
        Me.nu_ap_inicio.TabIndex = 6
        Me.nu_ap_inicio.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label11.Location = New System.Drawing.Point(5, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Inicio"
        '
        'btn_criar
        '
        Me.btn_criar.Location = New System.Drawing.Point(317, 347)
        Me.btn_criar.Name = "btn_criar"
        Me.btn_criar.Size = New System.Drawing.Size(75, 23)
        Me.btn_criar.TabIndex = 115
        Me.btn_criar.Text = "Criar"
        Me.btn_criar.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.rb_lado_ambos)
        Me.GroupBox7.Controls.Add(Me.rb_lado_impar)
        Me.GroupBox7.Controls.Add(Me.rb_lado_par)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 257)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(380, 79)
        Me.GroupBox7.TabIndex = 109
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Lado"
        '
        'rb_lado_ambos
        '
        Me.rb_lado_ambos.AutoSize = True
        Me.rb_lado_ambos.Checked = True
        Me.rb_lado_ambos.ForeColor = System.Drawing.Color.DarkGreen
        Me.rb_lado_ambos.Location = New System.Drawing.Point(265, 34)
        Me.rb_lado_ambos.Name = "rb_lado_ambos"
        Me.rb_lado_ambos.Size = New System.Drawing.Size(57, 17)
        Me.rb_lado_ambos.TabIndex = 2
        Me.rb_lado_ambos.TabStop = True
        Me.rb_lado_ambos.Text = "Ambos"
        Me.rb_lado_ambos.UseVisualStyleBackColor = True
        '
        'rb_lado_impar
        '
        Me.rb_lado_impar.AutoSize = True
        Me.rb_lado_impar.ForeColor = System.Drawing.Color.DarkGreen
        Me.rb_lado_impar.Location = New System.Drawing.Point(125, 34)
        Me.rb_lado_impar.Name = "rb_lado_impar"
        Me.rb_lado_impar.Size = New System.Drawing.Size(51, 17)
        Me.rb_lado_impar.TabIndex = 1
        Me.rb_lado_impar.Text = "Impar"
        Me.rb_lado_impar.UseVisualStyleBackColor = True
        '
        'rb_lado_par
        '
        Me.rb_lado_par.AutoSize = True
        Me.rb_lado_par.ForeColor = System.Drawing.Color.DarkGreen
        Me.rb_lado_par.Location = New System.Drawing.Point(9, 34)
        Me.rb_lado_par.Name = "rb_lado_par"
        Me.rb_lado_par.Size = New System.Drawing.Size(41, 17)
        Me.rb_lado_par.TabIndex = 0
        Me.rb_lado_par.Text = "Par"
        Me.rb_lado_par.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.rb_ae)
        Me.GroupBox8.Controls.Add(Me.rb_AP)
        Me.GroupBox8.Location = New System.Drawing.Point(398, 257)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(380, 79)
        Me.GroupBox8.TabIndex = 113
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tipo Locação"
        '
        'rb_ae
        '
        Me.rb_ae.AutoSize = True
        Me.rb_ae.Checked = True
        Me.rb_ae.ForeColor = System.Drawing.Color.DarkGreen
        Me.rb_ae.Location = New System.Drawing.Point(170, 34)
        Me.rb_ae.Name = "rb_ae"
        Me.rb_ae.Size = New System.Drawing.Size(83, 17)
        Me.rb_ae.TabIndex = 4
        Me.rb_ae.TabStop = True
        Me.rb_ae.Text = "AE (Pulmão)"
        Me.rb_ae.UseVisualStyleBackColor = True
        '
        'rb_AP
        '
        Me.rb_AP.AutoSize = True
        Me.rb_AP.ForeColor = System.Drawing.Color.DarkGreen
        Me.rb_AP.Location = New System.Drawing.Point(29, 34)
        Me.rb_AP.Name = "rb_AP"
        Me.rb_AP.Size = New System.Drawing.Size(83, 17)
        Me.rb_AP.TabIndex = 3
        Me.rb_AP.Text = "AP (Picking)"
        Me.rb_AP.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 376)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(789, 16)
        Me.ProgressBar1.TabIndex = 114
        '
        'btn_fechar
        '
        Me.btn_fechar.Location = New System.Drawing.Point(398, 347)
        Me.btn_fechar.Name = "btn_fechar"
        Me.btn_fechar.Size = New System.Drawing.Size(75, 23)
        Me.btn_fechar.TabIndex = 116
        Me.btn_fechar.Text = "Fechar"
        Me.btn_fechar.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label6.Location = New System.Drawing.Point(97, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(26, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Fim"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cb_area)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cb_palete)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cb_armazenagem)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cb_estrutura)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(622, 100)
        Me.GroupBox1.TabIndex = 106
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Característica do endereço"
        '
        'cb_palete
        '
        Me.cb_palete.FormattingEnabled = True
        Me.cb_palete.Location = New System.Drawing.Point(339, 46)
        Me.cb_palete.Name = "cb_palete"
        Me.cb_palete.Size = New System.Drawing.Size(157, 21)
        Me.cb_palete.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label4.Location = New System.Drawing.Point(337, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Palete"
        '
        'cb_armazenagem
        '
        Me.cb_armazenagem.FormattingEnabled = True
        Me.cb_armazenagem.Location = New System.Drawing.Point(174, 46)
        Me.cb_armazenagem.Name = "cb_armazenagem"
        Me.cb_armazenagem.Size = New System.Drawing.Size(157, 21)
        Me.cb_armazenagem.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label2.Location = New System.Drawing.Point(173, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Armazenagem"
        '
        'cb_estrutura
        '
        Me.cb_estrutura.FormattingEnabled = True
        Me.cb_estrutura.Location = New System.Drawing.Point(9, 46)
        Me.cb_estrutura.Name = "cb_estrutura"
        Me.cb_estrutura.Size = New System.Drawing.Size(157, 21)
        Me.cb_estrutura.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Estrutura"
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(92, 34)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 105
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lbl_versao
        '
        Me.lbl_versao.AutoSize = True
        Me.lbl_versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_versao.Location = New System.Drawing.Point(13, 34)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(39, 13)
        Me.lbl_versao.TabIndex = 104
        Me.lbl_versao.Text = "versao"
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_titulo.Location = New System.Drawing.Point(12, 9)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(62, 24)
        Me.lbl_titulo.TabIndex = 103
        Me.lbl_titulo.Text = "Titulo"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.nu_predio_fim)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.nu_predio_inicio)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(205, 172)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(187, 79)
        Me.GroupBox4.TabIndex = 110
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Prédio"
        '
        'nu_predio_inicio
        '
        Me.nu_predio_inicio.Location = New System.Drawing.Point(8, 38)
        Me.nu_predio_inicio.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_predio_inicio.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_predio_inicio.Name = "nu_predio_inicio"
        Me.nu_predio_inicio.Size = New System.Drawing.Size(78, 20)
        Me.nu_predio_inicio.TabIndex = 6
        Me.nu_predio_inicio.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label7.Location = New System.Drawing.Point(5, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Inicio"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nu_deposito)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(643, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(135, 100)
        Me.GroupBox2.TabIndex = 107
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Depósito"
        '
        'nu_deposito
        '
        Me.nu_deposito.Location = New System.Drawing.Point(8, 47)
        Me.nu_deposito.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_deposito.Name = "nu_deposito"
        Me.nu_deposito.Size = New System.Drawing.Size(120, 20)
        Me.nu_deposito.TabIndex = 6
        Me.nu_deposito.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label3.Location = New System.Drawing.Point(5, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Depósito"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.nu_rua_final)
        Me.GroupBox3.Controls.Add(Me.nu_rua_fim)
        Me.GroupBox3.Controls.Add(Me.nu_rua_inicio)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 172)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(187, 79)
        Me.GroupBox3.TabIndex = 108
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rua"
        '
        'nu_rua_final
        '
        Me.nu_rua_final.Location = New System.Drawing.Point(100, 38)
        Me.nu_rua_final.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_rua_final.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_rua_final.Name = "nu_rua_final"
        Me.nu_rua_final.Size = New System.Drawing.Size(78, 20)
        Me.nu_rua_final.TabIndex = 8
        Me.nu_rua_final.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nu_rua_fim
        '
        Me.nu_rua_fim.AutoSize = True
        Me.nu_rua_fim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nu_rua_fim.ForeColor = System.Drawing.Color.DarkGreen
        Me.nu_rua_fim.Location = New System.Drawing.Point(97, 21)
        Me.nu_rua_fim.Name = "nu_rua_fim"
        Me.nu_rua_fim.Size = New System.Drawing.Size(26, 13)
        Me.nu_rua_fim.TabIndex = 7
        Me.nu_rua_fim.Text = "Fim"
        '
        'nu_rua_inicio
        '
        Me.nu_rua_inicio.Location = New System.Drawing.Point(8, 38)
        Me.nu_rua_inicio.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nu_rua_inicio.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nu_rua_inicio.Name = "nu_rua_inicio"
        Me.nu_rua_inicio.Size = New System.Drawing.Size(78, 20)
        Me.nu_rua_inicio.TabIndex = 6
        Me.nu_rua_inicio.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label5.Location = New System.Drawing.Point(5, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Inicio"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources._logo_white_fundo5
        Me.PictureBox2.Location = New System.Drawing.Point(651, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 101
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
        Me.PBCabecalho.Size = New System.Drawing.Size(789, 60)
        Me.PBCabecalho.TabIndex = 102
        Me.PBCabecalho.TabStop = False
        '
        'cb_area
        '
        Me.cb_area.FormattingEnabled = True
        Me.cb_area.Location = New System.Drawing.Point(504, 46)
        Me.cb_area.Name = "cb_area"
        Me.cb_area.Size = New System.Drawing.Size(112, 21)
        Me.cb_area.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label12.Location = New System.Drawing.Point(503, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Área"
        '
        'FrmAberturaEndereco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 392)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btn_criar)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btn_fechar)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmAberturaEndereco"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abertura de Endereços"
        CType(Me.nu_predio_fim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.nu_nivel_fim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu_nivel_inicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.nu_ap_fim, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu_ap_inicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nu_predio_inicio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nu_deposito, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.nu_rua_final, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nu_rua_inicio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents nu_predio_fim As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents nu_nivel_fim As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nu_nivel_inicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents nu_ap_fim As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nu_ap_inicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btn_criar As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_lado_ambos As System.Windows.Forms.RadioButton
    Friend WithEvents rb_lado_impar As System.Windows.Forms.RadioButton
    Friend WithEvents rb_lado_par As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents rb_ae As System.Windows.Forms.RadioButton
    Friend WithEvents rb_AP As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btn_fechar As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cb_palete As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cb_armazenagem As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_estrutura As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_usuario_logado As System.Windows.Forms.Label
    Friend WithEvents lbl_versao As System.Windows.Forms.Label
    Friend WithEvents lbl_titulo As System.Windows.Forms.Label
    Friend WithEvents PBCabecalho As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents nu_predio_inicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents nu_deposito As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents nu_rua_final As System.Windows.Forms.NumericUpDown
    Friend WithEvents nu_rua_fim As System.Windows.Forms.Label
    Friend WithEvents nu_rua_inicio As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cb_area As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
