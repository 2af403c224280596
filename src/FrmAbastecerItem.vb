' Shows one product that needs restocking and looks up its storage address. The constructor stores
' the product code, needed quantity and company code and reads the connection strings. On load,
' carregar_item copies those values into text boxes and then calls carregar_picking, which queries
' MySQL for the product's address and stock.
Imports System.Configuration
Imports MySql.Data.MySqlClient
Public Class FrmAbastecerItem
	''' <summary>
	''' These are set once by the constructor and only shown by carregar_item.
	''' </summary>
	Dim Codprod, CodEmpresa, QuantidadeNecessidade As Object
	Dim stringConexao As String
	Dim stringTipoBanco As String
	Dim conexaoMySql As MySqlConnection


	Dim comandoMySQl As MySqlCommand
	'Definição de leitor do MySQL Connector 
	Dim leitorDataReader As MySqlDataReader


	Private Sub FrmAbastecerItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load


		lblProjectName.Text = "Abastecer Item"
		lbl_usuario_logado.Text = "1.0.1.2"
		lblProjectName.Parent = Me.PBCabecalho
		lbl_usuario_logado.Parent = PBCabecalho
		carregar_item()

	End Sub


	Public Sub New(ByVal varCodprod As String, ByVal varQtd As String, varIDempresa As String)
		Me.stringConexao = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
		Me.stringTipoBanco = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
		Codprod = varCodprod
		CodEmpresa = varIDempresa
		QuantidadeNecessidade = varQtd
		InitializeComponent()
	End Sub
	''' <summary>
	''' The text boxes must be filled before carregar_picking runs, because its query parameters are
	''' read from txt_codprod and txt_empresa.
	''' </summary>
	Public Sub carregar_item()
		txt_codprod.Text = Codprod
		txt_empresa.Text = CodEmpresa
		txt_necessidade.Text = QuantidadeNecessidade
		carregar_picking()

	End Sub
	Sub carregar_picking()
		' Only addresses of type AP, outside areas P and V, in the deposit matching the company
		' code are returned.
		Dim consulta_sql = "Select rua, predio, nivel, apto, deposito, round(qt) as quantidade, idendereco from fentania.endereco where codprod = @codprod" &
			" and deposito = @deposito and area NOT IN('P','V') and tipoender = 'AP'"
		Try

			conexaoMySql = New MySqlConnection(stringConexao)
			comandoMySQl = New MySqlCommand(consulta_sql, conexaoMySql)
			comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
			comandoMySQl.Parameters.AddWithValue("@deposito", txt_empresa.Text)
			conexaoMySql.Open()
			leitorDataReader = comandoMySQl.ExecuteReader

			' Each row overwrites the same text boxes, so with several matches the last row read
			' is shown.
			While leitorDataReader.Read

				txtrua.Text = leitorDataReader("rua")
				txtpredio.Text = leitorDataReader("predio")
				txtnivel.Text = leitorDataReader("nivel")
				txtapto.Text = leitorDataReader("apto")
				txtdeposito.Text = leitorDataReader("deposito")
				txt_saldo_picking.Text = leitorDataReader("quantidade").ToString
				Dim idEndereco = leitorDataReader("idendereco").ToString
				If idEndereco > "0" Then
				Else

				End If


			End While

		Catch ex As Exception


			MessageBox.Show("Erro  :" & ex.Message)

		Finally
			' The reader is closed only if one was created, and the connection is closed even
			' after an error.
			If leitorDataReader IsNot Nothing Then
				leitorDataReader.Close()
			End If
			conexaoMySql.Close()
		End Try

	End Sub

End Class
