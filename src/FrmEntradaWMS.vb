' Runs a goods-receiving screen that puts an entered quantity of a product away into a free slot
' in depósito 1 of a MySQL warehouse database. The user types a product code, which
' consulta_produto checks, and then consulta_picking loads that product's picking slot and pallet
' data into form fields and text boxes and enables entry. Btn_enderecar_Click validates and calls
' enderecar, which may first save new pallet and capacity data. It then searches for a free slot
' in up to four attempts over three query variants and writes the quantities, split between
' picking and storage when Completar Picking is ticked. Finally it logs the movements and launches
' a label program. Shared fields carry the picking address from the lookup to the put-away, so
' consulta_picking has to run before enderecar.
Imports System.Runtime.InteropServices
Imports System.Configuration

Public Class FrmEntradaWMS
    ''' <summary>
    ''' Late-bound fields filled by consulta_picking: the product's picking-slot address and stock,
    ''' its picking capacity and minimum (ponto), the pallet type, and the pallet layout (lastro per
    ''' layer, camada layers, total boxes). enderecar reads rua and predio as the start of its slot
    ''' search and uses the address parts to top up the picking slot.
    ''' </summary>
    Dim deposito, rua, predio, nivel, apto, qt, capacidade, ponto, tipopalete, lastro, camada, total

    ''' <summary>
    ''' Counts failed slot searches across the recursive enderecar calls; only consulta_picking
    ''' resets it, and only on its path where a picking slot was found.
    ''' </summary>
    Dim tentativas As Decimal
    ''' <summary>
    ''' Command-line arguments of the running process, read once when the form is created.
    ''' </summary>
    Dim parametros_outro_sistema() As String = System.Environment.GetCommandLineArgs() ' pega valores da linha de comando
    Dim PermiteAutorizar As Boolean
    Dim PermiteEnviarRecado As Boolean
    'Declara Adaptadores de Dados e DataTables
    Dim DbAdapterConsulta As OleDb.OleDbDataAdapter
    Dim DbCommandConsulta As OleDb.OleDbCommand
    Dim DbDataTableConsulta As New DataTable
    Dim versao, UsuarioLogado
    Dim idxNumped = 6
    Dim idxDiasPedido = 0
    Dim idxNumped1 = 6
    Dim idxDiasPedido1 = 0
    Dim Cont As Integer
    Dim vCobertura As Long
    Dim vPermiteSemCobertura = "S"
    ''' <summary>
    ''' Chooses where enderecar takes the user name from: "S" uses this form's var_usuario, any
    ''' other value uses FrmLogin.var_usuario.
    ''' </summary>
    Dim vAutenticacaoRFID = "N"
    ''' <summary>
    ''' Set by enderecar once its slot query returns a row; both write branches require it.
    ''' </summary>
    Dim vEncontrado As Boolean

    ''' <summary>
    ''' Read from the application configuration when the form is created, so a missing
    ''' "ConexaoMySql" entry makes the form fail to construct.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' Shared connection, command and reader; each query method replaces them with new objects and
    ''' closes the reader and connection when it is done.
    ''' </summary>
    Dim conexaoMySql As MySql.Data.MySqlClient.MySqlConnection
    Dim comandoMySQl As MySql.Data.MySqlClient.MySqlCommand
    Dim leitorDataReader As MySql.Data.MySqlClient.MySqlDataReader
    Dim encontrado = "N"
    Dim contador As Decimal
    Dim bCrachaEncontrado As Boolean
    Dim var_matricula, var_cracha, var_usuario

    ''' <summary>
    ''' True when the product lacks a picking capacity or complete pallet data; it makes the
    ''' put-away demand the new values and write them to PRODUTOS first.
    ''' </summary>
    Dim obrigadados As Boolean

    ''' <summary>
    ''' Only when obrigadados is set does it insist on non-zero new lastro, camada, total and
    ''' capacity. The checks compare against the exact texts "0" and "", so "00" or spaces get
    ''' through. The put-away always starts with query variant "P".
    ''' </summary>
    Private Sub Btn_enderecar_Click(sender As Object, e As EventArgs) Handles btn_enderecar.Click

        If obrigadados = True Then
            If txtnovolastro.Text = "0" Or txtnovolastro.Text = "" Then
                MsgBox("Favor Informar o lastro e camada do produto no pulmão")
                Exit Sub
            End If
            If txtnovocamada.Text = "0" Or txtnovocamada.Text = "" Then
                MsgBox("Favor Informar o lastro e camada do produto no pulmão")
                Exit Sub
            End If
            If txtnovototal.Text = "0" Or txtnovototal.Text = "" Then
                MsgBox("Favor Informar o lastro e camada do produto no pulmão")
                Exit Sub
            End If
            If txtcapacidade.Text = "0" Or txtcapacidade.Text = "" Then
                MsgBox("Favor Informar o Capacidade do Picking")
                Exit Sub
            End If
        End If

        enderecar("P")
        Exit Sub
    End Sub
    Private Sub FrmEntradaWMS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblProjectName.Text = "Entrada Mercadoria"
        lbl_usuario_logado.Text = "1.0.1.2"
        ' Moves both labels into the header picture box, so their positions become relative to it
        ' and they are drawn on top of it.
        lblProjectName.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho

        ' Entry controls stay disabled until consulta_picking has loaded a product's picking data,
        ' so the put-away button cannot run without an address.
        desabilitar()

        txt_codprod.Focus()

    End Sub

    ''' <summary>
    ''' Disables the quantity, batch and option controls; habilitar is its exact counterpart, and
    ''' limpar calls this after a put-away.
    ''' </summary>
    Sub desabilitar()
        btn_enderecar.Enabled = False
        txtqt.Enabled = False
        txtlote.Enabled = False
        txtqtentrada.Enabled = False
        cb_nivel_4.Enabled = False
        cb_completa_picking.Enabled = False
        GroupBox5.Enabled = False
    End Sub

    Private Sub Txtnovocamada_Leave(sender As Object, e As EventArgs) Handles txtnovocamada.Leave
        ' Total is lastro times camada; for example, 10 per layer and 5 layers give 50. Empty or
        ' non-numeric text in either box counts as 0.
        txtnovototal.Text = Val(txtnovolastro.Text) * Val(txtnovocamada.Text)
    End Sub

    Sub habilitar()
        btn_enderecar.Enabled = True
        txtqt.Enabled = True
        txtlote.Enabled = True
        txtqtentrada.Enabled = True
        cb_nivel_4.Enabled = True
        cb_completa_picking.Enabled = True
        GroupBox5.Enabled = True
    End Sub
    ''' <summary>
    ''' The picking lookup uses whatever is in the code box, whether or not consulta_produto found
    ''' that code.
    ''' </summary>
    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        consulta_picking()
    End Sub

    ''' <summary>
    ''' Enter in the quantity box moves focus to the batch box; other keys are typed normally.
    ''' </summary>
    Private Sub Txtqtentrada_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtqtentrada.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtlote.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Loads the picking slot (TIPOENDER 'AP', depósito 1) of the product in txt_codprod, fills the
    ''' display boxes and decides whether the user must supply pallet data. When several slots
    ''' match, the loop leaves the last row's values in the fields and contador counts them all.
    ''' </summary>
    Sub consulta_picking()

        Dim varsql As String
        Dim DBAdapterConsultaCobertura As OleDb.OleDbDataAdapter
        DBAdapterConsultaCobertura = New OleDb.OleDbDataAdapter()

        ' Expects conexaoMySql to exist already, as consulta_produto creates it; the connection is
        ' replaced a few lines below.
        conexaoMySql.Close()
        conexaoMySql.Open()


        ' Cleared first so the previous product's flag does not carry over; the checks below set
        ' it again.
        obrigadados = False

        ' Joins each slot to its product. IFNULL makes a missing minimum read as 0, while a NULL
        ' capacity reaches the code as an empty string.
        varsql = "SELECT e.deposito,
                           e.rua,
                           e.predio,
                           e.nivel,
                           e.apto,
                           e.qt,
                           p.CAPACIDADEPICKING capacidade,
                           ifnull(p.QTDMIN,0) ponto, p.TIPOPAL, p.LASTRO, p.ALTURA, p.TOTAL_CAIXAS
                      FROM endereco e, PRODUTOS p
                      where e.codprod = p.CODIGO
                      AND p.CODIGO = @codigo
                      AND e.TIPOENDER = 'AP' 
                      AND e.deposito = 1"

        conexaoMySql.Close()
        conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
        comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
        comandoMySQl.Parameters.AddWithValue("@codigo", txt_codprod.Text)
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader

        ' Defaults for when no row comes back: contador 0 selects the no-slot path below, and
        ' capacidade "0" avoids the capacity prompt.
        encontrado = "N"
        capacidade = "0"
        ponto = 0
        contador = 0
        ' A product without a picking slot reads no pallet data, so the last product's must not stay.
        lastro = "0"
        camada = "0"
        total = "0"

        ' ToString turns DBNull into "", which is how the test capacidade = "" below detects a
        ' missing capacity.
        Do While leitorDataReader.Read
            deposito = leitorDataReader.Item("deposito").ToString
            rua = leitorDataReader.Item("rua").ToString
            predio = leitorDataReader.Item("predio").ToString
            nivel = leitorDataReader.Item("nivel").ToString
            apto = leitorDataReader.Item("apto").ToString
            qt = leitorDataReader.Item("qt").ToString
            capacidade = leitorDataReader.Item("capacidade").ToString
            ponto = leitorDataReader.Item("ponto").ToString
            tipopalete = leitorDataReader.Item("tipopal").ToString
            lastro = leitorDataReader.Item("LASTRO").ToString
            camada = leitorDataReader.Item("ALTURA").ToString
            total = leitorDataReader.Item("TOTAL_CAIXAS").ToString
            contador = contador + 1
        Loop
        leitorDataReader.Close()
        conexaoMySql.Close()

        ' A slot whose product has no capacity forces data entry: the new-pallet boxes start from
        ' the current lastro, camada and total, and focus goes to the capacity box.
        If capacidade = "" Then
            obrigadados = True
            txtnovolastro.Text = lastro
            txtnovocamada.Text = camada
            txtnovototal.Text = total
            txtcapacidade.Focus()
            MsgBox("Informe a Capacidade do Picking!", vbCritical, "Atenção")
        End If

        ' Any of the three pallet numbers at zero shows the new-pallet group and makes it
        ' required. A product with no slot always lands here, because the defaults above are "0",
        ' which compares equal to 0.
        If lastro = 0 Then
            GroupBox6.Visible = True
            Label17.Visible = True
            obrigadados = True
        End If

        If camada = 0 Then
            GroupBox6.Visible = True
            Label17.Visible = True
            obrigadados = True
        End If

        If total = 0 Then
            GroupBox6.Visible = True
            Label17.Visible = True
            obrigadados = True
        End If

        ' With no picking slot, the screen shows depósito 1 and zeros for the address and the
        ' picking data. The pallet type defaults to 1 before entry is enabled, without Completar
        ' Picking.
        If contador = 0 Then

            txtdeposito.Text = 1
            txtrua.Text = 0
            txtpredio.Text = 0
            txtnivel.Text = 0
            txtapto.Text = 0
            txtqt.Text = 0
            txtcapacidade.Text = 0
            txtlastro.Text = 0
            txtcamada.Text = 0
            txttotal.Text = 0
            txtponto.Text = 0
            tipopalete = 1
            txtqtentrada.Focus()
            habilitar()
            cb_completa_picking.Enabled = False

            Exit Sub

        End If

        If (capacidade <> "0") And (obrigadados = False) Then
        End If

        ' Normal path: shows the slot's address and data, enables Completar Picking along with the
        ' other entry controls, and puts focus on the quantity box.
        txtdeposito.Text = deposito
        txtrua.Text = rua
        txtpredio.Text = predio
        txtnivel.Text = nivel
        txtapto.Text = apto
        txtqt.Text = qt
        txtcapacidade.Text = capacidade
        txtlastro.Text = lastro
        txtcamada.Text = camada
        txttotal.Text = total
        txtponto.Text = ponto
        cb_completa_picking.Enabled = True
        habilitar()
        txtqtentrada.Focus()
        ' Gives the next enderecar run a fresh retry budget.
        tentativas = 0


    End Sub


    ''' <summary>
    ''' Checks that the code in txt_codprod exists in PRODUTOS and shows its description. It changes
    ''' nothing else, so the picking data still has to be loaded with the search button. When the
    ''' code is not found, the description box keeps its previous text.
    ''' </summary>
    Sub consulta_produto()
        Dim varsql As String
        Dim DBAdapterConsultaCobertura As OleDb.OleDbDataAdapter
        Dim codigo, descricao
        Dim ContEncontrado As Decimal


        If txt_codprod.Text.Length = 0 Then
            MsgBox("Informe um código de produto", vbCritical)
            Exit Sub
        End If

        DBAdapterConsultaCobertura = New OleDb.OleDbDataAdapter()


        varsql = "SELECT CODIGO, DESCRICAO FROM PRODUTOS WHERE CODIGO = @codigo"

        ' This creates the shared connection that consulta_picking later closes and reopens.
        conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
        comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
        comandoMySQl.Parameters.AddWithValue("@codigo", txt_codprod.Text)
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader

        Do While leitorDataReader.Read
            codigo = leitorDataReader.Item("CODIGO")
            descricao = leitorDataReader.Item("DESCRICAO")
            ContEncontrado = ContEncontrado + 1
        Loop
        leitorDataReader.Close()
        conexaoMySql.Close()


        ' If several rows match, the last description read is the one shown.
        If ContEncontrado = 0 Then
            MsgBox("Produto não Localizado", vbCritical)
            Exit Sub

        Else
            txt_descricao.Text = descricao
            BtnBuscar.Focus()

        End If


    End Sub

    ''' <summary>
    ''' Both leaving the box and pressing Enter run the lookup. A successful Enter moves focus to
    ''' BtnBuscar, which fires this Leave, so the query runs twice.
    ''' </summary>
    Private Sub Txt_codprod_Leave(sender As Object, e As EventArgs) Handles txt_codprod.Leave

        consulta_produto()

    End Sub

    Private Sub Txt_codprod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_codprod.KeyPress

        If e.KeyChar = ChrW(13) Then

            consulta_produto()



        End If

    End Sub

    ''' <summary>
    ''' Returns lsCaracter repeated lsTamanho times; a zero or negative size gives "". enderecar
    ''' passes 0, which becomes "0", to left-pad address parts: for rua 12 the size is 5 - 2 = 3,
    ''' giving "000" and then "00012".
    ''' </summary>
    Function pf_Espaco_Impressao(ByVal lsCaracter As String, ByVal lsTamanho As Integer) As String

        Dim Cont As Integer
        Dim lsRetorno As String

        lsRetorno = ""

        For Cont = 1 To lsTamanho
            lsRetorno = lsRetorno + lsCaracter
        Next

        pf_Espaco_Impressao = lsRetorno

    End Function

    ''' <summary>
    ''' Puts the entered quantity away. tipo picks the slot query, and failed searches retry by
    ''' recursion. With Completar Picking ticked, the entry first tops up the picking slot and the
    ''' rest goes to the found slot; otherwise all of it goes to the found slot. Each part is
    ''' logged, and a stored part gets a label.
    ''' </summary>
    Sub enderecar(ByVal tipo As String)

        Dim convertedata, dia, mes, ano, data_mover As String

        ' txtdtvalidade must follow the exact layout dd/mm/yyyy: day in characters 1-2, month in
        ' 4-5, year in 7-10. Shorter text is refused before anything is written. "dd/mm/yyyy"
        ' becomes "yyyy-mm-dd" for MySQL.
        If txtdtvalidade.Text.Length < 10 Then
            MsgBox("Informe a Data de Validade!", vbCritical, "Atenção")
            Exit Sub
        End If
        dia = txtdtvalidade.Text.Substring(0, 2)
        mes = txtdtvalidade.Text.Substring(3, 2)
        ano = txtdtvalidade.Text.Substring(6, 4)

        data_mover = ano & "-" & mes & "-" & dia

        ' MySQL DATE_FORMAT pattern pasted into the UPDATE texts; combined with @validade
        ' "yyyy-mm-dd 00:00:00", it stores midnight of the validity date.
        convertedata = "%Y-%m-%d %H:%i:%s"

        ' Pallet type from the radio buttons: rb_cadastro keeps the type loaded by
        ' consulta_picking, rb_caixapreta sets 7 and rb_inteiro sets 1.
        If rb_cadastro.Checked = True Then
            tipopalete = tipopalete
        End If

        If rb_caixapreta.Checked = True Then
            tipopalete = 7
        End If

        If rb_inteiro.Checked = True Then
            tipopalete = 1
        End If

        Dim sqlConsultaEndereco
        Dim nivel_critico

        ' Level filter pasted into the slot queries: exactly level '4' when cb_nivel_4 is ticked,
        ' otherwise '3' and below. Only these two fixed texts are ever inserted.
        If cb_nivel_4.Checked = True Then
            nivel_critico = "= '4'"
        Else
            nivel_critico = "<= '3'"
        End If

        Dim usuario

        ' While vAutenticacaoRFID keeps its initial "N", the movement rows carry
        ' FrmLogin.var_usuario.
        If vAutenticacaoRFID = "S" Then
            usuario = var_usuario
        Else
            usuario = FrmLogin.var_usuario
        End If

        Dim varsql

        ' Stores the new pallet data before the search, writing the capacity to both QTDMAX and
        ' CAPACIDADEPICKING. Retries re-enter enderecar, so this update runs again on each attempt
        ' while obrigadados is set. A failure stops the put-away before any slot changes.
        If obrigadados = True Then

            Try

                varsql = "UPDATE PRODUTOS
                           SET LASTRO = @lastro,
                               ALTURA = @altura,
                               TOTAL_CAIXAS = @total_caixas,
                               QTDMAX = @qtdmax,
                               CAPACIDADEPICKING = @capacidade
                         WHERE     CODIGO = @codigo"

                conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@lastro", txtnovolastro.Text)
                comandoMySQl.Parameters.AddWithValue("@altura", txtnovocamada.Text)
                comandoMySQl.Parameters.AddWithValue("@total_caixas", txtnovototal.Text)
                comandoMySQl.Parameters.AddWithValue("@qtdmax", txtcapacidade.Text)
                comandoMySQl.Parameters.AddWithValue("@capacidade", txtcapacidade.Text)
                comandoMySQl.Parameters.AddWithValue("@codigo", txt_codprod.Text)
                conexaoMySql.Close()
                conexaoMySql.Open()
                ' ExecuteReader runs the UPDATE; the reader is closed at once because no rows come
                ' back.
                leitorDataReader = comandoMySQl.ExecuteReader
                leitorDataReader.Close()
                conexaoMySql.Close()

            Catch ex As Exception
                MsgBox("algo deu errado ao gravar lastro e camada do produto" & ex.ToString)
                Exit Sub

            End Try
        End If

        ' Variant used after a failed search: it keeps rua at or beyond the picking rua but takes
        ' predio at or below the picking predio. It is restricted to tipoalocacao 'E' and has no
        ' codestrutura filter.
        If tipo = "A" Then
            sqlConsultaEndereco = "SELECT 
                deposito, rua, predio, nivel, apto
                FROM endereco
                WHERE bloqueio     =  'N'
                  AND situacao     =  'L'
                  AND nivel        <> 0
                  AND rua          >= ifnull(@rua,1)
                  AND predio       <=  ifnull(@predio,1)
                  AND nivel        " & nivel_critico & "
                  and deposito = 1
                 and tipoalocacao in('E')
                ORDER BY rua, predio, nivel, apto
                limit 1"

        End If

        ' First attempt: the first free slot with codestrutura '1', in order of rua, predio, nivel
        ' and apto, with rua and predio no lower than the picking slot's.
        If tipo = "P" Then
            sqlConsultaEndereco = "SELECT 
                deposito, rua, predio, nivel, apto
                FROM endereco
                WHERE bloqueio     =  'N'
                  AND situacao     =  'L'
                  AND nivel        <> 0
                  AND rua          >= ifnull(@rua,1)
                  AND predio       >=  ifnull(@predio,1)
                  AND codestrutura =  '1'
                  AND nivel        " & nivel_critico & "
                  and deposito = 1
                ORDER BY rua, predio, nivel, apto
                LIMIT 1"
        End If

        ' Widest search: the same filters as "P" but without the rua and predio bounds.
        If tipo = "O" Then

            sqlConsultaEndereco = "SELECT 
                deposito, rua, predio, nivel, apto
                FROM endereco
                WHERE bloqueio     =  'N'
                  AND situacao     =  'L'
                  AND nivel        <> 0
                  AND codestrutura =  '1'
                  AND nivel        " & nivel_critico & "
                  and deposito = 1
                ORDER BY rua, predio, nivel, apto
                LIMIT 1"

        End If

        ' From here on, contador counts slots found, not picking rows.
        contador = 0

        Dim deposito_mover, rua_mover, predio_mover, nivel_mover, apto_mover

        conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
        comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(sqlConsultaEndereco, conexaoMySql)
        ' The search starts from the picking address that consulta_picking left in the fields.
        comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua))
        comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio))
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader

        Do While leitorDataReader.Read
            contador = contador + 1
            deposito_mover = leitorDataReader.Item("deposito")
            rua_mover = leitorDataReader.Item("rua")
            predio_mover = leitorDataReader.Item("predio")
            nivel_mover = leitorDataReader.Item("nivel")
            apto_mover = leitorDataReader.Item("apto")
            vEncontrado = True

        Loop
        leitorDataReader.Close()
        conexaoMySql.Close()

        ' Retry order by tentativas: "P" fails, 1, runs "A"; that fails, 2, runs "O"; that fails,
        ' 3, runs "A" again; that fails, 4, shows the message. Each inner call does its own
        ' writes, and this call then exits.
        If contador = 0 Then
            tentativas = tentativas + 1

            If tentativas = 2 Then
                Call enderecar("O")
                Exit Sub
            ElseIf tentativas > 3 Then
                MsgBox("Não localizado endereço com a mesma caracteristica", vbCritical, "Erro")
                Exit Sub
            Else
                Call enderecar("A")
                Exit Sub
            End If

        End If

        ' Split path, taken when the user asked to complete the picking and a slot was found.
        If (cb_completa_picking.Checked = True) And (vEncontrado = True) Then
            Dim produto_faltante, produto_endereco As Integer
            Dim sqlGravarEntrada2

            ' Splits the entry between topping up the picking slot and filling the storage slot.
            ' Example: capacity 100, picking holds 60, entry 150 gives produto_faltante 40 and
            ' produto_endereco 110; an entry of 25 all goes to the picking. The text boxes are
            ' converted to numbers here, and non-numeric text throws.
            produto_faltante = Math.Min(txtcapacidade.Text - txtqt.Text, CDbl(txtqtentrada.Text))
            produto_endereco = txtqtentrada.Text - produto_faltante

            ' Tops up the picking slot. The nivel = '0' condition limits it to level-0 slots,
            ' which every storage search excludes with nivel <> 0, and codprod must match the
            ' product.
            sqlGravarEntrada2 = "UPDATE endereco
                           SET qt = @qt,
                            dtval = DATE_FORMAT(@validade, """ & convertedata & """ ),
                           datavalidade = DATE_FORMAT(@validade, """ & convertedata & """ )
                         WHERE     deposito = @deposito
                               AND rua = @rua
                               AND predio = @predio
                               AND nivel = @nivel
                               AND apto = @apto
                               and codprod = @codprod
                               and nivel = '0'"


            Try

                conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(sqlGravarEntrada2, conexaoMySql)
                ' An Integer plus text adds numerically. This writes faltante plus the current qt,
                ' the picking capacity when the entry covers it (40 + 60 = 100 in the example above).
                comandoMySQl.Parameters.AddWithValue("@qt", produto_faltante + txtqt.Text)
                comandoMySQl.Parameters.AddWithValue("@validade", data_mover & " 00:00:00")
                ' CDbl followed by CStr normalises the address texts, so "05" is sent as "5";
                ' non-numeric text throws into the Catch.
                comandoMySQl.Parameters.AddWithValue("@deposito", CStr(CDbl(deposito)))
                comandoMySQl.Parameters.AddWithValue("@rua", CStr(CDbl(rua)))
                comandoMySQl.Parameters.AddWithValue("@predio", CStr(CDbl(predio)))
                comandoMySQl.Parameters.AddWithValue("@nivel", CStr(CDbl(txtnivel.Text)))
                comandoMySQl.Parameters.AddWithValue("@apto", CStr(CDbl(apto)))
                comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                conexaoMySql.Close()
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader
                leitorDataReader.Close()
                conexaoMySql.Close()

            Catch ex As Exception
                MsgBox("Algo deu errado ao alcar o produto" & ex.ToString)
                Exit Sub

            End Try


            ' Stored part only: marks the found slot occupied ('O') by this product, with the
            ' remaining quantity and the validity. It is skipped when the whole entry fits into
            ' the picking slot.
            If produto_endereco > 0 Then
                Try

                    varsql = "UPDATE endereco
                           SET qt = @qt,
                               situacao = 'O', CODPROD = @codprod, dtval = DATE_FORMAT(@validade, """ & convertedata & """ ),
                           datavalidade = DATE_FORMAT(@validade, """ & convertedata & """ )
                         WHERE     deposito = @deposito
                               AND rua = @rua
                               AND predio = @predio
                               AND nivel = @nivel
                               AND apto = @apto"

                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", CStr(produto_endereco))
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    comandoMySQl.Parameters.AddWithValue("@validade", data_mover & " 00:00:00")
                    comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(deposito_mover))
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua_mover))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio_mover))
                    comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel_mover))
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto_mover))
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()

                Catch ex As Exception
                    MsgBox("Algo deu errado ao alcar o produto" & ex.ToString)
                    Exit Sub

                End Try

            End If
            ' The picking top-up is logged to MOVIMENTACAOENDERECO and movend against the picking
            ' slot; the storage part gets its own movend row below. Every movement row written by
            ' this form uses code 'EP' and depósito 1.
            If produto_faltante > 0 Then
                Try
                    varsql = "insert into MOVIMENTACAOENDERECO (DATA, HORA, MINUTO, QT, CODOPER, RUA, PREDIO, NIVEL, APTO, NOMEUSUARIO, CODPROD, DEPOSITO)
                         values (sysdate(),
                                  extract(hour from sysdate()) ,
                                  extract(minute from sysdate()), 
                                @qt, 
                                'EP', 
                                @rua, 
                                @predio, 
                                @nivel, 
                                @apto, 
                                @usuario, @codprod,1
                                )"

                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", CStr(produto_faltante))
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio))
                    comandoMySQl.Parameters.AddWithValue("@nivel", txtnivel.Text)
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto))
                    comandoMySQl.Parameters.AddWithValue("@usuario", Convert.ToString(usuario))
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    ' Logging failures only show a message, and the put-away carries on.
                    MsgBox("Algo deu errado" & ex.ToString)
                End Try

                Try
                    varsql = "insert into movend (data, hora, minuto, qt, codoper, rua, predio, nivel, apto, nomeusuario, codprod, deposito)
                          values (sysdate(),
                                  extract(hour from sysdate()) ,
                                  extract(minute from sysdate()), 
                                @qt, 
                                'EP', 
                                @rua, 
                                @predio, 
                                @nivel, 
                                @apto, 
                                @usuario, @codprod,1
                                )"

                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", CStr(produto_faltante))
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio))
                    comandoMySQl.Parameters.AddWithValue("@nivel", txtnivel.Text)
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto))
                    comandoMySQl.Parameters.AddWithValue("@usuario", Convert.ToString(usuario))
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox("Algo deu errado" & ex.ToString)
                End Try


            End If

            If produto_endereco > 0 Then

                Try
                    Dim SqlGravarMovimento
                    SqlGravarMovimento = "insert into movend (data, hora, minuto, qt, codoper, rua, predio, nivel, apto, nomeusuario, codprod, deposito)
                         values (sysdate(),
                                  extract(hour from sysdate()) ,
                                  extract(minute from sysdate()), 
                                @qt, 
                                'EP', 
                                @rua, 
                                @predio, 
                                @nivel, 
                                @apto, 
                                @usuario, @codprod,1
                                )"

                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(SqlGravarMovimento, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", CStr(produto_endereco))
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua_mover))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio_mover))
                    comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel_mover))
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto_mover))
                    comandoMySQl.Parameters.AddWithValue("@usuario", Convert.ToString(usuario))
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()

                Catch ex As Exception
                    MsgBox("Algo deu errado" & ex.ToString)

                End Try
                ' Builds the label argument from five address parts, each zero-padded to five
                ' characters. For example, depósito 1, rua 12, predio 3, nivel 2 and apto 101 give
                ' "0000100012000030000200101". Parts longer than five characters are appended
                ' unpadded.
                Dim dep2, rua2, predio2, nivel2, apto2
                dep2 = pf_Espaco_Impressao(0, 5 - deposito_mover.ToString.Length) & deposito_mover
                rua2 = pf_Espaco_Impressao(0, 5 - rua_mover.ToString.Length) & rua_mover
                predio2 = pf_Espaco_Impressao(0, 5 - predio_mover.ToString.Length) & predio_mover
                nivel2 = pf_Espaco_Impressao(0, 5 - nivel_mover.ToString.Length) & nivel_mover
                apto2 = pf_Espaco_Impressao(0, 5 - apto_mover.ToString.Length) & apto_mover
                Dim Comando
                Dim Gets
                Gets = dep2 & rua2 & predio2 & nivel2 & apto2
                ' Runs EtiquetasPulmao.exe from the complementos folder under the startup path,
                ' with the path quoted so spaces are allowed; Shell returns without waiting for
                ' the program.
                Comando = """" & System.Windows.Forms.Application.StartupPath & "\complementos\EtiquetasPulmao.exe"" " & Gets
                Shell(Comando, vbMinimizedFocus)
                Comando = ""
                ' The form is cleared only here. When the whole entry went to the picking slot,
                ' the fields stay filled and no label is printed.
                Call limpar()

            End If

            MsgBox("executado com sucesso", MsgBoxStyle.Exclamation, "SUCESSO")

        Else
            ' Plain path: the whole entered quantity goes to the found slot.
            If (contador > 0) And (vEncontrado = True) Then

                Try

                    ' Unlike the split path, this UPDATE sets dtval but not datavalidade.
                    varsql = "UPDATE endereco
                           SET qt = @qt,
                               situacao = 'O', CODPROD = @codprod, dtval = DATE_FORMAT(@validade, """ & convertedata & """ )   
                         WHERE     deposito = @deposito
                               AND rua = @rua
                               AND predio = @predio
                               AND nivel = @nivel
                               AND apto = @apto"


                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", txtqtentrada.Text)
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    comandoMySQl.Parameters.AddWithValue("@validade", data_mover & " 00:00:00")
                    comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(deposito_mover))
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua_mover))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio_mover))
                    comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel_mover))
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto_mover))
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()

                Catch ex As Exception
                    MsgBox("Algo deu errado ao alcar o produto" & ex.ToString)
                    Exit Sub

                End Try

                ' Both movement tables get the full quantity, logged against the found slot.
                Try
                    varsql = "insert into MOVIMENTACAOENDERECO (DATA, HORA, MINUTO, QT, CODOPER, RUA, PREDIO, NIVEL, APTO, NOMEUSUARIO, CODPROD, DEPOSITO)
                          values (sysdate(),
                                  extract(hour from sysdate()) ,
                                  extract(minute from sysdate()), 
                                @qt, 
                                'EP', 
                                @rua, 
                                @predio, 
                                @nivel, 
                                @apto, 
                                @usuario, @codprod,1
                                )"

                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", txtqtentrada.Text)
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua_mover))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio_mover))
                    comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel_mover))
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto_mover))
                    comandoMySQl.Parameters.AddWithValue("@usuario", Convert.ToString(usuario))
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox("Algo deu errado" & ex.ToString)
                End Try

                Try
                    varsql = "insert into movend (data, hora, minuto, qt, codoper, rua, predio, nivel, apto, nomeusuario, codprod, deposito)
                          values (sysdate(),
                                  extract(hour from sysdate()) ,
                                  extract(minute from sysdate()), 
                                @qt, 
                                'EP', 
                                @rua, 
                                @predio, 
                                @nivel, 
                                @apto, 
                                @usuario, @codprod,1
                                )"

                    conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                    comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(varsql, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@qt", txtqtentrada.Text)
                    comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua_mover))
                    comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio_mover))
                    comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel_mover))
                    comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto_mover))
                    comandoMySQl.Parameters.AddWithValue("@usuario", Convert.ToString(usuario))
                    comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox("Algo deu errado" & ex.ToString)
                End Try

                ' The success message appears before the label program starts; logging errors
                ' above do not prevent it.
                MsgBox("executado com sucesso")

                ' The same padded 25-character address as in the split path.
                Dim dep1, rua2, predio2, nivel2, apto2
                dep1 = pf_Espaco_Impressao(0, 5 - deposito_mover.ToString.Length) & deposito_mover
                rua2 = pf_Espaco_Impressao(0, 5 - rua_mover.ToString.Length) & rua_mover
                predio2 = pf_Espaco_Impressao(0, 5 - predio_mover.ToString.Length) & predio_mover
                nivel2 = pf_Espaco_Impressao(0, 5 - nivel_mover.ToString.Length) & nivel_mover
                apto2 = pf_Espaco_Impressao(0, 5 - apto_mover.ToString.Length) & apto_mover
                Dim Comando
                Dim Gets
                Gets = dep1 & rua2 & predio2 & nivel2 & apto2
                Comando = """" & System.Windows.Forms.Application.StartupPath & "\complementos\EtiquetasPulmao.exe"" " & Gets
                Shell(Comando, vbMinimizedFocus)
                Comando = ""
                Call limpar()


            End If
        End If


    End Sub
    ''' <summary>
    ''' Clears the product, address and quantity boxes, unticks both options and disables entry
    ''' again. txtdtvalidade, the pallet-type radios and the new-pallet boxes keep their values, and
    ''' the fields loaded by consulta_picking stay unchanged.
    ''' </summary>
    Sub limpar()

        txt_codprod.ResetText()
        txt_descricao.ResetText()
        txtapto.ResetText()
        txtcapacidade.ResetText()
        txtdeposito.ResetText()
        txtlote.ResetText()
        txtnivel.ResetText()
        txtponto.ResetText()
        txtpredio.ResetText()
        txtqt.ResetText()
        txtqtentrada.ResetText()
        txtlote.ResetText()
        cb_completa_picking.Checked = 0
        txtapto.ResetText()
        txtrua.ResetText()
        cb_nivel_4.Checked = 0

        desabilitar()

    End Sub


End Class
