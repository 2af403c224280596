' Suggests and creates a picking address for a product from the MySQL storage tables. The
' constructor stores the product, type and company, and Load then calls consultaProduto. That
' method runs up to four queries in order: the product description, the product's area and storage
' type, the nearest existing address in the same group, and the next free apartment in that
' building. The confirm button calls criar_endereco, which inserts the suggested address and then
' removes the current row from the FrmAbastecimentoPedidos grid.
Imports MySql.Data.MySqlClient
Imports System.Configuration
Imports System.Drawing.Printing

Public Class FrmCriarEndereco

    ''' <summary>
    ''' Read once when the form is built. TipoBanco is used as a schema name in the description
    ''' query, not as a connection string.
    ''' </summary>
    Private stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Private stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Private sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString

    ''' <summary>
    ''' Shared by every query; each query assigns a new connection and command to these fields
    ''' before using them.
    ''' </summary>
    Private conexaoMySql As MySqlConnection
    Private comandoMySQl As MySqlCommand
    Private leitorDataReader As MySqlDataReader
    Private lsComando As String
    Private EnderecoCompleto As String
    Private numtransacao As Integer

    ''' <summary>
    ''' Set by the constructor before InitializeComponent, so Load can rely on them.
    ''' </summary>
    Dim vCodprod As Object
    Dim vTipo As Object
    Dim vEmpresa As Object
    Dim TipoArmazenagem As Object

    Private Sub FrmCriarEndereco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Dados Produto/Criar Picking"
        lbl_versao.Text = "2.0.0.3"
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario
        txt_codprod.Text = vCodprod
        txt_empresa.Text = vEmpresa
        consultaProduto()
        ' txt_rua is filled only when the group lookup in consultaProduto found a row, so the
        ' button is offered only when an address could be suggested.
        If txt_rua.Text.Length > 0 Then
            btn_criar_picking.Visible = True
        Else
            btn_criar_picking.Visible = False
        End If
    End Sub

    Private Sub btn_criar_picking_Click(sender As Object, e As EventArgs) Handles btn_criar_picking.Click
        Dim resposta = MessageBox.Show("Deseja realmente Criar este endereco?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If resposta = DialogResult.Cancel Then Exit Sub
        If resposta = DialogResult.No Then Exit Sub
        If resposta = DialogResult.Yes Then
            ' The quantity is passed as 0. The storage type and area inserted come from the form's
            ' text boxes that consultaProduto filled.
            criar_endereco(txt_area.Text, txt_codprod.Text, 0, vEmpresa, txt_rua.Text, txt_predio.Text, txt_apto.Text)
            MsgBox("Criado Endereço com Sucesso", MsgBoxStyle.Information, "Sucesso")
            ' With an empty grid the method returns here and this form stays open. Otherwise the
            ' product's row is removed from the supply list and the form closes.
            If FrmAbastecimentoPedidos.DataGridView2.RowCount = 0 Then Exit Sub
            FrmAbastecimentoPedidos.DataGridView2.Rows.Remove(FrmAbastecimentoPedidos.DataGridView2.CurrentRow)
            FrmAbastecimentoPedidos.DataGridView2.Refresh()
            Me.Close()
            Exit Sub
        End If
    End Sub

    Public Sub New(varcodprod As String, vartipo As String, varempresa As String)
        vCodprod = varcodprod
        vTipo = vartipo
        vEmpresa = varempresa

        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the form's text boxes in four dependent steps, since each query uses values the
    ''' previous one wrote to the form. Any exception inside a step closes the form.
    ''' </summary>
    Public Sub consultaProduto()
        Dim lsComando = "SELECT es1_desc descricao
                                    FROM " & stringTipoBanco & ".es1p
                                    WHERE  es1_cod= @codprod"
        Dim numlinhas As Decimal
        numlinhas = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(lsComando, conexaoMySql)
            ' The description table stores codes with a leading zero, so "123" is looked up as
            ' "0123". The other queries use the code unchanged.
            comandoMySQl.Parameters.AddWithValue("@codprod", "0" & vCodprod)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            ' If several rows match, the last one read sets the description.
            While leitorDataReader.Read()
                numlinhas = numlinhas + 1
                Dim descricao = leitorDataReader.Item("descricao")
                txt_descricao.Text = descricao
            End While
        Catch EX As Exception
            Me.Close()
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
        ' Area and storage type are read per product and company. They become the filters of the
        ' address query below.
        lsComando = "SELECT pp.fentania_area, pp.wmsselecao, pp.wmstipoarmazenagem 
					  FROM ellenia.nl_pesopadrao pp where pp.codigo = @codprod AND pp.empresa = @empresa"
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(lsComando, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", "" & vCodprod)
            comandoMySQl.Parameters.AddWithValue("@empresa", "" & vEmpresa)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                numlinhas = numlinhas + 1
                txt_tipo_armazenagem.Text = leitorDataReader.Item("wmstipoarmazenagem")
                txt_area.Text = leitorDataReader.Item("fentania_area")
            End While
        Catch EX As Exception
            Me.Close()
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try

        ' Reset so that numlinhas counts only rows from the address query; it then decides whether
        ' the apartment query runs.
        numlinhas = 0
        ' selecionar endereco dentro do mesmo grupo de codprod
        lsComando = "SELECT * FROM endereco WHERE AREA = @area AND deposito = @empresa AND codarmazenagem = @tipo AND codprod <= @codprod ORDER BY codprod DESC, idendereco limit 1"
        ' These stay Nothing when no row is found, which leaves txt_rua empty and hides the create
        ' button.
        Dim rua As Object = Nothing
        Dim predio As Object = Nothing
        Dim apto As Object = Nothing
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(lsComando, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@area", txt_area.Text)
            comandoMySQl.Parameters.AddWithValue("@empresa", "" & vEmpresa)
            comandoMySQl.Parameters.AddWithValue("@tipo", txt_tipo_armazenagem.Text)
            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                numlinhas = numlinhas + 1
                rua = leitorDataReader.Item("rua")
                predio = leitorDataReader.Item("predio")
            End While
        Catch EX As Exception
            Me.Close()
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
        'verificar a ultima posiçao do apto
        If numlinhas > 0 Then
            ' Next apartment is the highest apto in that deposit and building plus one, across
            ' every street. Example: the highest apto is 7, so the suggestion is 8.
            lsComando = "SELECT MAX(predio) AS predio, MAX(apto)+1 as apto FROM endereco WHERE deposito = @deposito AND predio = @predio "
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(lsComando, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@deposito", txt_empresa.Text)
                comandoMySQl.Parameters.AddWithValue("@predio", "" & predio)
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader()
                While leitorDataReader.Read()
                    numlinhas = numlinhas + 1
                    apto = leitorDataReader.Item("apto")
                End While
            Catch EX As Exception
                Me.Close()
            Finally
                If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
                conexaoMySql.Close()
            End Try
        End If
        txt_deposito.Text = txt_empresa.Text
        txt_rua.Text = rua
        txt_predio.Text = predio
        ' The level is shown as 0, the same value criar_endereco writes.
        txt_nivel.Text = 0
        txt_apto.Text = apto
    End Sub

    ''' <summary>
    ''' Runs the insert with the reader and closes it, with no transaction or error handling here.
    ''' An exception goes up to the click handler before the success message is shown.
    ''' </summary>
    Public Sub criar_endereco(ByVal area As String, ByVal codprod As String, ByVal quantidade As String, ByVal empresa As String, ByVal vrua As String, ByVal vpredio As String, ByVal vapto As String)
        ' Inserts one row. NIVEL is always 0, matching the suggested level shown on the form.
        Dim lsComando = "INSERT INTO fentania.endereco
                                    (DEPOSITO,
                                    CODPROD,
                                    RUA,
                                    PREDIO,
                                    NIVEL,
                                    APTO,
                                    TIPOENDER,
                                    TIPOPAL,
                                    CODESTRUTURA,
                                    CODARMAZENAGEM,
                                    SITUACAO,
                                    BLOQUEIO, area)
                                    SELECT @empresa, @codprod, @rua,@predio,0, @apto, 'AP',1,1, @tipo, 'O', 'N',@area " &
                                    "FROM dual"
        ' TIPOENDER 'AP', TIPOPAL 1, CODESTRUTURA 1, SITUACAO 'O' and BLOQUEIO 'N' are fixed in
        ' the SQL. Only deposit, product, location, type and area vary.
        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(lsComando, conexaoMySql)
        comandoMySQl.Parameters.AddWithValue("@empresa", empresa)
        comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
        comandoMySQl.Parameters.AddWithValue("@rua", vrua)
        comandoMySQl.Parameters.AddWithValue("@predio", vpredio)
        comandoMySQl.Parameters.AddWithValue("@apto", vapto)
        comandoMySQl.Parameters.AddWithValue("@tipo", txt_tipo_armazenagem.Text)
        comandoMySQl.Parameters.AddWithValue("@area", txt_area.Text)
        conexaoMySql.Close()
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader()
        leitorDataReader.Close()
        conexaoMySql.Close()
    End Sub

End Class
