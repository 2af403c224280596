' Posts warehouse stock changes to a MySQL database: it moves quantities in and out of storage
' addresses, writes movement history rows, creates service orders, and refills a product's picking
' address from its reserve addresses. Every database step assigns a new connection and command to
' the shared module fields, runs one statement, and in its Finally block closes the reader and
' connection and clears all connection pools. fnAbastecer controls the refill. For each reserve
' row it reads, it fills the private n-fields, then calls AtualizaEndereco, saida_endereco and
' gravar_Ordem_Servico. AtualizaEndereco picks its target row from those fields, so it must run
' while they still describe the intended reserve. When one step fails it shows a message or
' appends to a text file, and the routine goes on to the next step.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports System.Configuration

Module Funcoes
    Public conexaoMySql1 As MySqlConnection
    ''' <summary>
    ''' Each database step in the module assigns a fresh connection to this field and closes it in
    ''' its own Finally block, so no routine relies on it across calls.
    ''' </summary>
    Public conexaoMySql As MySqlConnection
    ''' <summary>
    ''' Reassigned by every step together with conexaoMySql; parameters added here belong only to
    ''' the statement just built.
    ''' </summary>
    Public comandoMySQl As MySqlCommand
    Public leitorDataReader As MySqlDataReader
    Private lsComando As String
    ''' <summary>
    ''' Holds the picking address found by fnAbastecer in montar_endereco's dotted, zero-padded
    ''' form.
    ''' </summary>
    Private EnderecoCompleto As String
    Private numtransacao As Integer
    ''' <summary>
    ''' Opened in append mode only inside Catch blocks that log failures to a text file, and closed
    ''' right after the lines are written.
    ''' </summary>
    Private file As System.IO.StreamWriter
    Private NomeArquivo As String
    ''' <summary>
    ''' nDeposito through nDtval hold, as text, the columns of the reserve row fnAbastecer is
    ''' currently processing. AtualizaEndereco matches its row on nRua, nPredio, nNivel, nApto,
    ''' nCodprod and nDeposito, so these must not change between reading the row and updating it.
    ''' </summary>
    Private nDeposito As Object
    Private nRua As Object
    Private nPredio As Object
    Private nNivel As Object
    Private nApto As Object
    Private nTipoender As Object
    Private nTipopal As Object
    Private nBloqueio As Object
    Private nSituacao As Object
    Private nCodprod As Object
    ''' <summary>
    ''' Quantity of the current reserve row, kept as a String. fnAbastecer's arithmetic and
    ''' comparisons with Decimal and Double values convert it at run time.
    ''' </summary>
    Private nQt As Object
    Private nDtval As Object
    Private NecessidadeTotal As Decimal
    ''' <summary>
    ''' GeraMovimentacao sends this value as both NUMTRANS and NUMORDEM.
    ''' </summary>
    Private numerotransacao As Decimal
    ''' <summary>
    ''' Set to the needed quantity at the start of each reserve pass in fnAbastecer, and compared
    ''' with the running total inside the loop.
    ''' </summary>
    Private CAPACIDADEPICKING As Decimal
    ''' <summary>
    ''' idendereco of the picking address found by fnAbastecer. It is the destination of every
    ''' service order written in that call and the row that receives the final total.
    ''' </summary>
    Private NovoidEndereco As String
    ''' <summary>
    ''' Running total moved from reserves into the picking during one fnAbastecer call. It is reset
    ''' to 0 before each reserve loop.
    ''' </summary>
    Private Abastecimento As Double
    ''' <summary>
    ''' idendereco of the reserve row being processed. It is the origin passed to saida_endereco and
    ''' gravar_Ordem_Servico.
    ''' </summary>
    Private idendereco_1 As String
    ''' <summary>
    ''' fnAbastecer treats the value "-1" here as "no picking".
    ''' </summary>
    Private idEnderecoPicking As String
    ''' <summary>
    ''' rua through codfilial receive the picking row's columns in fnAbastecer, and montar_endereco
    ''' is called with them. deposito is later passed on to AtualizaEndereco and AtualizaPicking.
    ''' </summary>
    Private rua As Object
    Private predio As Object
    Private nivel As Object
    Private apto As Object
    Private deposito As Object
    Private ender As Object
    Private codfilial As Object
    ''' <summary>
    ''' Read when the module is first used. A missing "ConexaoMySql" entry makes the
    ''' ConnectionString access fail, and with it that first use of the module.
    ''' </summary>
    Public stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' Stored as a connection string entry but used as text: gravar_Ordem_Servico puts it in front
    ''' of the product table name as a schema prefix.
    ''' </summary>
    Public stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Public sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    ''' <summary>
    ''' "S" once fnAbastecer reads at least one reserve row in its current pass, "N" otherwise.
    ''' </summary>
    Private pulmaoencontrado As Object = "N"
    Private ExistePicking As Boolean = False

    'Função responsavel por consultar e caso exista separar saldo do picking de saida para o cliente
    'A variavel idendereco será o endereco destino. Onde o produto será separado.
    Public Function SaidaPicking(ByVal varEmpresa As String, ByVal varCodprod As String, ByVal varQuantidade As String, ByVal varIdendereco As String, ByVal varTipoOperacao As String, ByVal varNumTrans As String, ByVal vardata As String)

        ' Runs four steps in order, each on its own connection. It finds the product's picking
        ' address, subtracts the quantity from it, copies that address into a movend row, and adds
        ' an abastecimento_item row. The lookup asks for a ground-level (nivel 0) AP address
        ' outside areas Q, P, V and D. limit 1 keeps one row when several match; there is no ORDER
        ' BY deciding which one.
        Dim varComandoSQL As String = "select idendereco from fentania.endereco where codprod = @codprod and deposito = @deposito and tipoender = 'AP' and nivel = 0 and area not in ('Q','P','V','D') limit 1"
        Dim varComandoSQLUpdateEndere As String
        Dim varComandoSQLInsertmovend As String
        Dim rs As MySqlDataReader

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQL, conexaoMySql)
            ' The product code is searched with a leading "0", so "1234" is looked up as "01234".
            ' The abastecimento_item insert below stores the code as passed, without the prefix.
            comandoMySQl.Parameters.AddWithValue("@codprod", "0" + varCodprod)
            comandoMySQl.Parameters.AddWithValue("@deposito", varEmpresa)
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

            comandoMySQl.CommandTimeout = "10000"
            ' A row found here replaces varIdendereco for all three later steps. With no row, or
            ' when the query fails, the caller's idendereco is used. varIdendereco is ByVal, so
            ' the caller's own variable never changes.
            While rs.Read
                varIdendereco = rs.Item("idendereco")

            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try

        'Update no endereco
        Try

            ' Subtracts the rounded quantity and stamps dtultalter. ifnull makes an empty qt count
            ' as 0, and round(...,0) keeps the stored quantity whole.
            varComandoSQLUpdateEndere = "update fentania.endereco set 
                    qt =  round(ifnull(qt,0)-@quantidade,0), dtultalter = sysdate() 
                    where idendereco    = @idendereco"

            Dim conexaoMySqlColetaAuxiliar As MySqlConnection
            Dim comandoMySQlColetaAuxiliar As MySqlCommand

            ' Uses its own local connection and command rather than the module fields.
            conexaoMySqlColetaAuxiliar = New MySqlConnection(stringConexao)
            comandoMySQlColetaAuxiliar = New MySqlCommand(varComandoSQLUpdateEndere, conexaoMySqlColetaAuxiliar)
            ' CDbl reads the text with the current culture's separators, then Math.Round rounds to
            ' the nearest whole number, sending halves to the even neighbour: 12.6 becomes 13, 2.5
            ' becomes 2 and 3.5 becomes 4. The result is sent as text. The same conversion is
            ' repeated for every quantity in this function.
            comandoMySQlColetaAuxiliar.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(varQuantidade))))
            comandoMySQlColetaAuxiliar.Parameters.AddWithValue("@idendereco", varIdendereco)


            conexaoMySqlColetaAuxiliar.Close()
            conexaoMySqlColetaAuxiliar.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySqlColetaAuxiliar.Open()
            rs = comandoMySQlColetaAuxiliar.ExecuteReader

            comandoMySQlColetaAuxiliar.CommandTimeout = "10000"

            conexaoMySqlColetaAuxiliar.Close()
            conexaoMySqlColetaAuxiliar.Dispose()
            MySqlConnection.ClearAllPools()

        Catch ex As Exception
            ' The log goes to the executable's folder. With the "\Erro" prefix added below, the
            ' file name is ErroErroFuncaoSaidaPicking.txt. The True argument appends to the file,
            ' so earlier entries are kept. The local NomeArquivo shadows the module field of the
            ' same name.
            Dim NomeArquivo As String = "ErroFuncaoSaidaPicking"
            file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Erro" & NomeArquivo & ".txt", True)

            file.WriteLine("<<<< Inicio >>>>>" & Now)
            file.WriteLine("Erro update endereco: " & varIdendereco & "codprod: " & varCodprod & " - " & Now)
            file.WriteLine("String: " & varComandoSQLUpdateEndere)
            file.WriteLine("<<<< Fim >>>>>")
            file.Close()

        Finally

            If rs IsNot Nothing Then rs.Close()
            MySqlConnection.ClearAllPools()


        End Try

        'Insert no movend
        Try

            ' Copies deposito, codprod and location of the address into movend, with numero
            ' receiving apto as well. INSERT ... SELECT reads the endereco row by id, so an
            ' idendereco that matches no row inserts nothing and raises no error. The row is read
            ' after the update above, so it shows the address as it now stands.
            varComandoSQLInsertmovend = "insert into fentania.movend (deposito, 
                                                codprod, 
                                                rua, 
                                                predio, 
                                                nivel, 
                                                apto, 
                                                numero, 
                                                qt, 
                                                data, 
                                                codoper, 
                                                nomeusuario, 
                                                codendereco, 
                                                numordem, 
                                                hora, 
                                                minuto, 
                                                codoperador) 
                    SELECT  deposito, 
                            codprod, 
                            rua, 
                            predio, 
                            nivel, 
                            apto, 
                            apto, 
                            @quantidade quantidade, 
                            sysdate()DATA, @operacao operacao, 
                            @nomeusuario nomeusuario, 
                            @idendereco codendereco, 
                            @numtrans numtrans,
                            extract(hour from SYSDATE()),
                            extract(minute from SYSDATE()), @codoperador
                    FROM fentania.endereco WHERE idendereco = @idendereco"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsertmovend, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(varQuantidade))))
            comandoMySQl.Parameters.AddWithValue("@operacao", varTipoOperacao)
            ' nomeusuario takes the login's var_usuario, while codoperador takes var_cdusur. Both
            ' are converted to text, so Nothing becomes an empty string.
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", Convert.ToString(FrmLogin.var_usuario))
            comandoMySQl.Parameters.AddWithValue("@idendereco", varIdendereco)
            comandoMySQl.Parameters.AddWithValue("@numtrans", varNumTrans)
            comandoMySQl.Parameters.AddWithValue("@codoperador", Convert.ToString(FrmLogin.var_cdusur))


            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

            comandoMySQl.CommandTimeout = "10000"


        Catch ex As Exception
            MsgBox("Desculpe mas algo fiz errado." & ex.ToString)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try

        'Insert abastecimento item
        Try
            ' Records the taken quantity as a replenishment item. dhregistro is stamped by the
            ' database, and data_lista is the caller's vardata text as given.
            varComandoSQLInsertmovend = "insert into fentania.abastecimento_item (codprod, empresa, quantidade, idendereco, data_lista, dhregistro, codfunc, numtransacao) 
                    values (@codprod, @empresa, @quantidade, @idendereco, @data_lista, sysdate(), @codfunc, @numtransacao)"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsertmovend, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", varCodprod)
            comandoMySQl.Parameters.AddWithValue("@empresa", varEmpresa)
            comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(varQuantidade))))
            comandoMySQl.Parameters.AddWithValue("@idendereco", varIdendereco)
            comandoMySQl.Parameters.AddWithValue("@data_lista", vardata)
            comandoMySQl.Parameters.AddWithValue("@codfunc", Convert.ToString(FrmLogin.var_cdusur))
            comandoMySQl.Parameters.AddWithValue("@numtransacao", varNumTrans)


            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

            comandoMySQl.CommandTimeout = "10000"

        Catch ex As Exception
            MsgBox("Desculpe mas algo fiz errado." & ex.ToString)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try

    End Function

    ''' <summary>
    ''' Builds the printed address deposito.rua.predio.nivel.apto, each part zero-padded to 2, 4, 4,
    ''' 2 and 4 characters. deposito comes first even though it is the last parameter. For example,
    ''' montar_endereco("12","5","1","7","3") gives "03.0012.0005.01.0007". PadLeft never shortens,
    ''' so a five-digit rua such as "12345" is kept whole.
    ''' </summary>
    Function montar_endereco(ByVal rua As String, ByVal predio As String, ByVal nivel As String, ByVal apto As String, ByVal deposito As String)
        Dim endereco As String

        endereco = deposito.PadLeft(2, "0") & "." & rua.PadLeft(4, "0") & "." & predio.PadLeft(4, "0") & "." & nivel.PadLeft(2, "0") & "." & apto.PadLeft(4, "0")

        Return endereco

    End Function

    ''' <summary>
    ''' Refills a product's picking address from its reserve (AE) addresses. It finds the picking,
    ''' walks the reserves, and takes from each until necessidade is covered, then adds the total to
    ''' the picking. For every amount taken it records a movend row through saida_endereco, sets the
    ''' reserve's remaining qt through AtualizaEndereco, and writes a service order from the reserve
    ''' to the picking. It returns False when no picking is found.
    ''' </summary>
    Function fnAbastecer(ByVal necessidade As Decimal, ByVal varDeposito As String, ByVal varCodprod As String, ByVal varNumTrans As String)
        Dim varTipo As Boolean = True
        Dim varComandoSQLSelectLABEL As String
        Dim varComandoSQLSelect As String
        Dim varQtPicking As Object
        Dim varPickingEncontrado As String = "N"

        ' Picking lookup: an AP address of the product and deposito outside areas D, P, V and Q.
        ' Unlike SaidaPicking, there is no nivel filter and no "0" prefix on the code. limit 1
        ' returns at most one row.
        varComandoSQLSelect = "SELECT rua, predio, nivel, apto, qt, '' enderecos, idendereco, deposito, codfilial
                                              FROM fentania.endereco
                                             WHERE     AREA NOT IN ('D', 'P', 'V', 'Q')
                                                   AND deposito = @deposito
                                                   AND tipoender = 'AP'
                                                   AND codprod = @codprod
                                                   limit 1"

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLSelect, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@deposito", varDeposito)
            comandoMySQl.Parameters.AddWithValue("@codprod", varCodprod)
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            ' Each row read overwrites the module fields rua, predio, nivel, apto, deposito,
            ' NovoidEndereco and codfilial, so later steps use the last row read.
            While leitorDataReader.Read

                rua = leitorDataReader.Item("rua")
                predio = leitorDataReader.Item("predio")
                nivel = leitorDataReader.Item("nivel")
                apto = leitorDataReader.Item("apto")
                deposito = leitorDataReader.Item("deposito")
                varQtPicking = leitorDataReader.Item("qt").ToString
                NovoidEndereco = leitorDataReader.Item("idendereco")
                codfilial = leitorDataReader.Item("codfilial")
                EnderecoCompleto = montar_endereco(rua, predio, nivel, apto, deposito)
                ' Once a row is read, the flag becomes "S" unless idEnderecoPicking holds "-1". An
                ' unset String field is Nothing, which Visual Basic compares as an empty string,
                ' so it differs from "-1". With no row the flag stays "N".
                If idEnderecoPicking <> "-1" Then
                    varPickingEncontrado = "S"
                Else
                    varPickingEncontrado = "N"
                End If
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
            FrmEnderecamento.Gravar_log("ErroSelect_Abastecer" & varComandoSQLSelect, ex.ToString)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try
        ' A failed picking query also leaves the flag at "N", so that case ends here with False
        ' too.
        If varPickingEncontrado = "N" Then
            MsgBox("Produto sem Picking, Operação Cancelada")
            Return False

        Else

            Try

                ' Reserve lookup: AE addresses of the product in the same deposito with qt above
                ' zero, outside areas P and D. Ordering by dtval and then dtultalter makes the
                ' earliest expiry date go first; among equal dates, the earliest change goes
                ' first.
                varComandoSQLSelectLABEL = "SELECT   DEPOSITO,
                                                     RUA,
                                                     PREDIO,
                                                     NIVEL,
                                                     APTO,
                                                     TIPOENDER,
                                                     TIPOPAL,
                                                     BLOQUEIO,
                                                     SITUACAO,
                                                     CODPROD,
                                                     QT,
                                                     DTVAL,
                                                     CODARMAZENAGEM,
                                                     CODESTRUTURA,
                                                     QTBLOQUEADA,
                                                     DTULTALTER,
                                                     CODFUNCULTALTER,
                                                     PCKROTATIVO, idendereco, codfilial
                                                FROM fentania.ENDERECO
                                               WHERE CODPROD = @codprod AND TIPOENDER = 'AE' AND QT > 0 and area not in ('P','D') and deposito = @deposito
                                            ORDER BY dtval, dtultalter"


                conexaoMySql = New MySqlConnection(stringConexao)

                comandoMySQl = New MySqlCommand(varComandoSQLSelectLABEL, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@codprod", varCodprod)
                comandoMySQl.Parameters.AddWithValue("@deposito", varDeposito)
                comandoMySQl.CommandTimeout = "10000"
                conexaoMySql.Close()
                conexaoMySql.Dispose()
                MySqlConnection.ClearAllPools()
                conexaoMySql.Open()
                ' The reserve reader stays open in the module field leitorDataReader while the
                ' loop calls helpers. AtualizaEndereco, saida_endereco and gravar_Ordem_Servico
                ' use their own local readers, so they leave it intact. entrada_endereco,
                ' GeraMovimentacao, retorna_transacao and consulta_area reassign this field and
                ' would replace it. Closing it closes its connection too.
                leitorDataReader = comandoMySQl.ExecuteReader(CommandBehavior.CloseConnection)
                ' Reset for each call, so "S" after the loop means this pass read at least one
                ' reserve row.
                pulmaoencontrado = "N"
                CAPACIDADEPICKING = necessidade 'Gravar numa variavel global para verificar ao final da rotina se o picking ficou abastecido

                ' The loop below compares necessidade with this running total to know what is
                ' still missing.
                Abastecimento = 0
                'Verificar se a capacidade do picking não é maior que a quantidade encontrada no pulmão, então percorrer todos os pulmaos disponiveis para atender a capacidade

                While leitorDataReader.Read

                    pulmaoencontrado = "S"
                    ' The positional reads follow the SELECT column list: 0 is DEPOSITO, through
                    ' 11, which is DTVAL. Reordering or inserting columns in that list shifts
                    ' every index here.
                    nDeposito = leitorDataReader.Item(0).ToString
                    nRua = leitorDataReader.Item(1).ToString
                    nPredio = leitorDataReader.Item(2).ToString
                    nNivel = leitorDataReader.Item(3).ToString
                    nApto = leitorDataReader.Item(4).ToString
                    nTipoender = leitorDataReader.Item(5).ToString
                    nTipopal = leitorDataReader.Item(6).ToString
                    nBloqueio = leitorDataReader.Item(7).ToString
                    nSituacao = leitorDataReader.Item(8).ToString
                    nCodprod = leitorDataReader.Item(9).ToString
                    nQt = leitorDataReader.Item(10).ToString
                    nDtval = leitorDataReader.Item(11).ToString
                    idendereco_1 = leitorDataReader.Item("idendereco").ToString

                    codfilial = leitorDataReader.Item("codfilial").ToString


                    ' Once the need is covered, the remaining reserve rows are still read but left
                    ' untouched.
                    If necessidade <= Abastecimento Then

                        Continue While
                    Else

                        ' This compares against what is still missing. nQt is text and is
                        ' converted for the comparison.
                        If necessidade - Abastecimento <> nQt Then 'somente se a Necessidade for diferente ao saldo do pulmão lido, serao feitas estas operacoes, pois se forem iguais nao necessita fazer alteracao na capacidade de abastecimento do picking

                            ' Partial take: the reserve holds more than is missing. Example: need
                            ' 100, already moved 80, reserve holds 40. The remainder is 20, which
                            ' is below 40. The reserve is set to 40 − 20 = 20, and a movement and
                            ' an order for 20 are written. The total reaches 100.
                            If necessidade - Abastecimento < CDbl(nQt) Then 'Se a capacidade for menor que a quantidade do endereço, será retirado de apenas uma endereço e em apenas um ciclo a quantidade do picking

                                ' AtualizaEndereco is called twice here with the same value. The
                                ' reserve keeps its codprod, so the second update matches the same
                                ' row and writes the same quantity.
                                AtualizaEndereco(nQt - (necessidade - Abastecimento), deposito, False)
                                ' The "N" argument makes saida_endereco write only the movement
                                ' row. The reserve's new quantity is set by AtualizaEndereco
                                ' instead.
                                saida_endereco(idendereco_1, necessidade - Abastecimento, "SA", "N")
                                Dim varResto As Double
                                varResto = necessidade - Abastecimento
                                AtualizaEndereco(nQt - varResto, deposito, False)
                                ' The order runs from the reserve (idendereco_1) to the picking
                                ' found earlier (NovoidEndereco) and carries the caller's
                                ' transaction number.
                                gravar_Ordem_Servico(idendereco_1, NovoidEndereco, varResto, varNumTrans)
                                Abastecimento = Abastecimento + varResto
                            Else

                                'Se a capacidade for maior que a quantidade do Pulmão deverá ler o pulmão até que atinja o saldo da capacidade

                                If CDbl(Abastecimento + nQt) > CAPACIDADEPICKING Then

                                    Dim varResto As Double
                                    varResto = necessidade - Abastecimento
                                    AtualizaEndereco(nQt - varResto, deposito, False)
                                    saida_endereco(idendereco_1, varResto, "SA", "N")

                                    gravar_Ordem_Servico(idendereco_1, NovoidEndereco, varResto, varNumTrans)
                                    Abastecimento = Abastecimento + varResto

                                Else

                                    ' Whole take: the reserve holds less than is missing. Example:
                                    ' need 100, nothing moved yet, reserve holds 30. The full 30
                                    ' is moved, the reserve is released, and the total becomes 30.
                                    ' The next row covers the remaining 70.
                                    Abastecimento = Abastecimento + nQt
                                    ' The movement is recorded while the reserve still holds the
                                    ' product; releasing it sets its codprod to 0.
                                    saida_endereco(idendereco_1, nQt, "SA", "N")
                                    AtualizaEndereco(nQt, deposito, True)
                                    ' The reserve was released just before this call, so its
                                    ' codprod is already 0. gravar_Ordem_Servico uses the product
                                    ' code it reads from the picking destination.
                                    gravar_Ordem_Servico(idendereco_1, NovoidEndereco, nQt, varNumTrans)

                                End If

                            End If
                        Else


                            'consumir o saldo do pulmao para o picking, perfeito deve zerar o pulmão
                            Abastecimento = Abastecimento + nQt
                            ' Exact take: the reserve holds exactly what is missing, say 20 and
                            ' 20. The reserve is emptied and released, and the total reaches
                            ' necessidade exactly. The movement is written before the release, as
                            ' in the branch above.
                            saida_endereco(idendereco_1, nQt, "SA", "N")
                            AtualizaEndereco(nQt, deposito, True)
                            gravar_Ordem_Servico(idendereco_1, NovoidEndereco, nQt, varNumTrans)
                        End If
                    End If


                End While

            Catch ex As Exception
                MsgBox("erro:" & ex.ToString)
            Finally
                ' The reader was opened with CommandBehavior.CloseConnection, so closing it also
                ' closes its connection.
                If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            End Try

            ' Adds the whole total to the picking once, after the loop. With no reserve rows the
            ' total is 0, and the picking's qt is increased by 0. If the loop stops on an error,
            ' the amounts already moved are still added.
            AtualizaPicking(Abastecimento, deposito, True, NovoidEndereco)


        End If

    End Function

    ''' <summary>
    ''' Adds sQuantidade to the qt of the address identified by idendereco, with an empty qt
    ''' counting as 0. Only idendereco selects the row.
    ''' </summary>
    Public Function AtualizaPicking(ByVal sQuantidade As Double, ByVal sDeposito As Double, ByVal Zerar As Boolean, ByVal idendereco As String)
        Dim varComandoSQL As String
        Dim rs As Object

        varComandoSQL = "UPDATE fentania.ENDERECO SET"

        ' The amount goes into the SQL text instead of a parameter. A whole total of 100 gives "
        ' Qt = ifnull(qt,0) + 100".
        varComandoSQL = varComandoSQL & " Qt = ifnull(qt,0) + " & sQuantidade

        Try

            varComandoSQL = varComandoSQL & " where idendereco = @idendereco"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQL, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)

            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

        Catch ex As Exception
            ' The message shows the statement text, including the amount that was concatenated
            ' into it.
            MsgBox("Erro ao atualizar endereco" & varComandoSQL)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try

    End Function
    'Function para retornar transacao passando como parametro a sequencia no sistema
    Public Function retorna_transacao(ByVal campo As String)
        ' Returns the next number of the sequence named by campo, taken from the database's
        ' nextval function. If several rows came back, the last one read would win. On failure the
        ' message is shown and the result is Nothing.
        Dim comandoSQLTransacoes As String
        Dim varTransacao As Object

        comandoSQLTransacoes = "SELECT nextval(@campo) as NUMTRANS"
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(comandoSQLTransacoes, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@campo", campo)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            While leitorDataReader.Read

                varTransacao = leitorDataReader.Item("NUMTRANS")
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            ' Assigning to the function name inside Finally sets the return value whether the
            ' query succeeded or failed.
            retorna_transacao = varTransacao

        End Try

    End Function

    ''' <summary>
    ''' Records an outgoing movement for an address. When atualizaendereco is "S", it first
    ''' subtracts the rounded quantity from that address's qt. Any other value, such as the "N"
    ''' passed by fnAbastecer, skips the update, and only the movend row is written.
    ''' </summary>
    Public Function saida_endereco(ByVal idendereco As String, ByVal quantidade As String, ByVal tipomovimento As String, ByVal atualizaendereco As String)

        Dim varComandoSQLInsertMovEnd As String
        Dim varComandoSQLUpdateEndere As String
        Dim vardata As Object
        Dim rs As Object

        'Update no endereco
        If atualizaendereco = "S" Then
            Try

                varComandoSQLUpdateEndere = "update fentania.endereco set 
                    qt =  round(ifnull(qt,0)-@quantidade,0), dtultalter = sysdate() 
                    where idendereco    = @idendereco"
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(varComandoSQLUpdateEndere, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(quantidade))))
                comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)


                conexaoMySql.Close()
                conexaoMySql.Dispose()
                MySqlConnection.ClearAllPools()
                conexaoMySql.Open()
                rs = comandoMySQl.ExecuteReader


            Catch ex As Exception
                ' The appended log file is ErroErroAtualizarEndereco.txt in the executable's
                ' folder.
                Dim NomeArquivo As String = "ErroAtualizarEndereco"
                file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Erro" & NomeArquivo & ".txt", True)

                file.WriteLine("Erro update endereco: " & vardata & "Coleta: " & varComandoSQLUpdateEndere & " - " & Now)
                file.Close()

            Finally

                If rs IsNot Nothing Then rs.Close()
                conexaoMySql.Close()
                conexaoMySql.Dispose()
                MySqlConnection.ClearAllPools()


            End Try
        End If

        'Insert no movend
        Try

            ' The movend row copies deposito, codprod and location from endereco at the moment of
            ' the insert, with numero and apto both taking apto. Unlike entrada_endereco and
            ' fnMovEnd, this insert writes no hora and minuto.
            varComandoSQLInsertMovEnd = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, apto, qt, data, codoper, nomeusuario, codendereco) 
                    SELECT deposito, codprod, rua, predio, nivel, apto, apto, @quantidade quantidade, sysdate()DATA, @operacao operacao, @nomeusuario nomeusuario, @idendereco codendereco FROM fentania.endereco WHERE idendereco = @idendereco"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsertMovEnd, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(quantidade))))
            comandoMySQl.Parameters.AddWithValue("@operacao", tipomovimento)
            ' The user name comes from the login form's var_usuario. The operation code is the
            ' caller's tipomovimento, such as "SA".
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", Convert.ToString(FrmLogin.var_usuario))
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)


            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader


        Catch ex As Exception
            MsgBox("Erro Função saida endereco")
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try


    End Function


    ''' <summary>
    ''' Counterpart for incoming stock. It adds the rounded quantity to the address, marks situacao
    ''' 'O' and sets codprod to varCodprod, then writes a movend row stamped with hour and minute.
    ''' The update runs first, so the movement carries the new codprod. An address released by
    ''' AtualizaEndereco (codprod 0, situacao 'L') becomes occupied again this way.
    ''' </summary>
    Function entrada_endereco(ByVal idendereco As String, ByVal quantidade As String, ByVal tipomovimento As String, ByVal varCodprod As String)

        Dim varComandoSQLInsertMovEnd As String
        Dim varComandoSQLUpdateEndere As String
        Dim vardata As Object

        Try

            ' Example: the address has qt empty and the quantity is 7.4. The client rounds it to
            ' 7, ifnull turns the empty qt into 0, and 7 is stored.
            varComandoSQLUpdateEndere = "update fentania.endereco set situacao = 'O', codprod = @codprod,
                    qt =  round(ifnull(qt,0)+@quantidade,0), dtultalter = sysdate() 
                    where idendereco    = @idendereco"


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLUpdateEndere, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", varCodprod)
            comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(quantidade))))
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)


            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader


        Catch ex As Exception
            ' Logged to ErroErroAtualizarEndereco3.txt, separate from saida_endereco's log file.
            Dim NomeArquivo As String = "ErroAtualizarEndereco3"
            file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Erro" & NomeArquivo & ".txt", True)

            file.WriteLine("Erro update endereco: " & vardata & "Coleta: " & varComandoSQLUpdateEndere & " - " & Now)
            file.Close()

        Finally

            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()


        End Try

        'Insert no movend
        Try

            varComandoSQLInsertMovEnd = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, apto, qt, data, codoper, nomeusuario, codendereco, hora, minuto) 
                    SELECT deposito, 
                            codprod, 
                            rua, 
                            predio, 
                            nivel, 
                            apto, 
                            apto,
                            @quantidade quantidade, 
                            sysdate()DATA,
                            @operacao operacao, 
                            @nomeusuario nomeusuario, 
                            @idendereco codendereco, 
                            extract(hour from SYSDATE()),
                            extract(minute from SYSDATE()) 
                            FROM fentania.endereco WHERE idendereco = @idendereco"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsertMovEnd, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(quantidade))))
            comandoMySQl.Parameters.AddWithValue("@operacao", tipomovimento)
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", Convert.ToString(FrmLogin.var_usuario))
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)


            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader


        Catch ex As Exception
            MsgBox("Erro função entrada endereco")
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try


    End Function
    'Function para atualizar a posicao do endereco no qual pode estar sendo usado para picking e que deve se manter com sua carga
    'já reposta.
    Public Function AtualizaEndereco(ByVal sQuantidade As Double, ByVal sDeposito As Double, ByVal Zerar As Boolean)
        Dim varComandoSQL As String
        Dim rs As Object

        varComandoSQL = "UPDATE fentania.ENDERECO SET"

        If Zerar = True Then
            varComandoSQL = varComandoSQL & " QT = 0, CODPROD = 0, DTVAL = NULL, SITUACAO = 'L' "
        Else
            ' The reserve is left with the quantity fnAbastecer passes, what it held less what
            ' was taken. The amount is written into the SQL text through a current-culture
            ' conversion, so only whole numbers give the same statement in every culture; 70
            ' gives " Qt = 70".
            varComandoSQL = varComandoSQL & " Qt = " & sQuantidade
        End If
        Try
            ' codprod is part of the match, so once a row has been released (codprod 0), later
            ' calls with the old nCodprod find no row and change nothing.
            varComandoSQL = varComandoSQL & " where rua = @rua and predio = @predio and nivel = @nivel and apto = @apto and codprod = @codprod and deposito = @deposito "

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQL, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(nRua))
            comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(nPredio))
            comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nNivel))
            comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(nApto))
            comandoMySQl.Parameters.AddWithValue("@codprod", Convert.ToString(nCodprod))
            comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(nDeposito))

            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

        Catch ex As Exception
            MsgBox("Erro ao atualizar endereco")
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try

    End Function
    'Gravar na tabela de movimentacao do Coletor movimentacao endereco

    Public Function GeraMovimentacao(ByVal gmOperacao As String, ByVal gmCodprod As String, ByVal gmQt As Double, ByVal gmDeposito As Double, ByVal gmRua As Double, ByVal gmPredio As Double, ByVal gmNivel As Double, ByVal gmApto As Double, ByVal gmPicking As Boolean, ByVal gmEmbalagem As String, ByVal gmUnidade As String, ByVal gmOrdem As Double, ByVal gmCodFab As String, ByVal qtvoltar As Decimal)
        Dim varDeposititoD As Object
        Dim varRuaD As Object
        Dim varPredioD As Object
        Dim varNivelD As Object
        Dim varAptoD As Object
        '###########################################################################################################################
        'Inserir a movimentacão na tabela movimentacao para o coletor ler
        Dim varComandoSQLInsert As Object = "INSERT
                          INTO FENTANIA.MOVIMENTACAOENDERECO (NUMTRANS,
                                                            DATA,
                                                            HORA,
                                                            MINUTO,
                                                            CODOPER,
                                                            CODPROD,
                                                            QT,
                                                            DEPOSITO,
                                                            RUA,
                                                            PREDIO,
                                                            NIVEL,
                                                            APTO,
                                                            DEPOSITOD,
                                                            RUAD,
                                                            PREDIOD,
                                                            NIVELD,
                                                            APTOD,
                                                            NUMORDEM,
                                                            NOMEUSUARIO,
                                                            QTVOLTAR
                                                           )
                        VALUES (
                                  @numtrans,
                                  SYSDATE(),
                                  extract(hour from SYSDATE()),
                                  extract(minute from SYSDATE()),
                                  @codoper,
                                  @codprod,
                                    @qt,
                                    @deposito,
                                    @rua,
                                    @predio,
                                    @nivel,
                                    @apto,
                                    @depositod,
                                    @ruad,
                                    @prediod,
                                    @niveld,
                                    @aptod,
                                    @numordem,
                                    @nomeusuario,
                                    @qtvoltar)"


        '##########################################################################################################################
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsert, conexaoMySql)
            ' NUMTRANS and NUMORDEM both come from the module field numerotransacao, not from a
            ' parameter.
            comandoMySQl.Parameters.AddWithValue("@numtrans", CStr(numerotransacao))
            comandoMySQl.Parameters.AddWithValue("@codoper", gmOperacao)
            comandoMySQl.Parameters.AddWithValue("@codprod", gmCodprod)
            ' CStr formats these Double values with the current culture, so the decimal separator
            ' in the text follows the machine's settings.
            comandoMySQl.Parameters.AddWithValue("@qt", CStr(gmQt))
            comandoMySQl.Parameters.AddWithValue("@deposito", CStr(gmDeposito))
            comandoMySQl.Parameters.AddWithValue("@rua", CStr(gmRua))
            comandoMySQl.Parameters.AddWithValue("@predio", CStr(gmPredio))
            comandoMySQl.Parameters.AddWithValue("@nivel", CStr(gmNivel))
            comandoMySQl.Parameters.AddWithValue("@apto", CStr(gmApto))
            comandoMySQl.Parameters.AddWithValue("@depositod", Convert.ToString(varDeposititoD))
            comandoMySQl.Parameters.AddWithValue("@ruad", Convert.ToString(varRuaD))
            comandoMySQl.Parameters.AddWithValue("@prediod", Convert.ToString(varPredioD))
            comandoMySQl.Parameters.AddWithValue("@niveld", Convert.ToString(varNivelD))
            comandoMySQl.Parameters.AddWithValue("@aptod", Convert.ToString(varAptoD))
            comandoMySQl.Parameters.AddWithValue("@numordem", CStr(numerotransacao))
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", Convert.ToString(FrmLogin.var_usuario))
            comandoMySQl.Parameters.AddWithValue("@qtvoltar", CStr(qtvoltar))

            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            comandoMySQl.CommandTimeout = "10000"

            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        Catch ex As Exception
            MsgBox("erro ao inserir movimentacao")

        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()

        End Try

    End Function

    ''' <summary>
    ''' Creates one service order moving varQuantidade from id_origem to id_Destino. It reads both
    ''' addresses, looks up the product description and package, then inserts an ordemservico row of
    ''' type 'Saida Abastecimento' with priority 1. Each of the four steps has its own connection. A
    ''' failed read leaves its values Nothing, they are sent as empty strings, and the insert still
    ''' runs.
    ''' </summary>
    Public Function gravar_Ordem_Servico(ByVal id_origem As String, ByVal id_Destino As String, ByVal varQuantidade As String, ByVal varnumtransacao As String)

        Dim varDeposito As Object
        Dim varRua As Object, varRuaDestino As Object
        Dim varPredio As Object, varPredioDestino As Object
        Dim varNivel As Object, varNivelDestino As Object
        Dim varApto As Object, varAptoDestino As Object
        Dim varCodProdD As Object
        Dim varComandoSQL_select_origem As Object
        Dim comandoSQLInsertEnderecamento As Object
        Dim rs As MySqlDataReader
        Dim varCooDeposotoD As Object
        Dim varcodfilial As Object
        Dim varcodfilialD As Object
        'Pegar a origem
        varComandoSQL_select_origem = "select deposito, rua, predio, nivel, apto, codprod, codfilial from fentania.endereco where idendereco = @idendereco"
        ' Same statement text as the origin query; only the id bound to it differs.
        Dim varComandoSQL_select_destino = "select deposito, rua, predio, nivel, apto, codprod, codfilial from fentania.endereco where idendereco = @idendereco"
        Try

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQL_select_origem, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@idendereco", id_origem)
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

            comandoMySQl.CommandTimeout = "10000"

            ' Each row overwrites the origin values, so the last row read wins.
            While rs.Read

                varRua = rs.Item("rua")
                varPredio = rs.Item("predio")
                varNivel = rs.Item("nivel")
                varApto = rs.Item("apto")
                varDeposito = rs.Item("deposito")
                varCodProdD = rs.Item("codprod")
                varcodfilial = rs.Item("codfilial")

            End While


        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try
        'Pegar o destino
        Try

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQL_select_destino, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@idendereco", id_Destino)
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()

            comandoMySQl.CommandTimeout = "10000"
            rs = comandoMySQl.ExecuteReader

            While rs.Read

                varRuaDestino = rs.Item("rua")
                varPredioDestino = rs.Item("predio")
                varNivelDestino = rs.Item("nivel")
                varAptoDestino = rs.Item("apto")
                varCooDeposotoD = rs.Item("deposito")
                ' Overwrites the product code read from the origin. When the origin reserve was
                ' released before this call (codprod 0), the picking's code is the one that
                ' reaches the description lookup and the order.
                varCodProdD = rs.Item("codprod")
                varcodfilialD = rs.Item("codfilial")

            End While


        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try

        'Pegar a descricao do produto
        Dim varSql As String = "SELECT es1_desc descricao, es1_embalagem embalagem
                                    FROM " & stringTipoBanco & ".es1p
                                    WHERE  es1_cod= @codprod"

        ' The product query reads from a schema named by the TipoBanco configuration value, and
        ' the code gets a leading "0", as in SaidaPicking.
        Dim varCount As Decimal = 0
        Dim varDescricao As Object
        Dim varEmbalagem As Object
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varSql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", "0" & varCodProdD)
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()

            ' Timeout in seconds for this lookup and for the insert below.
            comandoMySQl.CommandTimeout = "360"
            rs = comandoMySQl.ExecuteReader

            While rs.Read
                varCount = varCount + 1
                varDescricao = rs.Item("descricao")
                varEmbalagem = rs.Item("embalagem")
            End While

        Catch ex As Exception

        Finally
            ' The Catch above is empty, so a failed lookup leaves description and package empty
            ' without any message, and the order is written anyway.
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try

        Try
            ' The same transaction number fills numabastecimento and numordem. Date and tipo are
            ' set in the statement itself.
            comandoSQLInsertEnderecamento = "insert into fentania.ordemservico (codprod, 
                                            descricao, 
                                            qt, 
                                            deposito, 
                                            rua, 
                                            predio, 
                                            nivel, 
                                            apto, 
                                            idendereco, 
                                            depositod, 
                                            ruad, 
                                            prediod, 
                                            niveld, 
                                            aptod, 
                                            idenderecod, 
                                            tipo, 
                                            numabastecimento,
                                            numordem,
                                            data, 
                                            codfuncionario, 
                                            prioridade, embalagem, codfilial) 
                                    values (@codprod, 
                                            @descricao, 
                                            @qt, 
                                            @deposito, @rua,@predio,@nivel,@apto,
                                            @idendereco, 
                                            @depositod, @ruad,@prediod,@niveld,@aptod,
                                            @idenderecod, 
                                            'Saida Abastecimento', 
                                            @numtransacao, 
                                            @numtransacao,
                                            sysdate(), 
                                            @codfuncionario, 
                                            1, @embalagem, @codfilial)"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(comandoSQLInsertEnderecamento, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", Convert.ToString(varCodProdD))
            comandoMySQl.Parameters.AddWithValue("@descricao", Convert.ToString(varDescricao))
            ' Turns a decimal comma into a point: "12,5" becomes "12.5". fnAbastecer passes Double
            ' values, which reach this String parameter as text formatted with the current
            ' culture.
            comandoMySQl.Parameters.AddWithValue("@qt", varQuantidade.Replace(",", "."))
            comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(varDeposito))
            comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(varRua))
            comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(varPredio))
            comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(varNivel))
            comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(varApto))
            comandoMySQl.Parameters.AddWithValue("@idendereco", id_origem)
            comandoMySQl.Parameters.AddWithValue("@depositod", Convert.ToString(varCooDeposotoD))
            comandoMySQl.Parameters.AddWithValue("@ruad", Convert.ToString(varRuaDestino))
            comandoMySQl.Parameters.AddWithValue("@prediod", Convert.ToString(varPredioDestino))
            comandoMySQl.Parameters.AddWithValue("@niveld", Convert.ToString(varNivelDestino))
            comandoMySQl.Parameters.AddWithValue("@aptod", Convert.ToString(varAptoDestino))
            comandoMySQl.Parameters.AddWithValue("@idenderecod", id_Destino)
            comandoMySQl.Parameters.AddWithValue("@numtransacao", varnumtransacao)
            comandoMySQl.Parameters.AddWithValue("@codfuncionario", Convert.ToString(FrmLogin.var_cdusur))
            comandoMySQl.Parameters.AddWithValue("@embalagem", Convert.ToString(varEmbalagem))
            ' codfilial comes from the origin address read above.
            comandoMySQl.Parameters.AddWithValue("@codfilial", Convert.ToString(varcodfilial))
            comandoMySQl.CommandTimeout = "360"
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            comandoMySQl.CommandTimeout = "360"
            rs = comandoMySQl.ExecuteReader

        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try

    End Function

    'FUnçao responsavel por gravar na tabela de movimentação de endereço
    Public Function fnMovEnd(ByVal idendereco As String, ByVal quantidade As String, ByVal tipomovimento As String, ByVal operador As String, ByVal NUMTRANS As String)
        Dim varComandoSQLInsert As Object
        Dim rs As MySqlDataReader

        Try
            ' Like the other movend inserts, this copies location and codprod from the endereco
            ' row. An idendereco with no row inserts nothing.
            varComandoSQLInsert = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero,apto, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  deposito, 
                            codprod, 
                            rua, 
                            predio, 
                            nivel, 
                            apto, 
                            apto,
                            @quantidade quantidade, 
                            sysdate()DATA, 
                            @operacao operacao, 
                            @nomeusuario nomeusuario, 
                            @idendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @idendereco"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsert, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@quantidade", CStr(Math.Round(CDbl(quantidade))))
            comandoMySQl.Parameters.AddWithValue("@operacao", tipomovimento)
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", operador)
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)
            comandoMySQl.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
            comandoMySQl.Parameters.AddWithValue("@numtrans", NUMTRANS)

            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

        Catch ex As Exception
            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN")
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try

    End Function
    ''' <summary>
    ''' Writes a product-level movement in two inserts: movimentacao, which gets status, routine and
    ''' machine name, and movend, which gets no location columns. codfilial is fixed at 1 in both.
    ''' Each insert is tried separately, so the second runs even when the first fails.
    ''' </summary>
    Public Function fnMovimentacao(ByVal codprod As String, ByVal codoper As String, ByVal qt As String, ByVal status As String, ByVal numtransacao As String, ByVal rotina As String)
        Dim varComandoSQLInsert As Object
        Dim rs As MySqlDataReader
        ' False when either insert failed, so the caller can keep what it was posting.
        Dim gravou As Boolean = True

        ' host is filled by a DNS lookup of the local host name. The machine name sent as
        ' equiplanc comes from Environment.MachineName.
        Dim host As System.Net.IPHostEntry
        Dim myNetBIOSname As String
        'Obtém o objeto IPHostEntry usando o método GetHostEntry do host local
        host = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        'Obtém o nome NetBIOS do applicationsdomain local.
        myNetBIOSname = Environment.MachineName

        Try
            varComandoSQLInsert = "insert into fentania.movimentacao (dtmov, codprod, codoper, qt, STATUS, horalanc, minutolanc, rotinalanc, equiplanc, funclanc, numtransent, codfilial) values
                                                      (sysdate(), 
                                                        @codprod,
                                                        @codoper,
                                                        @qt, 
                                                        @status, 
                                                        extract(hour  from sysdate()),
                                                        extract(minute from sysdate()), @rotina, @equiplanc, @funclanc, @numtransent,1)"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsert, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
            comandoMySQl.Parameters.AddWithValue("@codoper", codoper)
            ' Quantity is rounded to whole units, as in the other movement writers.
            comandoMySQl.Parameters.AddWithValue("@qt", CStr(Math.Round(CDbl(qt))))
            comandoMySQl.Parameters.AddWithValue("@status", status)
            comandoMySQl.Parameters.AddWithValue("@rotina", rotina)
            comandoMySQl.Parameters.AddWithValue("@equiplanc", myNetBIOSname)
            comandoMySQl.Parameters.AddWithValue("@funclanc", Convert.ToString(FrmLogin.var_cdusur))
            comandoMySQl.Parameters.AddWithValue("@numtransent", numtransacao)
            comandoMySQl.CommandTimeout = "360"
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

        Catch ex As Exception
            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN")
            gravou = False
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try

        Try
            varComandoSQLInsert = "insert into fentania.movend (data, codprod, codoper, qt, hora, minuto,  nomeusuario, numtransent, codfilial) values
                                                      (sysdate(), 
                                                        @codprod,
                                                        @codoper,
                                                        @qt, 
                                                        extract(hour  from sysdate()),
                                                        extract(minute from sysdate()), @nomeusuario, @numtransent,1)"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(varComandoSQLInsert, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
            comandoMySQl.Parameters.AddWithValue("@codoper", codoper)
            comandoMySQl.Parameters.AddWithValue("@qt", CStr(Math.Round(CDbl(qt))))
            ' Here nomeusuario receives the user code var_cdusur, while saida_endereco and
            ' entrada_endereco store var_usuario in the same column.
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", Convert.ToString(FrmLogin.var_cdusur))
            comandoMySQl.Parameters.AddWithValue("@numtransent", numtransacao)
            comandoMySQl.CommandTimeout = "360"
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            conexaoMySql.Open()
            rs = comandoMySQl.ExecuteReader

        Catch ex As Exception
            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN" & ex.ToString)
            gravou = False
        Finally
            If rs IsNot Nothing Then rs.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try
        Return gravou

    End Function
    ''' <summary>
    ''' Loads a product's logistics settings into FrmEnderecamento. It reads wmsarea and wmsselecao
    ''' from dados_logisticos2 for codprod and codfilial = empresa, then reads exibirnaetiqueta for
    ''' that area from tipoarea. It returns True after the second query runs and False if either
    ''' query fails. On failure, FrmEnderecamento.TextBox1 shows a step code of 17 or 18 followed by
    ''' the SQL.
    ''' </summary>
    Public Function consulta_area(ByVal codprod As String, ByVal empresa As String)
        Dim sql As String
        Dim area As Object
        sql = "SELECT wmsarea, wmsselecao FROM fentania.dados_logisticos2 WHERE codprod = @codprod AND codfilial = @codfilial"

        Dim varcount As Decimal = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
            comandoMySQl.Parameters.AddWithValue("@codfilial", empresa)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            ' The last row read wins. With no row, the form fields keep their earlier values and
            ' area stays Nothing.
            While leitorDataReader.Read
                varcount = varcount + 1
                FrmEnderecamento.TipoArea = leitorDataReader.Item("wmsarea")
                FrmEnderecamento.EntraSelecao = leitorDataReader.Item("wmsselecao")
                area = leitorDataReader.Item("wmsarea")
            End While


        Catch ex As Exception
            ' Returning from the Catch still runs the Finally block, so the reader and connection
            ' are closed.
            FrmEnderecamento.TextBox1.Text = "17" & " " & sql
            Return False

        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()

        End Try

        '##################################################################
        'Consultar se area a exibir com descricao

        Try
            sql = "SELECT exibirnaetiqueta FROM fentania.tipoarea WHERE upper(area) = @area"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            ' area is sent as text, so Nothing becomes an empty string. FrmEnderecamento.exibir
            ' changes only when a tipoarea row matches.
            comandoMySQl.Parameters.AddWithValue("@area", Convert.ToString(area))
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            While leitorDataReader.Read
                varcount = varcount + 1
                FrmEnderecamento.exibir = leitorDataReader.Item("exibirnaetiqueta")
            End While
            ' True is returned even when no tipoarea row matched.
            Return True

        Catch ex As Exception
            FrmEnderecamento.TextBox1.Text = "18" & " " & sql
            Return False
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()

        End Try
    End Function

End Module
