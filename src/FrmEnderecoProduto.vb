Imports MySql.Data.MySqlClient
Imports System.Configuration
Public Class FrmEnderecoProduto

    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim conexaoMySql As MySqlConnection

    Dim Codprod As String
    Dim Area As String

    ''' <summary>
    ''' Opened by FrmConsultaProduto with the product and the area letter of its listing; an
    ''' empty area lists the product's addresses in every area.
    ''' </summary>
    Public Sub New(ByVal varCodprod As String, ByVal varArea As String)

        Codprod = varCodprod
        Area = varArea

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub FrmEnderecoProduto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lbl_titulo.Text = "Endereços do Produto " & Codprod
        lbl_versao.Text = "2.0.0.1"

        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho

        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        listar()

    End Sub

    Public Sub listar()

        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Open()

        ' The same occupied positions (situacao 'O') that FrmConsultaProduto sums.
        Dim stringSQL As String = "SELECT e.Deposito, e.Rua, e.Predio, e.Nivel, e.Apto, round(e.qt) Quantidade
                      FROM emidia.endereco e
                     WHERE e.situacao = 'O' AND e.codprod = 0 + @codprod AND (@area = '' OR e.area = @area)
                     ORDER BY e.deposito, e.rua, e.predio, e.nivel, e.apto"

        Dim comandoMySQLAdapter As New MySqlDataAdapter(stringSQL, conexaoMySql)
        comandoMySQLAdapter.SelectCommand.Parameters.AddWithValue("@codprod", Codprod)
        comandoMySQLAdapter.SelectCommand.Parameters.AddWithValue("@area", Area)

        Dim DS As New DataSet()
        comandoMySQLAdapter.Fill(DS, "customer")
        conexaoMySql.Close()

        DataGridView1.DataSource = DS
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()

    End Sub

End Class
