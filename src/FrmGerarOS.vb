' Lists one day's separation orders from MySQL in a grid, one row per order number, company and
' partner, with the item count, total quantity and highest control value. Clicking the list button
' runs listar, which opens a fresh connection from configuration, fills a DataSet, binds it to the
' grid and then disposes the connection.
Imports System.Configuration
Imports MySql.Data.MySqlClient
Public Class FrmGerarOS

    ''' <summary>
    ''' These settings are read when the form is created, so a missing entry stops the form from
    ''' being built.
    ''' </summary>
    Private stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Private stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Private sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader
    Private Sub FrmGerarOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lbl_titulo.Text = "Gerar Ordem Serviço Separação"
        Me.lbl_usuario_logado.Text = "1.0.1.2"
        ' Parenting the labels to the header picture lets them draw over its image.
        lbl_titulo.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
    End Sub
    Private Sub btn_listar_Click(sender As Object, e As EventArgs) Handles btn_listar.Click
        Call listar()

    End Sub
    Public Sub listar()
        Dim data_inicial As String
        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Close()
        conexaoMySql.Dispose()
        MySqlConnection.ClearAllPools()
        conexaoMySql.Open()
        data_inicial = dtinicial.Value.ToString("yyyy-MM-dd")
        Dim data_final = dtinicial.Value.ToString("yyyy-MM-dd")
        ' Both BETWEEN bounds use the same parameter, so only rows whose date part equals the
        ' picked day match.
        Dim sql As String = "SELECT ellenia.nl_separacao1.nunota, codemp, codparc, nomeparc, COUNT(codprod) itens, SUM(qtdneg)qtpedida, MAX(controle) controle 
FROM ellenia.nl_separacao1  
where date_format(dtneg, '%Y-%m-%d') between date_format(@data_final, '%Y-%m-%d') and DATE_FORMAT(@data_final, '%Y-%m-%d')
GROUP BY ellenia.nl_separacao1.nunota, codemp, codparc, nomeparc
ORDER BY nomeparc"

        Dim dcd As New MySqlDataAdapter(sql, conexaoMySql)
        dcd.SelectCommand.Parameters.AddWithValue("@data_final", data_final)
        Dim dts As New DataSet
        ' The result table is named "customer", which DataMember must match for the grid to show
        ' it.
        dcd.Fill(dts, "customer")
        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dts
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()
        ' Clearing the pools here means the next listing opens a new physical connection.
        conexaoMySql.Dispose()
        MySqlConnection.ClearAllPools()
    End Sub
End Class
