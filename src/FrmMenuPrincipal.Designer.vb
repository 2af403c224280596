<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMenuPrincipal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMenuPrincipal))
        Me.lbl_usuario_logado = New System.Windows.Forms.Label()
        Me.lbl_versao = New System.Windows.Forms.Label()
        Me.lbl_titulo = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.AdminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcessoUsuárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsuárioMobileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DashboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PainelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WMSToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndereçoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AberturaDeEndereçoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManutençãoEndereçoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndereçamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DadosProdutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpressãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiquetaPickingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiquetaPulmãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConsultasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProdutosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimentaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaidaProcessadosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InventárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeralToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AberturaContagemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DigitarInventarioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SituaçãoInventárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FecharInventárioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbastecerPickingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParâmetrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProdutoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SairToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_area_virtual = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.icone = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.descricao = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OrdemServiçoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparaçãoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AtualizarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PBCabecalho = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_usuario_logado
        '
        Me.lbl_usuario_logado.AutoSize = True
        Me.lbl_usuario_logado.BackColor = System.Drawing.Color.Transparent
        Me.lbl_usuario_logado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_usuario_logado.Location = New System.Drawing.Point(89, 35)
        Me.lbl_usuario_logado.Name = "lbl_usuario_logado"
        Me.lbl_usuario_logado.Size = New System.Drawing.Size(39, 13)
        Me.lbl_usuario_logado.TabIndex = 88
        Me.lbl_usuario_logado.Text = "versao"
        '
        'lbl_versao
        '
        Me.lbl_versao.AutoSize = True
        Me.lbl_versao.BackColor = System.Drawing.Color.Transparent
        Me.lbl_versao.Location = New System.Drawing.Point(10, 35)
        Me.lbl_versao.Name = "lbl_versao"
        Me.lbl_versao.Size = New System.Drawing.Size(39, 13)
        Me.lbl_versao.TabIndex = 87
        Me.lbl_versao.Text = "versao"
        '
        'lbl_titulo
        '
        Me.lbl_titulo.AutoSize = True
        Me.lbl_titulo.BackColor = System.Drawing.Color.Transparent
        Me.lbl_titulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_titulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_titulo.Location = New System.Drawing.Point(9, 10)
        Me.lbl_titulo.Name = "lbl_titulo"
        Me.lbl_titulo.Size = New System.Drawing.Size(62, 24)
        Me.lbl_titulo.TabIndex = 86
        Me.lbl_titulo.Text = "Titulo"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdminToolStripMenuItem, Me.DashboardToolStripMenuItem, Me.WMSToolStripMenuItem1, Me.SairToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 60)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 89
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AdminToolStripMenuItem
        '
        Me.AdminToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcessoUsuárioToolStripMenuItem, Me.UsuárioMobileToolStripMenuItem})
        Me.AdminToolStripMenuItem.Name = "AdminToolStripMenuItem"
        Me.AdminToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.AdminToolStripMenuItem.Text = "Admin"
        '
        'AcessoUsuárioToolStripMenuItem
        '
        Me.AcessoUsuárioToolStripMenuItem.Name = "AcessoUsuárioToolStripMenuItem"
        Me.AcessoUsuárioToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AcessoUsuárioToolStripMenuItem.Text = "Acesso Usuário"
        '
        'UsuárioMobileToolStripMenuItem
        '
        Me.UsuárioMobileToolStripMenuItem.Name = "UsuárioMobileToolStripMenuItem"
        Me.UsuárioMobileToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.UsuárioMobileToolStripMenuItem.Text = "Usuário Mobile"
        '
        'DashboardToolStripMenuItem
        '
        Me.DashboardToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PainelToolStripMenuItem})
        Me.DashboardToolStripMenuItem.Name = "DashboardToolStripMenuItem"
        Me.DashboardToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.DashboardToolStripMenuItem.Text = "Dashboard"
        '
        'PainelToolStripMenuItem
        '
        Me.PainelToolStripMenuItem.Enabled = False
        Me.PainelToolStripMenuItem.Name = "PainelToolStripMenuItem"
        Me.PainelToolStripMenuItem.Size = New System.Drawing.Size(106, 22)
        Me.PainelToolStripMenuItem.Text = "Painel"
        '
        'WMSToolStripMenuItem1
        '
        Me.WMSToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndereçoToolStripMenuItem, Me.ImpressãoToolStripMenuItem, Me.ConsultasToolStripMenuItem, Me.SaidaProcessadosToolStripMenuItem, Me.InventárioToolStripMenuItem, Me.AbastecerPickingToolStripMenuItem, Me.ParâmetrosToolStripMenuItem, Me.OrdemServiçoToolStripMenuItem})
        Me.WMSToolStripMenuItem1.Name = "WMSToolStripMenuItem1"
        Me.WMSToolStripMenuItem1.Size = New System.Drawing.Size(56, 20)
        Me.WMSToolStripMenuItem1.Text = "W.M.S."
        '
        'EndereçoToolStripMenuItem
        '
        Me.EndereçoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AberturaDeEndereçoToolStripMenuItem, Me.ManutençãoEndereçoToolStripMenuItem, Me.EndereçamentoToolStripMenuItem, Me.DadosProdutoToolStripMenuItem})
        Me.EndereçoToolStripMenuItem.Name = "EndereçoToolStripMenuItem"
        Me.EndereçoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EndereçoToolStripMenuItem.Text = "Endereço"
        '
        'AberturaDeEndereçoToolStripMenuItem
        '
        Me.AberturaDeEndereçoToolStripMenuItem.Name = "AberturaDeEndereçoToolStripMenuItem"
        Me.AberturaDeEndereçoToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AberturaDeEndereçoToolStripMenuItem.Text = "Abertura de Endereço"
        '
        'ManutençãoEndereçoToolStripMenuItem
        '
        Me.ManutençãoEndereçoToolStripMenuItem.Name = "ManutençãoEndereçoToolStripMenuItem"
        Me.ManutençãoEndereçoToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ManutençãoEndereçoToolStripMenuItem.Text = "Manutenção Endereço"
        '
        'EndereçamentoToolStripMenuItem
        '
        Me.EndereçamentoToolStripMenuItem.Name = "EndereçamentoToolStripMenuItem"
        Me.EndereçamentoToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.EndereçamentoToolStripMenuItem.Text = "Endereçamento"
        '
        'DadosProdutoToolStripMenuItem
        '
        Me.DadosProdutoToolStripMenuItem.Name = "DadosProdutoToolStripMenuItem"
        Me.DadosProdutoToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.DadosProdutoToolStripMenuItem.Text = "Dados Produto"
        '
        'ImpressãoToolStripMenuItem
        '
        Me.ImpressãoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EtiquetaPickingToolStripMenuItem, Me.EtiquetaPulmãoToolStripMenuItem})
        Me.ImpressãoToolStripMenuItem.Name = "ImpressãoToolStripMenuItem"
        Me.ImpressãoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ImpressãoToolStripMenuItem.Text = "Impressão"
        '
        'EtiquetaPickingToolStripMenuItem
        '
        Me.EtiquetaPickingToolStripMenuItem.Name = "EtiquetaPickingToolStripMenuItem"
        Me.EtiquetaPickingToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EtiquetaPickingToolStripMenuItem.Text = "Etiqueta Picking/Pulmão"
        '
        'EtiquetaPulmãoToolStripMenuItem
        '
        Me.EtiquetaPulmãoToolStripMenuItem.Name = "EtiquetaPulmãoToolStripMenuItem"
        Me.EtiquetaPulmãoToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.EtiquetaPulmãoToolStripMenuItem.Text = "Etiqueta Pulmão"
        '
        'ConsultasToolStripMenuItem
        '
        Me.ConsultasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdutosToolStripMenuItem, Me.MovimentaçãoToolStripMenuItem})
        Me.ConsultasToolStripMenuItem.Name = "ConsultasToolStripMenuItem"
        Me.ConsultasToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ConsultasToolStripMenuItem.Text = "Consultas"
        '
        'ProdutosToolStripMenuItem
        '
        Me.ProdutosToolStripMenuItem.Name = "ProdutosToolStripMenuItem"
        Me.ProdutosToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.ProdutosToolStripMenuItem.Text = "Produtos"
        '
        'MovimentaçãoToolStripMenuItem
        '
        Me.MovimentaçãoToolStripMenuItem.Name = "MovimentaçãoToolStripMenuItem"
        Me.MovimentaçãoToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.MovimentaçãoToolStripMenuItem.Text = "Movimentação"
        '
        'SaidaProcessadosToolStripMenuItem
        '
        Me.SaidaProcessadosToolStripMenuItem.Name = "SaidaProcessadosToolStripMenuItem"
        Me.SaidaProcessadosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SaidaProcessadosToolStripMenuItem.Text = "Saida Passação"
        '
        'InventárioToolStripMenuItem
        '
        Me.InventárioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GeralToolStripMenuItem, Me.RotativoToolStripMenuItem})
        Me.InventárioToolStripMenuItem.Name = "InventárioToolStripMenuItem"
        Me.InventárioToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.InventárioToolStripMenuItem.Text = "Inventário"
        '
        'GeralToolStripMenuItem
        '
        Me.GeralToolStripMenuItem.Name = "GeralToolStripMenuItem"
        Me.GeralToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.GeralToolStripMenuItem.Text = "Geral"
        '
        'RotativoToolStripMenuItem
        '
        Me.RotativoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AberturaContagemToolStripMenuItem, Me.ImprimirToolStripMenuItem, Me.DigitarInventarioToolStripMenuItem, Me.SituaçãoInventárioToolStripMenuItem, Me.FecharInventárioToolStripMenuItem})
        Me.RotativoToolStripMenuItem.Name = "RotativoToolStripMenuItem"
        Me.RotativoToolStripMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.RotativoToolStripMenuItem.Text = "Rotativo"
        '
        'AberturaContagemToolStripMenuItem
        '
        Me.AberturaContagemToolStripMenuItem.Enabled = False
        Me.AberturaContagemToolStripMenuItem.Name = "AberturaContagemToolStripMenuItem"
        Me.AberturaContagemToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.AberturaContagemToolStripMenuItem.Text = "Abertura Contagem"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Enabled = False
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'DigitarInventarioToolStripMenuItem
        '
        Me.DigitarInventarioToolStripMenuItem.Enabled = False
        Me.DigitarInventarioToolStripMenuItem.Name = "DigitarInventarioToolStripMenuItem"
        Me.DigitarInventarioToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DigitarInventarioToolStripMenuItem.Text = "Digitar Inventario"
        Me.DigitarInventarioToolStripMenuItem.Visible = False
        '
        'SituaçãoInventárioToolStripMenuItem
        '
        Me.SituaçãoInventárioToolStripMenuItem.Enabled = False
        Me.SituaçãoInventárioToolStripMenuItem.Name = "SituaçãoInventárioToolStripMenuItem"
        Me.SituaçãoInventárioToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.SituaçãoInventárioToolStripMenuItem.Text = "Situação Inventário"
        '
        'FecharInventárioToolStripMenuItem
        '
        Me.FecharInventárioToolStripMenuItem.Enabled = False
        Me.FecharInventárioToolStripMenuItem.Name = "FecharInventárioToolStripMenuItem"
        Me.FecharInventárioToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.FecharInventárioToolStripMenuItem.Text = "Fechar Inventário"
        '
        'AbastecerPickingToolStripMenuItem
        '
        Me.AbastecerPickingToolStripMenuItem.Name = "AbastecerPickingToolStripMenuItem"
        Me.AbastecerPickingToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AbastecerPickingToolStripMenuItem.Text = "Abastecer Picking"
        '
        'ParâmetrosToolStripMenuItem
        '
        Me.ParâmetrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProdutoToolStripMenuItem})
        Me.ParâmetrosToolStripMenuItem.Name = "ParâmetrosToolStripMenuItem"
        Me.ParâmetrosToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ParâmetrosToolStripMenuItem.Text = "Parâmetros"
        '
        'ProdutoToolStripMenuItem
        '
        Me.ProdutoToolStripMenuItem.Name = "ProdutoToolStripMenuItem"
        Me.ProdutoToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ProdutoToolStripMenuItem.Text = "Produto"
        '
        'SairToolStripMenuItem
        '
        Me.SairToolStripMenuItem.Name = "SairToolStripMenuItem"
        Me.SairToolStripMenuItem.Size = New System.Drawing.Size(38, 20)
        Me.SairToolStripMenuItem.Text = "Sair"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 90
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(119, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(72, 17)
        Me.ToolStripStatusLabel3.Text = "Atualiza em:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(119, 17)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(45, 196)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 91
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'lbl_area_virtual
        '
        Me.lbl_area_virtual.AutoSize = True
        Me.lbl_area_virtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_area_virtual.ForeColor = System.Drawing.Color.Red
        Me.lbl_area_virtual.Location = New System.Drawing.Point(12, 84)
        Me.lbl_area_virtual.Name = "lbl_area_virtual"
        Me.lbl_area_virtual.Size = New System.Drawing.Size(192, 29)
        Me.lbl_area_virtual.TabIndex = 92
        Me.lbl_area_virtual.Text = "lbl_area_virtual"
        Me.lbl_area_virtual.Visible = False
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.SystemColors.Control
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.icone, Me.descricao})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(510, 84)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(274, 455)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.TabIndex = 93
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.SmallIcon
        '
        'icone
        '
        Me.icone.Text = "Avisos"
        Me.icone.Width = 103
        '
        'descricao
        '
        Me.descricao.Width = 300
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AtualizarListaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(148, 26)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "recados")
        Me.ImageList1.Images.SetKeyName(1, "info")
        Me.ImageList1.Images.SetKeyName(2, "iconfinder_Comment_132425.png")
        Me.ImageList1.Images.SetKeyName(3, "iconfinder_Warning_132430.png")
        Me.ImageList1.Images.SetKeyName(4, "iconfinder_OK_132526.png")
        Me.ImageList1.Images.SetKeyName(5, "iconfinder_Error_132352.png")
        Me.ImageList1.Images.SetKeyName(6, "iconfinder_Copy_132650.png")
        Me.ImageList1.Images.SetKeyName(7, "iconfinder_Warning_132616.png")
        Me.ImageList1.Images.SetKeyName(8, "iconfinder_sign-info_299086.png")
        Me.ImageList1.Images.SetKeyName(9, "67e45b91326ffcdc0e7aca7661dce2ea_icon.png")
        Me.ImageList1.Images.SetKeyName(10, "icons8-lista-de-verificação-24.png")
        Me.ImageList1.Images.SetKeyName(11, "icons8-alarme-24.png")
        Me.ImageList1.Images.SetKeyName(12, "icons8-cancelar-24.png")
        Me.ImageList1.Images.SetKeyName(13, "icons8-nuvem-verificada-24.png")
        Me.ImageList1.Images.SetKeyName(14, "icons8-sobre-24.png")
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'OrdemServiçoToolStripMenuItem
        '
        Me.OrdemServiçoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeparaçãoToolStripMenuItem})
        Me.OrdemServiçoToolStripMenuItem.Name = "OrdemServiçoToolStripMenuItem"
        Me.OrdemServiçoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OrdemServiçoToolStripMenuItem.Text = "Ordem Serviço"
        '
        'SeparaçãoToolStripMenuItem
        '
        Me.SeparaçãoToolStripMenuItem.Name = "SeparaçãoToolStripMenuItem"
        Me.SeparaçãoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SeparaçãoToolStripMenuItem.Text = "Separação"
        '
        'AtualizarListaToolStripMenuItem
        '
        Me.AtualizarListaToolStripMenuItem.Image = My.Resources.Resources._1487311873_Refresh
        Me.AtualizarListaToolStripMenuItem.Name = "AtualizarListaToolStripMenuItem"
        Me.AtualizarListaToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.AtualizarListaToolStripMenuItem.Text = "Atualizar Lista"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources._logo_white_fundo5
        Me.PictureBox2.Location = New System.Drawing.Point(644, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(134, 55)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 84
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
        Me.PBCabecalho.Size = New System.Drawing.Size(784, 60)
        Me.PBCabecalho.TabIndex = 85
        Me.PBCabecalho.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = My.Resources.Resources.ellenia
        Me.PictureBox1.Location = New System.Drawing.Point(317, 208)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 158)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 83
        Me.PictureBox1.TabStop = False
        '
        'FrmMenuPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.lbl_area_virtual)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lbl_usuario_logado)
        Me.Controls.Add(Me.lbl_versao)
        Me.Controls.Add(Me.lbl_titulo)
        Me.Controls.Add(Me.PBCabecalho)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMenuPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "fentaNia | Menu Principal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBCabecalho, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents lbl_usuario_logado As Label
    Friend WithEvents lbl_versao As Label
    Friend WithEvents lbl_titulo As Label
    Friend WithEvents PBCabecalho As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents WMSToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SairToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EndereçoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AberturaDeEndereçoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ManutençãoEndereçoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImpressãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EtiquetaPickingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EndereçamentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConsultasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProdutosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DashboardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PainelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EtiquetaPulmãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaidaProcessadosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents AdminToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AcessoUsuárioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button1 As Button
    Friend WithEvents InventárioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GeralToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RotativoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AberturaContagemToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImprimirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DigitarInventarioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SituaçãoInventárioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lbl_area_virtual As Label
    Friend WithEvents ListView1 As ListView
    Friend WithEvents icone As ColumnHeader
    Friend WithEvents descricao As ColumnHeader
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As ToolStripStatusLabel
    Friend WithEvents AbastecerPickingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FecharInventárioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents AtualizarListaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MovimentaçãoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DadosProdutoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ParâmetrosToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProdutoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsuárioMobileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrdemServiçoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SeparaçãoToolStripMenuItem As ToolStripMenuItem
End Class
