<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCaminhoArquivoExcel = New System.Windows.Forms.TextBox()
        Me.btnImportar = New System.Windows.Forms.Button()
        Me.ofd1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lbl_status = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_codigo_oferta = New System.Windows.Forms.TextBox()
        Me.btn_pesquisa = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_externa = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txt_interna = New System.Windows.Forms.TextBox()
        Me.txt_descricao_oferta = New System.Windows.Forms.TextBox()
        Me.dt_fim = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dt_inicio = New System.Windows.Forms.DateTimePicker()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dg_gravar_bahia = New System.Windows.Forms.DataGridView()
        Me.CodigoofertaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoprodutoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoregiaoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecoofertaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreoanteriorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatuslinhaprodutoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComissaoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComissaoateriorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComissaointDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ComissaointeanteriorDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IncidefreteregiaoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tabela = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Regiao1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Regiao2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Regiao3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Regiao4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Regiao5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ds_gravar_bahia = New System.Data.DataSet()
        Me.DataTable4 = New System.Data.DataTable()
        Me.DataColumn10 = New System.Data.DataColumn()
        Me.DataColumn11 = New System.Data.DataColumn()
        Me.DataColumn12 = New System.Data.DataColumn()
        Me.DataColumn13 = New System.Data.DataColumn()
        Me.DataColumn14 = New System.Data.DataColumn()
        Me.DataColumn15 = New System.Data.DataColumn()
        Me.DataColumn16 = New System.Data.DataColumn()
        Me.DataColumn17 = New System.Data.DataColumn()
        Me.DataColumn18 = New System.Data.DataColumn()
        Me.DataColumn19 = New System.Data.DataColumn()
        Me.DataColumn20 = New System.Data.DataColumn()
        Me.DataColumn21 = New System.Data.DataColumn()
        Me.DataColumn22 = New System.Data.DataColumn()
        Me.DataColumn23 = New System.Data.DataColumn()
        Me.DataColumn24 = New System.Data.DataColumn()
        Me.DataColumn25 = New System.Data.DataColumn()
        Me.DataColumn26 = New System.Data.DataColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.dg_regiao_minas = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ds_regiao_mg = New System.Data.DataSet()
        Me.DataTable2 = New System.Data.DataTable()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.DataColumn6 = New System.Data.DataColumn()
        Me.dgvDados = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNomePlanilhaExcel = New System.Windows.Forms.TextBox()
        Me.ds_regiao_es = New System.Data.DataSet()
        Me.DataTable3 = New System.Data.DataTable()
        Me.DataColumn7 = New System.Data.DataColumn()
        Me.DataColumn8 = New System.Data.DataColumn()
        Me.DataColumn9 = New System.Data.DataColumn()
        Me.dataset_regiao_bahia2 = New System.Data.DataSet()
        Me.DataTable1 = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_cancelar = New System.Windows.Forms.Button()
        Me.btn_novo = New System.Windows.Forms.Button()
        Me.btn_gravar = New System.Windows.Forms.Button()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.dg_gravar_bahia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds_gravar_bahia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.dg_regiao_minas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds_regiao_mg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds_regiao_es, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataset_regiao_bahia2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(92, 34)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 90
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lbl_versao
        '
        Me.lbl_versao.AutoSize = True
        Me.lbl_versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_versao.Location = New System.Drawing.Point(13, 34)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(39, 13)
        Me.lbl_versao.TabIndex = 89
        Me.lbl_versao.Text = "versao"
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lbl_titulo.Location = New System.Drawing.Point(12, 9)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(62, 24)
        Me.lbl_titulo.TabIndex = 88
        Me.lbl_titulo.Text = "Titulo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label1.Location = New System.Drawing.Point(17, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Caminho Arquivo:"
        '
        'txtCaminhoArquivoExcel
        '
        Me.txtCaminhoArquivoExcel.Location = New System.Drawing.Point(19, 158)
        Me.txtCaminhoArquivoExcel.Name = "txtCaminhoArquivoExcel"
        Me.txtCaminhoArquivoExcel.Size = New System.Drawing.Size(557, 20)
        Me.txtCaminhoArquivoExcel.TabIndex = 94
        '
        'btnImportar
        '
        Me.btnImportar.Location = New System.Drawing.Point(617, 153)
        Me.btnImportar.Name = "btnImportar"
        Me.btnImportar.Size = New System.Drawing.Size(75, 26)
        Me.btnImportar.TabIndex = 96
        Me.btnImportar.Text = "Carregar Planilha"
        Me.btnImportar.UseVisualStyleBackColor = True
        '
        'ofd1
        '
        Me.ofd1.FileName = "JornalSemana.xls"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 106)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(760, 443)
        Me.TabControl1.TabIndex = 98
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lbl_status)
        Me.TabPage5.Controls.Add(Me.ProgressBar1)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.btnImportar)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.txt_codigo_oferta)
        Me.TabPage5.Controls.Add(Me.btn_pesquisa)
        Me.TabPage5.Controls.Add(Me.Label5)
        Me.TabPage5.Controls.Add(Me.txtCaminhoArquivoExcel)
        Me.TabPage5.Controls.Add(Me.txt_externa)
        Me.TabPage5.Controls.Add(Me.Label1)
        Me.TabPage5.Controls.Add(Me.Label56)
        Me.TabPage5.Controls.Add(Me.txt_interna)
        Me.TabPage5.Controls.Add(Me.txt_descricao_oferta)
        Me.TabPage5.Controls.Add(Me.dt_fim)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.dt_inicio)
        Me.TabPage5.Controls.Add(Me.Label57)
        Me.TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(752, 417)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Dados Oferta"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lbl_status
        '
        Me.lbl_status.AutoSize = True
        Me.lbl_status.Location = New System.Drawing.Point(3, 387)
        Me.lbl_status.Name = "lbl_status"
        Me.lbl_status.Size = New System.Drawing.Size(43, 13)
        Me.lbl_status.TabIndex = 104
        Me.lbl_status.Text = "Status"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 403)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(746, 11)
        Me.ProgressBar1.TabIndex = 103
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label8.Location = New System.Drawing.Point(17, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(85, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Código Oferta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(579, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 102
        Me.Label6.Text = "Externa"
        '
        'txt_codigo_oferta
        '
        Me.txt_codigo_oferta.Location = New System.Drawing.Point(20, 29)
        Me.txt_codigo_oferta.Name = "txt_codigo_oferta"
        Me.txt_codigo_oferta.Size = New System.Drawing.Size(110, 20)
        Me.txt_codigo_oferta.TabIndex = 9
        Me.txt_codigo_oferta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btn_pesquisa
        '
        Me.btn_pesquisa.Location = New System.Drawing.Point(501, 129)
        Me.btn_pesquisa.Name = "btn_pesquisa"
        Me.btn_pesquisa.Size = New System.Drawing.Size(75, 23)
        Me.btn_pesquisa.TabIndex = 105
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(579, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 101
        Me.Label5.Text = "Interna"
        '
        'txt_externa
        '
        Me.txt_externa.Location = New System.Drawing.Point(634, 39)
        Me.txt_externa.Name = "txt_externa"
        Me.txt_externa.Size = New System.Drawing.Size(100, 20)
        Me.txt_externa.TabIndex = 100
        Me.txt_externa.Text = "4,00"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label56.Location = New System.Drawing.Point(17, 52)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(106, 13)
        Me.Label56.TabIndex = 8
        Me.Label56.Text = "Descrição Jornal:"
        '
        'txt_interna
        '
        Me.txt_interna.Location = New System.Drawing.Point(634, 13)
        Me.txt_interna.Name = "txt_interna"
        Me.txt_interna.Size = New System.Drawing.Size(100, 20)
        Me.txt_interna.TabIndex = 99
        Me.txt_interna.Text = "0,80"
        '
        'txt_descricao_oferta
        '
        Me.txt_descricao_oferta.Location = New System.Drawing.Point(20, 68)
        Me.txt_descricao_oferta.Name = "txt_descricao_oferta"
        Me.txt_descricao_oferta.Size = New System.Drawing.Size(250, 20)
        Me.txt_descricao_oferta.TabIndex = 7
        '
        'dt_fim
        '
        Me.dt_fim.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_fim.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dt_fim.Location = New System.Drawing.Point(156, 109)
        Me.dt_fim.Name = "dt_fim"
        Me.dt_fim.Size = New System.Drawing.Size(113, 20)
        Me.dt_fim.TabIndex = 6
        Me.dt_fim.Value = New Date(2016, 11, 29, 0, 0, 0, 0)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label7.Location = New System.Drawing.Point(153, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Data fim:"
        '
        'dt_inicio
        '
        Me.dt_inicio.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_inicio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dt_inicio.Location = New System.Drawing.Point(19, 109)
        Me.dt_inicio.Name = "dt_inicio"
        Me.dt_inicio.Size = New System.Drawing.Size(113, 20)
        Me.dt_inicio.TabIndex = 4
        Me.dt_inicio.Value = New Date(2016, 11, 29, 0, 0, 0, 0)
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label57.Location = New System.Drawing.Point(16, 91)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(73, 13)
        Me.Label57.TabIndex = 3
        Me.Label57.Text = "Data Inicio:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dg_gravar_bahia)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(752, 417)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Itens Oferta"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dg_gravar_bahia
        '
        Me.dg_gravar_bahia.AllowUserToAddRows = False
        Me.dg_gravar_bahia.AllowUserToDeleteRows = False
        Me.dg_gravar_bahia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dg_gravar_bahia.AutoGenerateColumns = False
        Me.dg_gravar_bahia.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_gravar_bahia.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CodigoofertaDataGridViewTextBoxColumn, Me.CodigoprodutoDataGridViewTextBoxColumn, Me.CodigoregiaoDataGridViewTextBoxColumn, Me.PrecoofertaDataGridViewTextBoxColumn, Me.PreoanteriorDataGridViewTextBoxColumn, Me.StatuslinhaprodutoDataGridViewTextBoxColumn, Me.ComissaoDataGridViewTextBoxColumn, Me.ComissaoateriorDataGridViewTextBoxColumn, Me.ComissaointDataGridViewTextBoxColumn, Me.ComissaointeanteriorDataGridViewTextBoxColumn, Me.IncidefreteregiaoDataGridViewTextBoxColumn, Me.Tabela, Me.Regiao1, Me.Regiao2, Me.Regiao3, Me.Regiao4, Me.Regiao5})
        Me.dg_gravar_bahia.DataMember = "Table1"
        Me.dg_gravar_bahia.DataSource = Me.ds_gravar_bahia
        Me.dg_gravar_bahia.Location = New System.Drawing.Point(6, 6)
        Me.dg_gravar_bahia.Name = "dg_gravar_bahia"
        Me.dg_gravar_bahia.ReadOnly = True
        Me.dg_gravar_bahia.Size = New System.Drawing.Size(740, 405)
        Me.dg_gravar_bahia.TabIndex = 105
        '
        'CodigoofertaDataGridViewTextBoxColumn
        '
        Me.CodigoofertaDataGridViewTextBoxColumn.DataPropertyName = "codigo_oferta"
        Me.CodigoofertaDataGridViewTextBoxColumn.HeaderText = "codigo_oferta"
        Me.CodigoofertaDataGridViewTextBoxColumn.Name = "CodigoofertaDataGridViewTextBoxColumn"
        Me.CodigoofertaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CodigoprodutoDataGridViewTextBoxColumn
        '
        Me.CodigoprodutoDataGridViewTextBoxColumn.DataPropertyName = "codigo_produto"
        Me.CodigoprodutoDataGridViewTextBoxColumn.HeaderText = "codigo_produto"
        Me.CodigoprodutoDataGridViewTextBoxColumn.Name = "CodigoprodutoDataGridViewTextBoxColumn"
        Me.CodigoprodutoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CodigoregiaoDataGridViewTextBoxColumn
        '
        Me.CodigoregiaoDataGridViewTextBoxColumn.DataPropertyName = "codigo_regiao"
        Me.CodigoregiaoDataGridViewTextBoxColumn.HeaderText = "codigo_regiao"
        Me.CodigoregiaoDataGridViewTextBoxColumn.Name = "CodigoregiaoDataGridViewTextBoxColumn"
        Me.CodigoregiaoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PrecoofertaDataGridViewTextBoxColumn
        '
        Me.PrecoofertaDataGridViewTextBoxColumn.DataPropertyName = "preco_oferta"
        Me.PrecoofertaDataGridViewTextBoxColumn.HeaderText = "preco_oferta"
        Me.PrecoofertaDataGridViewTextBoxColumn.Name = "PrecoofertaDataGridViewTextBoxColumn"
        Me.PrecoofertaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'PreoanteriorDataGridViewTextBoxColumn
        '
        Me.PreoanteriorDataGridViewTextBoxColumn.DataPropertyName = "preo_anterior"
        Me.PreoanteriorDataGridViewTextBoxColumn.HeaderText = "preo_anterior"
        Me.PreoanteriorDataGridViewTextBoxColumn.Name = "PreoanteriorDataGridViewTextBoxColumn"
        Me.PreoanteriorDataGridViewTextBoxColumn.ReadOnly = True
        '
        'StatuslinhaprodutoDataGridViewTextBoxColumn
        '
        Me.StatuslinhaprodutoDataGridViewTextBoxColumn.DataPropertyName = "status_linha_produto"
        Me.StatuslinhaprodutoDataGridViewTextBoxColumn.HeaderText = "status_linha_produto"
        Me.StatuslinhaprodutoDataGridViewTextBoxColumn.Name = "StatuslinhaprodutoDataGridViewTextBoxColumn"
        Me.StatuslinhaprodutoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ComissaoDataGridViewTextBoxColumn
        '
        Me.ComissaoDataGridViewTextBoxColumn.DataPropertyName = "comissao"
        Me.ComissaoDataGridViewTextBoxColumn.HeaderText = "comissao"
        Me.ComissaoDataGridViewTextBoxColumn.Name = "ComissaoDataGridViewTextBoxColumn"
        Me.ComissaoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ComissaoateriorDataGridViewTextBoxColumn
        '
        Me.ComissaoateriorDataGridViewTextBoxColumn.DataPropertyName = "comissao_aterior"
        Me.ComissaoateriorDataGridViewTextBoxColumn.HeaderText = "comissao_aterior"
        Me.ComissaoateriorDataGridViewTextBoxColumn.Name = "ComissaoateriorDataGridViewTextBoxColumn"
        Me.ComissaoateriorDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ComissaointDataGridViewTextBoxColumn
        '
        Me.ComissaointDataGridViewTextBoxColumn.DataPropertyName = "comissao_int"
        Me.ComissaointDataGridViewTextBoxColumn.HeaderText = "comissao_int"
        Me.ComissaointDataGridViewTextBoxColumn.Name = "ComissaointDataGridViewTextBoxColumn"
        Me.ComissaointDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ComissaointeanteriorDataGridViewTextBoxColumn
        '
        Me.ComissaointeanteriorDataGridViewTextBoxColumn.DataPropertyName = "comissao_inte_anterior"
        Me.ComissaointeanteriorDataGridViewTextBoxColumn.HeaderText = "comissao_inte_anterior"
        Me.ComissaointeanteriorDataGridViewTextBoxColumn.Name = "ComissaointeanteriorDataGridViewTextBoxColumn"
        Me.ComissaointeanteriorDataGridViewTextBoxColumn.ReadOnly = True
        '
        'IncidefreteregiaoDataGridViewTextBoxColumn
        '
        Me.IncidefreteregiaoDataGridViewTextBoxColumn.DataPropertyName = "incide_frete_regiao"
        Me.IncidefreteregiaoDataGridViewTextBoxColumn.HeaderText = "incide_frete_regiao"
        Me.IncidefreteregiaoDataGridViewTextBoxColumn.Name = "IncidefreteregiaoDataGridViewTextBoxColumn"
        Me.IncidefreteregiaoDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Tabela
        '
        Me.Tabela.DataPropertyName = "Tabela"
        Me.Tabela.HeaderText = "Tabela"
        Me.Tabela.Name = "Tabela"
        Me.Tabela.ReadOnly = True
        '
        'Regiao1
        '
        Me.Regiao1.DataPropertyName = "Regiao1"
        Me.Regiao1.HeaderText = "Regiao1"
        Me.Regiao1.Name = "Regiao1"
        Me.Regiao1.ReadOnly = True
        '
        'Regiao2
        '
        Me.Regiao2.DataPropertyName = "Regiao2"
        Me.Regiao2.HeaderText = "Regiao2"
        Me.Regiao2.Name = "Regiao2"
        Me.Regiao2.ReadOnly = True
        '
        'Regiao3
        '
        Me.Regiao3.DataPropertyName = "Regiao3"
        Me.Regiao3.HeaderText = "Regiao3"
        Me.Regiao3.Name = "Regiao3"
        Me.Regiao3.ReadOnly = True
        '
        'Regiao4
        '
        Me.Regiao4.DataPropertyName = "Regiao4"
        Me.Regiao4.HeaderText = "Regiao4"
        Me.Regiao4.Name = "Regiao4"
        Me.Regiao4.ReadOnly = True
        '
        'Regiao5
        '
        Me.Regiao5.DataPropertyName = "Regiao5"
        Me.Regiao5.HeaderText = "Regiao5"
        Me.Regiao5.Name = "Regiao5"
        Me.Regiao5.ReadOnly = True
        '
        'ds_gravar_bahia
        '
        Me.ds_gravar_bahia.DataSetName = "NewDataSet"
        Me.ds_gravar_bahia.Tables.AddRange(New System.Data.DataTable() {Me.DataTable4})
        '
        'DataTable4
        '
        Me.DataTable4.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn10, Me.DataColumn11, Me.DataColumn12, Me.DataColumn13, Me.DataColumn14, Me.DataColumn15, Me.DataColumn16, Me.DataColumn17, Me.DataColumn18, Me.DataColumn19, Me.DataColumn20, Me.DataColumn21, Me.DataColumn22, Me.DataColumn23, Me.DataColumn24, Me.DataColumn25, Me.DataColumn26})
        Me.DataTable4.TableName = "Table1"
        '
        'DataColumn10
        '
        Me.DataColumn10.ColumnName = "codigo_oferta"
        '
        'DataColumn11
        '
        Me.DataColumn11.ColumnName = "codigo_produto"
        '
        'DataColumn12
        '
        Me.DataColumn12.ColumnName = "codigo_regiao"
        '
        'DataColumn13
        '
        Me.DataColumn13.ColumnName = "preco_oferta"
        '
        'DataColumn14
        '
        Me.DataColumn14.ColumnName = "preo_anterior"
        '
        'DataColumn15
        '
        Me.DataColumn15.ColumnName = "status_linha_produto"
        '
        'DataColumn16
        '
        Me.DataColumn16.ColumnName = "comissao"
        '
        'DataColumn17
        '
        Me.DataColumn17.ColumnName = "comissao_aterior"
        '
        'DataColumn18
        '
        Me.DataColumn18.ColumnName = "comissao_int"
        '
        'DataColumn19
        '
        Me.DataColumn19.ColumnName = "comissao_inte_anterior"
        '
        'DataColumn20
        '
        Me.DataColumn20.ColumnName = "incide_frete_regiao"
        '
        'DataColumn21
        '
        Me.DataColumn21.ColumnName = "Tabela"
        '
        'DataColumn22
        '
        Me.DataColumn22.ColumnName = "Regiao1"
        '
        'DataColumn23
        '
        Me.DataColumn23.ColumnName = "Regiao2"
        '
        'DataColumn24
        '
        Me.DataColumn24.ColumnName = "Regiao3"
        '
        'DataColumn25
        '
        Me.DataColumn25.ColumnName = "Regiao4"
        '
        'DataColumn26
        '
        Me.DataColumn26.ColumnName = "Regiao5"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.ProgressBar2)
        Me.TabPage1.Controls.Add(Me.Button2)
        Me.TabPage1.Controls.Add(Me.dg_regiao_minas)
        Me.TabPage1.Controls.Add(Me.dgvDados)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtNomePlanilhaExcel)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(752, 417)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Minas Gerais"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBar2.Location = New System.Drawing.Point(3, 403)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(746, 11)
        Me.ProgressBar2.TabIndex = 105
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(397, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 23)
        Me.Button2.TabIndex = 104
        Me.Button2.Text = "Verificar Area"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'dg_regiao_minas
        '
        Me.dg_regiao_minas.AllowUserToAddRows = False
        Me.dg_regiao_minas.AllowUserToDeleteRows = False
        Me.dg_regiao_minas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dg_regiao_minas.AutoGenerateColumns = False
        Me.dg_regiao_minas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg_regiao_minas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.dg_regiao_minas.DataMember = "Table1"
        Me.dg_regiao_minas.DataSource = Me.ds_regiao_mg
        Me.dg_regiao_minas.Location = New System.Drawing.Point(16, 292)
        Me.dg_regiao_minas.Name = "dg_regiao_minas"
        Me.dg_regiao_minas.Size = New System.Drawing.Size(720, 105)
        Me.dg_regiao_minas.TabIndex = 103
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Regiao"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Regiao"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "UF"
        Me.DataGridViewTextBoxColumn6.HeaderText = "UF"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'ds_regiao_mg
        '
        Me.ds_regiao_mg.DataSetName = "NewDataSet"
        Me.ds_regiao_mg.Tables.AddRange(New System.Data.DataTable() {Me.DataTable2})
        '
        'DataTable2
        '
        Me.DataTable2.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn4, Me.DataColumn5, Me.DataColumn6})
        Me.DataTable2.TableName = "Table1"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "Regiao"
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "Descricao"
        '
        'DataColumn6
        '
        Me.DataColumn6.ColumnName = "UF"
        '
        'dgvDados
        '
        Me.dgvDados.AllowUserToAddRows = False
        Me.dgvDados.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvDados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDados.Location = New System.Drawing.Point(16, 34)
        Me.dgvDados.Name = "dgvDados"
        Me.dgvDados.ReadOnly = True
        Me.dgvDados.Size = New System.Drawing.Size(720, 252)
        Me.dgvDados.TabIndex = 96
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 97
        Me.Label2.Text = "Nome Aba:"
        '
        'txtNomePlanilhaExcel
        '
        Me.txtNomePlanilhaExcel.Location = New System.Drawing.Point(85, 8)
        Me.txtNomePlanilhaExcel.Name = "txtNomePlanilhaExcel"
        Me.txtNomePlanilhaExcel.Size = New System.Drawing.Size(306, 20)
        Me.txtNomePlanilhaExcel.TabIndex = 98
        Me.txtNomePlanilhaExcel.Text = "enderecos"
        '
        'ds_regiao_es
        '
        Me.ds_regiao_es.DataSetName = "NewDataSet"
        Me.ds_regiao_es.Tables.AddRange(New System.Data.DataTable() {Me.DataTable3})
        '
        'DataTable3
        '
        Me.DataTable3.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn7, Me.DataColumn8, Me.DataColumn9})
        Me.DataTable3.TableName = "Table1"
        '
        'DataColumn7
        '
        Me.DataColumn7.ColumnName = "Regiao"
        '
        'DataColumn8
        '
        Me.DataColumn8.ColumnName = "Descricao"
        '
        'DataColumn9
        '
        Me.DataColumn9.ColumnName = "UF"
        '
        'dataset_regiao_bahia2
        '
        Me.dataset_regiao_bahia2.DataSetName = "NewDataSet"
        Me.dataset_regiao_bahia2.Tables.AddRange(New System.Data.DataTable() {Me.DataTable1})
        '
        'DataTable1
        '
        Me.DataTable1.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.DataTable1.TableName = "Table1"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "Regiao"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "Descricao"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "UF"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(280, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(82, 34)
        Me.Button1.TabIndex = 105
        Me.Button1.Text = "Consulta"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_cancelar
        '
        Me.btn_cancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancelar.Location = New System.Drawing.Point(192, 66)
        Me.btn_cancelar.Name = "btn_cancelar"
        Me.btn_cancelar.Size = New System.Drawing.Size(82, 34)
        Me.btn_cancelar.TabIndex = 104
        Me.btn_cancelar.Text = "Cancelar"
        Me.btn_cancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_cancelar.UseVisualStyleBackColor = True
        '
        'btn_novo
        '
        Me.btn_novo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_novo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_novo.Location = New System.Drawing.Point(16, 66)
        Me.btn_novo.Name = "btn_novo"
        Me.btn_novo.Size = New System.Drawing.Size(82, 34)
        Me.btn_novo.TabIndex = 103
        Me.btn_novo.Text = "       Novo"
        Me.btn_novo.UseVisualStyleBackColor = True
        '
        'btn_gravar
        '
        Me.btn_gravar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_gravar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_gravar.Location = New System.Drawing.Point(104, 66)
        Me.btn_gravar.Name = "btn_gravar"
        Me.btn_gravar.Size = New System.Drawing.Size(82, 34)
        Me.btn_gravar.TabIndex = 103
        Me.btn_gravar.Text = "Gravar"
        Me.btn_gravar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_gravar.UseVisualStyleBackColor = True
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
        Me.PBCabecalho.TabIndex = 87
        Me.PBCabecalho.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(567, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 106
        Me.Label3.Text = "Label3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(612, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 106
        Me.Label4.Text = "Label3"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_cancelar)
        Me.Controls.Add(Me.btn_novo)
        Me.Controls.Add(Me.btn_gravar)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SIC"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dg_gravar_bahia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds_gravar_bahia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.dg_regiao_minas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds_regiao_mg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds_regiao_es, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataset_regiao_bahia2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_usuario_logado As Label
    Friend WithEvents lbl_versao As Label
    Friend WithEvents lbl_titulo As Label
    Friend WithEvents PBCabecalho As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtCaminhoArquivoExcel As TextBox
    Friend WithEvents btnImportar As Button
    Friend WithEvents ofd1 As OpenFileDialog
    Friend WithEvents btn_pesquisa As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents dgvDados As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents txtNomePlanilhaExcel As TextBox
    Friend WithEvents txt_interna As TextBox
    Friend WithEvents txt_externa As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents dataset_regiao_bahia2 As DataSet
    Friend WithEvents DataTable1 As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents dg_regiao_minas As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents ds_regiao_mg As DataSet
    Friend WithEvents DataTable2 As DataTable
    Friend WithEvents DataColumn4 As DataColumn
    Friend WithEvents DataColumn5 As DataColumn
    Friend WithEvents DataColumn6 As DataColumn
    Friend WithEvents ds_regiao_es As DataSet
    Friend WithEvents DataTable3 As DataTable
    Friend WithEvents DataColumn7 As DataColumn
    Friend WithEvents DataColumn8 As DataColumn
    Friend WithEvents DataColumn9 As DataColumn
    Friend WithEvents dg_gravar_bahia As DataGridView
    Friend WithEvents ds_gravar_bahia As DataSet
    Friend WithEvents btn_gravar As Button
    Friend WithEvents DataTable4 As DataTable
    Friend WithEvents DataColumn10 As DataColumn
    Friend WithEvents DataColumn11 As DataColumn
    Friend WithEvents DataColumn12 As DataColumn
    Friend WithEvents DataColumn13 As DataColumn
    Friend WithEvents DataColumn14 As DataColumn
    Friend WithEvents DataColumn15 As DataColumn
    Friend WithEvents DataColumn16 As DataColumn
    Friend WithEvents DataColumn17 As DataColumn
    Friend WithEvents DataColumn18 As DataColumn
    Friend WithEvents DataColumn19 As DataColumn
    Friend WithEvents DataColumn20 As DataColumn
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents Label8 As Label
    Friend WithEvents txt_codigo_oferta As TextBox
    Friend WithEvents Label56 As Label
    Friend WithEvents txt_descricao_oferta As TextBox
    Friend WithEvents dt_fim As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents dt_inicio As DateTimePicker
    Friend WithEvents Label57 As Label
    Friend WithEvents btn_novo As Button
    Friend WithEvents btn_cancelar As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents CodigoofertaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CodigoprodutoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CodigoregiaoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PrecoofertaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PreoanteriorDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents StatuslinhaprodutoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ComissaoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ComissaoateriorDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ComissaointDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ComissaointeanteriorDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IncidefreteregiaoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Tabela As DataGridViewTextBoxColumn
    Friend WithEvents Regiao1 As DataGridViewTextBoxColumn
    Friend WithEvents Regiao2 As DataGridViewTextBoxColumn
    Friend WithEvents Regiao3 As DataGridViewTextBoxColumn
    Friend WithEvents Regiao4 As DataGridViewTextBoxColumn
    Friend WithEvents Regiao5 As DataGridViewTextBoxColumn
    Friend WithEvents DataColumn21 As DataColumn
    Friend WithEvents DataColumn22 As DataColumn
    Friend WithEvents DataColumn23 As DataColumn
    Friend WithEvents DataColumn24 As DataColumn
    Friend WithEvents DataColumn25 As DataColumn
    Friend WithEvents DataColumn26 As DataColumn
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents lbl_status As Label
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents Button2 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
End Class
