' Shows a read-only grid of stock or purchase rows, chosen by a one-letter mode passed to the
' constructor. The mode, kept in Tipo, sets the header title on load and picks the query in
' listar. listar runs on form load and again on each Button2 click. Each run opens a new MySQL
' connection from the ConexaoMySql connection string, fills a DataSet table named customer, closes
' the connection and rebinds the grid to that table.
Imports MySql.Data.MySqlClient
Imports System.Configuration
Public Class FrmSaidaVirtual

    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader

    ''' <summary>
    ''' Mode letter V, P or S. It is set in the constructor before InitializeComponent, so it is
    ''' ready when Load fires.
    ''' </summary>
    Dim Tipo As String

    Public Sub New(ByVal varTipo As String)

        Tipo = varTipo

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub FrmSaidaVirtual_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If Tipo = "V" Then lbl_titulo.Text = "Estoque Virtual"
        If Tipo = "P" Then lbl_titulo.Text = "Estoque Passação (Seleção)"
        If Tipo = "S" Then lbl_titulo.Text = "Produtos Sem Picking"


        lbl_versao.Text = "2.0.0.2"

        ' Reparenting makes these labels children of the header picture box, so they are placed
        ' within it and drawn over it.
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho

        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        listar()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        listar()

    End Sub

    Public Sub listar()

        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Close()
        conexaoMySql.Open()

        Dim varfiltro As String

        varfiltro = ""

        ' Only V and P set a filter for the address query. S replaces the whole statement below.
        If Tipo = "V" Then varfiltro = "e.rua = 70"
        If Tipo = "P" Then varfiltro = "e.area = 'P'"

        Dim stringSQL As String

        ' Joins each address row to its product by code and keeps only positive quantities. For P,
        ' the condition reads e.area = 'P' AND e.qt > 0 AND p.es1_cod = e.codprod.
        stringSQL = "SELECT e.Codprod,
                           p.es1_desc Produto,
                           round(e.qt) Quantidade,
                           e.Deposito,
                           e.Rua,
                           e.Predio,
                           e.Nivel,
                           e.Apto
                      FROM fentania.endereco e, sglinx.es1p p
                     WHERE " + varfiltro + " AND e.qt > 0 AND p.es1_cod = e.codprod order by rua, predio, nivel, apto"

        If Tipo = "S" Then
            ' Lists products bought in the last 7 days by buyers with eh_terceiro = 0 that have no
            ' AP address outside area P in the buying branch. The LEFT JOIN with isnull on
            ' idendereco keeps only rows with no such address, and GROUP BY gives one row per
            ' product.
            stringSQL = "SELECT 
	                 ellenia.nl_cppedcompra.id_produto as codprod
	                ,sglinx.es1p.es1_desc AS NomeProduto
	                ,ellenia.nl_cppedcompra.ID_EMPRESA AS Filial
	                ,date_format(ellenia.nl_cppedcompra.data,'%d/%m/%Y') AS DataCompra
	                ,ellenia.nl_cppedcompra.codprecomprai AS PreCompra
	                ,ellenia.nl_cppedcompra.id_compradorcompra AS CodComprador
	                ,comprasext.comprador.comprador_Nome AS NomeComprador
                FROM ellenia.nl_cppedcompra
	                INNER JOIN comprasext.comprador ON (ellenia.nl_cppedcompra.id_compradorcompra = comprasext.comprador.comprador_cod)
	                LEFT JOIN fentania.endereco ON (ellenia.nl_cppedcompra.ID_PRODUTO = fentania.endereco.codprod 
	                AND ellenia.nl_cppedcompra.id_empresa = fentania.endereco.deposito 
	                and fentania.endereco.tipoender ='AP' AND fentania.endereco.area <> 'P')
	                INNER JOIN sglinx.es1p ON (ellenia.nl_cppedcompra.ID_PRODUTO = sglinx.es1p.es1_cod )
                WHERE 
	                ellenia.nl_cppedcompra.DATA > DATE_FORMAT(DATE_SUB(CURRENT_TIMESTAMP(),INTERVAL 7 DAY),'%Y-%m-%d')
	                AND comprasext.comprador.eh_terceiro = 0 
	                AND isnull(fentania.endereco.idendereco)
                GROUP BY id_produto"

        End If


        ' The adapter runs the query on the connection opened above. The table name customer must
        ' match the DataMember set below.
        Dim comandoMySQLAdapter As New MySqlDataAdapter(stringSQL, conexaoMySql)

        Dim DS As New DataSet()
        comandoMySQLAdapter.Fill(DS, "customer")
        conexaoMySql.Close()

        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = DS

        DataGridView1.DataMember = "customer"

        DataGridView1.Refresh()

    End Sub

End Class
