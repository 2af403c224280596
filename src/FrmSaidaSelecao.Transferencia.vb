' Moves a requested quantity of one product out of the address in txt_idendereco_saida, with the
' destination and the movement codes chosen by txt_tipo_operacao. After the operator, quantity and
' balance checks, types 1 to 4 each find one destination address in fentania.endereco. Each then
' writes one exit, one entry, a printed volume and a service order, after taking a new
' numtransacao. Types 5 and 6 walk reserve rows in dtval order, writing an exit, order and volume
' per row while contQT grows toward the request, then write one picking entry for the total. The
' destination coordinates, NovoidEndereco, EnderecoCompleto and the n* row values are held outside
' this method and are overwritten here.
Imports MySql.Data.MySqlClient


Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one transfer per call. Every validation failure only shows a message, and sometimes
    ''' focuses a field, before any query runs, so nothing is written to the database on those
    ''' paths.
    ''' </summary>
    Public Sub transferir()
        ' The reserve loops keep their own reader: the helpers they call replace the form's.
        Dim conexaoMySql As MySqlConnection, leitorDataReader As MySqlDataReader

        ' Set by the type 1 and type 2 lookups. True means a usable destination row was read. It
        ' stays False when the query returns no row or throws before a row is read.
        Dim ProxMenor As Boolean = False

        ' Destination id read as text in types 1 and 2. In type 1 it is the picking id that
        ' receives the entry, and "-1" marks the aggregate's no-match row.
        Dim NovoEndereceDeposito As String

        ' Declared without a type, so these are Object. They take the coordinates of the last
        ' destination row read and feed montar_endereco and, in type 2, buscar_endereco.
        Dim novaRua, novoPredio, novoNivel, novoApto, novoDeposito

        ' Running total already moved by the type 5 and 6 loops. As a local Double it starts at 0
        ' on every call, so each transfer counts from zero.
        Dim contQT As Double

        ' Id of the reserve row being drained. It is the source of that row's exit and service
        ' order.
        Dim idEnderecoOrigem As String

        ' The checks run in this order and stop at the first failure: an empty operator, then an
        ' empty quantity, then a quantity not above zero.
        If txt_operador.TextLength = 0 Then
            MsgBox("Favor informar o operador", MsgBoxStyle.Critical, "Quantidade")
            txt_operador.Focus()
        ElseIf txt_qtsaida.TextLength = 0 Then
            MsgBox("Favor informar a quantidade correta", MsgBoxStyle.Critical, "Quantidade")
            txt_qtsaida.Focus()
        ElseIf CDbl(txt_qtsaida.Text) <= 0 Then
            MsgBox("Favor informar a quantidade correta", MsgBoxStyle.Critical, "Quantidade")
        Else

            ' With no operation type typed in, the method ends without any message or write.
            If txt_tipo_operacao.Text.Length > 0 Then

                ' This balance test is shared by every type. For example, a request of 12 against
                ' a txt_saldo of 10 stops here, before any query runs.
                If CDbl(txt_qtsaida.Text) > CDbl(txt_saldo.Text) Then
                    ' CInt uses banker's rounding for the shown balance, so 7.5 prints as 8 and
                    ' 6.5 as 6. The comparison above used the unrounded value.
                    MsgBox("Saldo Insuficiente para a saida, Saldo Atual:" & CInt(txt_saldo.Text), MsgBoxStyle.Critical, "Saldo Produto")
                    Exit Sub
                End If


                tentativas = 0

                'tipo operação 1 SAIDA VENDA DE PICKING !! CONSISTIDO
                If CDbl(txt_tipo_operacao.Text) = 1 Then
                    ' Looks for a picking (tipoender 'AP') address of this product in the chosen
                    ' deposito, outside areas P, V and D. COUNT(*) makes this an aggregate query,
                    ' so one row comes back even when nothing matches, and ifnull then gives that
                    ' row an id of -1.
                    Dim s = "SELECT rua, 
                                                   predio, 
                                                   nivel, 
                                                   apto, 
                                                   qt, codprod, COUNT(*) enderecos, ifnull(idendereco,-1) id, deposito,
                                                   concat(lpad(deposito,2,0),lpad(rua,4,0),lpad(predio,2,0),lpad(nivel,2,0),lpad(apto,4,0)) enderecocompleto
                                            FROM   fentania.endereco 
                                            WHERE  AREA not in ('P','V','D') 
                                                   AND codprod = @codprod
		                                             AND tipoender = 'AP' 
                                                     and deposito = @deposito
                                            LIMIT 
                                            1"

                    Try
                        ' Each branch opens its own connection. The command is built in
                        ' comandoMySQl, which is declared outside this method.
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(s, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                        comandoMySQl.Parameters.AddWithValue("@deposito", txt_deposito.Text)
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()

                        ' Because of the aggregate and LIMIT 1, a single row is read, so the
                        ' values below describe that row.
                        While (leitorDataReader.Read())

                            ' The id is read as text so that it can be compared with "-1" below.
                            NovoEndereceDeposito = (leitorDataReader("id").ToString)
                            novaRua = (leitorDataReader("rua").ToString)
                            novoPredio = (leitorDataReader("predio").ToString)
                            novoNivel = (leitorDataReader("nivel").ToString)
                            novoApto = (leitorDataReader("apto").ToString)
                            novoDeposito = (leitorDataReader("deposito").ToString)

                            ' EnderecoCompleto is rebuilt from this row's coordinates. On the
                            ' no-match row the columns are NULL, and ToString turns them into
                            ' empty strings.
                            EnderecoCompleto = montar_endereco(novaRua, novoPredio, novoNivel, novoApto, novoDeposito)

                            ' Only the -1 id produced by ifnull turns the flag off. For example,
                            ' an id of 57 sets ProxMenor to True.
                            If NovoEndereceDeposito <> "-1" Then
                                ProxMenor = True
                            Else
                                ProxMenor = False
                            End If

                        End While

                    Catch ex As Exception
                        ' Errors go to the log together with the SQL text and are not shown. The
                        ' flag then keeps its last value, which is False unless a row was already
                        ' read.
                        FrmEnderecamento.Gravar_log("ErroPesquisaPicking1", ex.ToString & "" & s)
                    Finally
                        ' This runs on success and on failure, so the reader and connection are
                        ' released before the writes below.
                        leitorDataReader.Close()
                        conexaoMySql.Close()
                    End Try

                    If ProxMenor = True Then
                        ' A new transaction number is taken once, before the exit and the entry,
                        ' so both writes run with the same numtransacao set.
                        numtransacao = retorna_transacao()
                        ' The source address loses the quantity with code "SS". The fourth
                        ' argument is "S" here and in types 2 to 4, but "N" for each reserve row
                        ' in types 5 and 6.
                        saida_endereco(txt_idendereco_saida.Text, txt_qtsaida.Text, "SS", "S")
                        ' The picking found above receives the same quantity, passed as text, with
                        ' code "ES".
                        entrada_endereco(NovoEndereceDeposito, txt_qtsaida.Text, "ES")
                        ' The second argument is the operation type, so labels from types 1 to 4
                        ' carry their own number.
                        imprimir_volume(NovoEndereceDeposito, 1)
                        ' The service order links the source address to the destination just
                        ' filled.
                        gravar_Ordem_Servico(txt_idendereco_saida.Text, NovoEndereceDeposito)
                        MsgBox("Executado com Sucesso", MsgBoxStyle.Exclamation, "Sucesso")
                        ' Fields are cleared only after success. On the failure path the user's
                        ' input stays for another try.
                        limpar_campos()
                    Else
                        ' Reached when the lookup gave the -1 row or failed. Nothing has been
                        ' written at this point.
                        MsgBox("Este produto não existe Picking dele, favor ajustar", MsgBoxStyle.Critical, "Atenção")

                    End If

                    'tipo operação 2 SAIDA VENDA DE PULMAO

                ElseIf CDbl(txt_tipo_operacao.Text) = 2 Then
                    ' Finds a ground-level (nivel 0) picking address of the product in this
                    ' deposito, outside areas P and D. There is no aggregate here, so no match
                    ' returns no row and ProxMenor simply stays False.
                    Dim s = "SELECT rua, predio, nivel, apto, idendereco id, deposito FROM endereco WHERE codprod = @codprod AND tipoender = 'AP' AND nivel = 0 and deposito = @deposito AND AREA not in('P','D') limit 1"

                    Try
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(s, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                        comandoMySQl.Parameters.AddWithValue("@deposito", txt_deposito.Text)
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()

                        While (leitorDataReader.Read())

                            ' Here the id is the raw idendereco, with no ifnull applied.
                            NovoEndereceDeposito = (leitorDataReader("id").ToString)
                            novaRua = (leitorDataReader("rua").ToString)
                            novoPredio = (leitorDataReader("predio").ToString)
                            novoNivel = (leitorDataReader("nivel").ToString)
                            novoApto = (leitorDataReader("apto").ToString)
                            novoDeposito = (leitorDataReader("deposito").ToString)

                            EnderecoCompleto = montar_endereco(novaRua, novoPredio, novoNivel, novoApto, novoDeposito)

                            If NovoEndereceDeposito <> "-1" Then
                                ProxMenor = True
                            Else
                                ProxMenor = False
                            End If

                        End While

                    Catch ex As Exception
                        ' Uses the same log key as type 1, so failures from both lookups appear
                        ' under one name.
                        FrmEnderecamento.Gravar_log("ErroPesquisaPicking1", ex.ToString & "" & s)
                    Finally
                        leitorDataReader.Close()
                        conexaoMySql.Close()
                    End Try

                    ' 0 is the value that the buscar_endereco result is checked against below,
                    ' meaning no destination was found.
                    Dim enderecoNovoPulmao = 0

                    If ProxMenor = True Then
                        ' Called only when a ground-level address is in hand. Its coordinates, the
                        ' area "P" and 1 are handed to buscar_endereco, whose result becomes the
                        ' destination id.
                        enderecoNovoPulmao = buscar_endereco("P", novaRua, novoPredio, novoNivel, novoApto, novoDeposito, 1)
                    End If

                    'não a endereço de Picking disponível
                    If ProxMenor = False Then
                        ' Shown when the ground-level lookup read no row or failed. Nothing is
                        ' moved.
                        MsgBox("Este produto não tem picking cadastrado" & vbCrLf & "Por este motivo esta operação será cancelada.", MsgBoxStyle.MsgBoxHelp, "Atenção")
                    Else
                        'Se existir endereço pulmão vazio
                        If enderecoNovoPulmao <> 0 Then
                            ' Same write sequence as type 1, but the destination is the address
                            ' returned by buscar_endereco and the label is printed as type 2.
                            numtransacao = retorna_transacao()
                            saida_endereco(txt_idendereco_saida.Text, txt_qtsaida.Text, "SS", "S")
                            entrada_endereco(enderecoNovoPulmao, txt_qtsaida.Text, "ES")
                            imprimir_volume(enderecoNovoPulmao, 2)
                            gravar_Ordem_Servico(txt_idendereco_saida.Text, enderecoNovoPulmao)
                            MsgBox("Executado com Sucesso", MsgBoxStyle.Exclamation, "Sucesso")
                            limpar_campos()
                        ElseIf enderecoNovoPulmao = 0 Then
                            ' A ground-level address exists but no destination came back, so the
                            ' transfer stops with nothing written.
                            MsgBox("Problemas ao localizar o Pulmão para este item", MsgBoxStyle.Critical, "Erro")
                        End If
                    End If

                    'tipo operação 3 é SAIDA DE DEVOLUCAO
                ElseIf CDbl(txt_tipo_operacao.Text) = 3 Then
                    Dim s2 As String
                    Dim novoQT
                    Dim proxEndereco As String = "N"

                    ' The first branch lists area D addresses already holding stock of this
                    ' product. The second is an aggregate over free (situacao 'L') area D
                    ' addresses, so it always yields a row. In MySQL the trailing LIMIT 1 applies
                    ' to the whole UNION, so at most one row is read.
                    s2 = "SELECT rua, predio, nivel, apto, qt, '' enderecos,  idendereco, deposito FROM fentania.endereco WHERE AREA = 'D'  AND qt > 0 AND codprod = @codprod
                                        UNION all
                                        Select rua, predio, nivel, apto, qt, COUNT(*) enderecos, idendereco, deposito from fentania.endereco where area = 'D' and situacao = 'L' LIMIT 1"

                    Try
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(s2, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()

                        While (leitorDataReader.Read())

                            ' Values are kept as raw objects, without the ToString used in types 1
                            ' and 2, so a NULL column arrives as DBNull.
                            novaRua = leitorDataReader("rua")
                            novoPredio = leitorDataReader("predio")
                            novoNivel = leitorDataReader("nivel")
                            novoApto = leitorDataReader("apto")
                            novoDeposito = leitorDataReader("deposito")
                            novoQT = (leitorDataReader("qt").ToString)
                            ' NovoidEndereco is declared outside this method. It becomes the
                            ' destination for the entry, volume and service order below.
                            NovoidEndereco = leitorDataReader("idendereco")

                            EnderecoCompleto = montar_endereco(novaRua, novoPredio, novoNivel, novoApto, novoDeposito)

                            If NovoEndereceDeposito <> "-1" Then
                                proxEndereco = "S"
                            Else
                                proxEndereco = "N"
                            End If

                        End While

                    Catch ex As Exception
                        ' Unlike types 1 and 2, errors here are shown to the user and not logged.
                        MessageBox.Show("Erro  :" & ex.Message)
                    Finally
                        leitorDataReader.Close()
                        conexaoMySql.Close()
                    End Try

                    ' Without a returns address (no row, a NULL id, or a failed lookup) nothing
                    ' is moved.
                    If proxEndereco = "N" Then
                        MsgBox("Problemas ao localizar o endereço de devolução para este item", MsgBoxStyle.Critical, "Erro")
                        Exit Sub
                    End If

                    ' The writes run in this order: transaction number, source exit "SES",
                    ' destination entry "EES", saida_lote, the printed volume, atualiza_linear,
                    ' then the service order.
                    numtransacao = retorna_transacao()
                    saida_endereco(txt_idendereco_saida.Text, txt_qtsaida.Text, "SES", "S")
                    entrada_endereco(NovoidEndereco, txt_qtsaida.Text, "EES")
                    ' Takes no arguments, so anything it uses comes from the state as it stands
                    ' here, before limpar_campos runs.
                    saida_lote()
                    imprimir_volume(NovoidEndereco, 3)
                    atualiza_linear()
                    gravar_Ordem_Servico(txt_idendereco_saida.Text, NovoidEndereco)
                    MsgBox("Executado com Sucesso", MsgBoxStyle.Exclamation, "Sucesso")
                    limpar_campos()

                    'tipo operação 4 é saida de VENDA DEVOLVIDA
                ElseIf CDbl(txt_tipo_operacao.Text) = 4 Then

                    ' As in type 3, the destination is looked up first; the source exit ("SD")
                    ' and the entry ("ED") are written only when it is found.
                    Dim s2 As String
                    Dim novoQT
                    Dim proxEndereco As String = "N"

                    ' Same lookup as type 3: an area D address with stock of this product, or the
                    ' aggregate row over free area D addresses, limited to one row overall.
                    s2 = "SELECT rua, predio, nivel, apto, qt, '' enderecos,  idendereco, deposito FROM fentania.endereco WHERE AREA = 'D' AND qt > 0 AND codprod = @codprod
                                        UNION all
                                        Select rua, predio, nivel, apto, qt, COUNT(*) enderecos, idendereco, deposito from fentania.endereco where area = 'D' and situacao = 'L' LIMIT 1"

                    Try
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(s2, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()

                        While (leitorDataReader.Read())

                            novaRua = leitorDataReader("rua")
                            novoPredio = leitorDataReader("predio")
                            novoNivel = leitorDataReader("nivel")
                            novoApto = leitorDataReader("apto")
                            novoDeposito = leitorDataReader("deposito")
                            novoQT = (leitorDataReader("qt").ToString)
                            NovoidEndereco = leitorDataReader("idendereco")

                            EnderecoCompleto = montar_endereco(novaRua, novoPredio, novoNivel, novoApto, novoDeposito)

                            If NovoEndereceDeposito <> "-1" Then
                                proxEndereco = "S"
                            Else
                                proxEndereco = "N"
                            End If

                        End While

                    Catch ex As Exception
                        MessageBox.Show("Erro  :" & ex.Message)
                    Finally
                        leitorDataReader.Close()
                        conexaoMySql.Close()
                    End Try

                    If proxEndereco = "N" Then
                        MsgBox("Problemas ao localizar o endereço de devolução para este item", MsgBoxStyle.Critical, "Erro")
                        Exit Sub
                    End If

                    numtransacao = retorna_transacao()
                    ' The codes "SD" and "ED" set this apart from type 3, and the follow-up update
                    ' is atualiza_devolucao_linear instead of atualiza_linear.
                    saida_endereco(txt_idendereco_saida.Text, txt_qtsaida.Text, "SD", "S")
                    entrada_endereco(NovoidEndereco, txt_qtsaida.Text, "ED")
                    saida_lote()
                    imprimir_volume(NovoidEndereco, 4)
                    atualiza_devolucao_linear()
                    gravar_Ordem_Servico(txt_idendereco_saida.Text, NovoidEndereco)
                    MsgBox("Executado com Sucesso", MsgBoxStyle.Exclamation, "Sucesso")
                    limpar_campos()

                Else
                    ' Set to "S" by the type 5 and 6 reserve loops as soon as they read a row. It
                    ' decides the closing messages below.
                    Dim existe As String = "N"

                    ' Type 5 first confirms that a picking exists in this deposito, then fills it
                    ' from reserve rows.
                    If CDbl(txt_tipo_operacao.Text) = 5 Then
                        Dim novoQT
                        ' Becomes "S" when the picking lookup below reads a row.
                        Dim ExisteProximoPulmao = "N"

                        'Verificar se existe picking para o item
                        Dim s3 = "SELECT rua, predio, nivel, apto, qt, '' enderecos, idendereco, deposito
                                              FROM fentania.endereco
                                             WHERE     AREA NOT IN ('D', 'P')
                                                   AND deposito = @deposito
                                                   AND tipoender = 'AP'
                                                   AND codprod = @codprod
                                                   limit 1"

                        ' The picking lookup takes an AP address of the product in this deposito,
                        ' outside areas D and P. Its idendereco becomes the destination of every
                        ' reserve row moved afterward.
                        Try
                            conexaoMySql = New MySqlConnection(stringConexao)
                            comandoMySQl = New MySqlCommand(s3, conexaoMySql)
                            comandoMySQl.Parameters.AddWithValue("@deposito", txt_deposito.Text)
                            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                            conexaoMySql.Open()
                            leitorDataReader = comandoMySQl.ExecuteReader()

                            While (leitorDataReader.Read())

                                novaRua = leitorDataReader("rua")
                                novoPredio = leitorDataReader("predio")
                                novoNivel = leitorDataReader("nivel")
                                novoApto = leitorDataReader("apto")
                                novoDeposito = leitorDataReader("deposito")
                                novoQT = (leitorDataReader("qt").ToString)
                                NovoidEndereco = leitorDataReader("idendereco")

                                EnderecoCompleto = montar_endereco(novaRua, novoPredio, novoNivel, novoApto, novoDeposito)

                                If NovoEndereceDeposito <> "-1" Then
                                    ExisteProximoPulmao = "S"
                                Else
                                    ExisteProximoPulmao = "N"
                                End If

                            End While
                        Catch ex As Exception
                            MessageBox.Show("Erro  :" & ex.Message)
                        Finally
                            leitorDataReader.Close()
                            conexaoMySql.Close()
                        End Try


                        ' Without a picking, no transaction number is taken and no reserve row is
                        ' touched.
                        If ExisteProximoPulmao = "N" Then
                            MsgBox("Produto sem Picking, Operação Cancelada")
                            Exit Sub
                        End If

                        Dim s As String

                        ' One transaction number covers all the per-row exits and the final
                        ' picking entry.
                        numtransacao = retorna_transacao()

                        ' Holds the full request as text and is never reduced. The amount still to
                        ' move is always computed as QTSaidaRestante minus contQT.
                        Dim QTSaidaRestante As String = txt_qtsaida.Text


                        'Definir se vai ser VL ou VE a andar PIcking

                        If rb_virtual.Checked Then
                            ' With rb_virtual checked, reserve rows come from area V. Otherwise
                            ' they come from storage (tipoender 'AE') rows outside P and D. Both
                            ' queries keep only rows with stock in this deposito, earliest dtval
                            ' first, with ties broken by dtultalter.
                            s = "SELECT   DEPOSITO,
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
                                                     PCKROTATIVO, idendereco
                                                FROM fentania.ENDERECO
                                               WHERE CODPROD = @codprod AND QT > 0 and area in ('V') and deposito = @deposito
                                            ORDER BY dtval, dtultalter"                 '1ª endereco Andares VL

                        Else
                            s = "SELECT   DEPOSITO,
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
                                                     PCKROTATIVO, idendereco
                                                FROM fentania.ENDERECO
                                               WHERE CODPROD = @codprod AND TIPOENDER = 'AE' AND QT > 0 and area not in ('P','D') and deposito = @deposito
                                            ORDER BY dtval, dtultalter"

                        End If


                        ' The product and deposito are bound the same way for whichever query was
                        ' chosen above.
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(s, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                        comandoMySQl.Parameters.AddWithValue("@deposito", txt_deposito.Text)
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()
                        ' Reset just before reading, so it reflects only this loop.
                        existe = "N"

                        ' Rows arrive in dtval order, so the earliest-dated stock is drained
                        ' first.
                        While (leitorDataReader.Read())

                            existe = "S"

                            ' Columns are read by position and must match the SELECT order, 0 for
                            ' deposito through 11 for dtval. Reordering the query would shift
                            ' these values.
                            nDeposito = (leitorDataReader(0)).ToString
                            nRua = (leitorDataReader(1)).ToString
                            nPredio = (leitorDataReader(2)).ToString
                            nNivel = (leitorDataReader(3)).ToString
                            nApto = (leitorDataReader(4)).ToString
                            nTipoender = (leitorDataReader(5)).ToString
                            nTipopal = (leitorDataReader(6)).ToString
                            nBloqueio = (leitorDataReader(7)).ToString
                            nSituacao = (leitorDataReader(8)).ToString
                            nCodprod = (leitorDataReader(9)).ToString
                            ' nQt is the stock on this row, and it drives every case below.
                            nQt = (leitorDataReader(10)).ToString
                            nDtval = (leitorDataReader(11)).ToString
                            ' Read by name because it is the last column of the query.
                            idEnderecoOrigem = (leitorDataReader("idendereco")).ToString

                            'se quantidade da saida for menor ou igual a quanitdade já adicionada Continua
                            If CDbl(QTSaidaRestante) <= contQT Then
                                'objetivo aqui é atualizar o PICKING

                            Else

                                ' There are three cases. Capacity is below the row quantity,
                                ' capacity is above it, or the two are equal. When they are equal,
                                ' the whole row is taken.
                                If CAPACIDADEPICKING <> nQt Then
                                    ' After both additions contQT equals the request. For example,
                                    ' with capacity 10, a row of 30 and a request of 25, contQT
                                    ' goes 0 → 10 → 25, the row gives 10 and then 15 and keeps 5,
                                    ' and later rows are skipped. A row holding less than the
                                    ' request gives what it holds.
                                    If CDbl(CAPACIDADEPICKING) < CDbl(nQt) Then
                                        'Fluxo Normal
                                        contQT += CDbl(CAPACIDADEPICKING)
                                        ' The picking is updated first with the full capacity and
                                        ' then with the extra amount. The third argument is False
                                        ' in every case except the one where a whole row fits.
                                        AtualizaEndereco(CAPACIDADEPICKING, novoDeposito, False)
                                        'pego a qtsaida e e pego a qt do contqt +menor que a capacidade do picking (1)
                                        Dim novoQTSaidaRestante As Double = Math.Min(CDbl(QTSaidaRestante) - contQT, CDbl(nQt - CAPACIDADEPICKING))
                                        ' A single exit is written for the row, covering the
                                        ' capacity plus the extra. In the example above that is 10
                                        ' + 15 = 25.
                                        saida_endereco(idEnderecoOrigem, CAPACIDADEPICKING + novoQTSaidaRestante, "SA", "N")
                                        'Atualizo o endereço de picking em qt do endereço - Qt menor que a capacidade do picking (novoQTSaidaRestante) 
                                        AtualizaEndereco(novoQTSaidaRestante, novoDeposito, False)
                                        ' Each reserve row gets its own service order and printed
                                        ' volume, always pointing at the same picking id.
                                        gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                        imprimir_volume(NovoidEndereco, 5)
                                        contQT += novoQTSaidaRestante
                                    Else
                                        ' Here the row fits under capacity on its own, but not
                                        ' together with what was already taken, so only the rest
                                        ' of the request is moved. For example, with capacity 20,
                                        ' contQT 10, a row of 15 and a request of 18: 25 > 20, so
                                        ' 8 is moved and contQT becomes 18. A row holding less than the
                                        ' rest gives what it holds.
                                        If CDbl(contQT + nQt) > CDbl(CAPACIDADEPICKING) Then
                                            ' The amount moved is capped both by the rest of the
                                            ' request and by what the row holds.
                                            Dim novoQTSaidaRestante As Double = Math.Min(CDbl(QTSaidaRestante) - contQT, CDbl(nQt))
                                            AtualizaEndereco(novoQTSaidaRestante, novoDeposito, False)
                                            saida_endereco(idEnderecoOrigem, novoQTSaidaRestante, "SA", "N")
                                            gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                            imprimir_volume(NovoidEndereco, 5)
                                            contQT += novoQTSaidaRestante
                                        Else
                                            ' The whole row still fits within capacity, so all of
                                            ' nQt is moved. For example, with capacity 20, contQT
                                            ' 5 and a row of 10, contQT becomes 15. When the rest
                                            ' of the request is below the row, as in type 6, just
                                            ' that amount is moved and the loop ends.
                                            Dim novoQTSaidaRestante As Double = CDbl(QTSaidaRestante) - contQT
                                            ' When the request is met inside this row, only the
                                            ' rest moves and no further rows are read.
                                            If novoQTSaidaRestante < CDbl(nQt) Then
                                                contQT = CDbl(QTSaidaRestante)
                                                AtualizaEndereco(novoQTSaidaRestante, novoDeposito, False)
                                                saida_endereco(idEnderecoOrigem, novoQTSaidaRestante, "SA", "N")
                                                gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                                imprimir_volume(NovoidEndereco, 5)
                                                ' Exit While leaves the loop but still reaches the
                                                ' Close calls after it.
                                                Exit While
                                            End If
                                            ' Otherwise the whole row moves and the loop goes on
                                            ' to the next row.
                                            contQT = contQT + nQt
                                            'como ja possuo a capacidade do picking 
                                            saida_endereco(idEnderecoOrigem, nQt, "SA", "N")
                                            ' This is the only call that passes True, after the
                                            ' whole row has gone into the picking.
                                            AtualizaEndereco(nQt, novoDeposito, True)
                                            gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                            imprimir_volume(NovoidEndereco, 5)
                                        End If
                                    End If
                                Else
                                    ' Unlike the other cases, this branch does not call
                                    ' AtualizaEndereco. Only the exit, order and volume are
                                    ' written.
                                    contQT = contQT + nQt
                                    saida_endereco(idEnderecoOrigem, nQt, "SA", "N")
                                    gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                    imprimir_volume(NovoidEndereco, 5)
                                End If

                            End If
                        End While
                        ' Closed after the loop, whether it ran out of rows or left through Exit
                        ' While.
                        leitorDataReader.Close()
                        conexaoMySql.Close()
                    End If

                    ' This is a separate If, not an ElseIf of type 5. Type 5 falls into the ElseIf
                    ' below, which writes the picking entry with whatever contQT reached; any type
                    ' other than 1 to 6 writes nothing.
                    If CDbl(txt_tipo_operacao.Text) = 6 Then
                        Dim s2 As String
                        Dim novoQT
                        Dim proxEndereco As String = "N"


                        ' Looks for the destination in area P. The first branch takes rows of this
                        ' product with stock, the second a free area P address, and LIMIT 1
                        ' applies to the whole UNION. Neither branch is an aggregate, so no match
                        ' yields no row.
                        s2 = "SELECT rua, predio, nivel, apto, qt, idendereco id, deposito FROM fentania.endereco WHERE AREA = 'P' AND qt > 0 AND codprod = @codprod
                                                 UNION all
                                           Select rua, predio, nivel, apto, qt,  ifnull(idendereco,-1) id, deposito from fentania.endereco where area = 'P' and situacao = 'L' LIMIT 1"

                        Try
                            conexaoMySql = New MySqlConnection(stringConexao)
                            comandoMySQl = New MySqlCommand(s2, conexaoMySql)
                            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                            conexaoMySql.Open()
                            leitorDataReader = comandoMySQl.ExecuteReader()

                            While (leitorDataReader.Read())

                                novaRua = leitorDataReader("rua")
                                novoPredio = leitorDataReader("predio")
                                novoNivel = leitorDataReader("nivel")
                                novoApto = leitorDataReader("apto")
                                novoDeposito = leitorDataReader("deposito")
                                novoQT = (leitorDataReader("qt").ToString)
                                ' The second branch wraps idendereco in ifnull, so a free area P
                                ' row whose idendereco is NULL gives -1 here.
                                NovoidEndereco = leitorDataReader("id")

                                EnderecoCompleto = montar_endereco(novaRua, novoPredio, novoNivel, novoApto, novoDeposito)

                                If NovoEndereceDeposito <> "-1" Then
                                    proxEndereco = "S"
                                Else
                                    proxEndereco = "N"
                                End If

                            End While

                        Catch ex As Exception
                            MessageBox.Show("Erro  :" & ex.Message)
                        Finally
                            leitorDataReader.Close()
                            conexaoMySql.Close()
                        End Try

                        ' With no destination row read, nothing is written and the method ends.
                        If proxEndereco = "N" Then
                            MsgBox("Produto sem Picking, Operação Cancelada")
                            Exit Sub
                        End If

                        'Então, fazer a transferencia de pulmão para picking

                        Dim s3 As String

                        ' One transaction number covers every per-row exit and the closing "EP"
                        ' entry.
                        numtransacao = retorna_transacao()

                        ' The full request as text, never reduced. The rest to move is always the
                        ' request minus contQT.
                        Dim QTSaidaRestante As String = txt_qtsaida.Text
                        'Definir se vai ser VL ou VE a andar PIcking
                        s3 = "SELECT   DEPOSITO,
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
                                                     PCKROTATIVO, idendereco
                                                FROM ENDERECO
                                               WHERE CODPROD = @codprod AND TIPOENDER = 'AE' AND QT > 0 and area not in ('P','D') 
                                            ORDER BY dtval, dtultalter"                                '1ª endereco Andares VL

                        ' Only the product is bound, so unlike type 5 the reserve rows may sit in
                        ' any deposito.
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(s3, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()
                        existe = "N"

                        ' Same capacity cases as type 5, with source exit code "SP" in place of
                        ' "SA".
                        While (leitorDataReader.Read())

                            existe = "S"

                            nDeposito = (leitorDataReader(0)).ToString
                            nRua = (leitorDataReader(1)).ToString
                            nPredio = (leitorDataReader(2)).ToString
                            nNivel = (leitorDataReader(3)).ToString
                            nApto = (leitorDataReader(4)).ToString
                            nTipoender = (leitorDataReader(5)).ToString
                            nTipopal = (leitorDataReader(6)).ToString
                            nBloqueio = (leitorDataReader(7)).ToString
                            nSituacao = (leitorDataReader(8)).ToString
                            nCodprod = (leitorDataReader(9)).ToString
                            nQt = (leitorDataReader(10)).ToString
                            nDtval = (leitorDataReader(11)).ToString
                            idEnderecoOrigem = (leitorDataReader("idendereco")).ToString

                            'se quantidade da saida for menor ou igual a quanitdade já adicionada Continua
                            If CDbl(QTSaidaRestante) <= contQT Then
                                'objetivo aqui é atualizar o PICKING
                            Else

                                ' When capacity equals the row quantity, the code goes straight to
                                ' the whole-row case at the end.
                                If CAPACIDADEPICKING <> nQt Then
                                    If CDbl(CAPACIDADEPICKING) < CDbl(nQt) Then
                                        contQT += CDbl(CAPACIDADEPICKING)
                                        AtualizaEndereco(CAPACIDADEPICKING, novoDeposito, False)
                                        ' With capacity 10, a row of 30 and a request of 25, this
                                        ' is min(25 − 10, 30 − 10) = 15, so the exit below is 25.
                                        Dim novoQTSaidaRestante As Double = Math.Min(CDbl(QTSaidaRestante) - contQT, CDbl(nQt - CAPACIDADEPICKING))
                                        saida_endereco(idEnderecoOrigem, CAPACIDADEPICKING + novoQTSaidaRestante, "SP", "N")
                                        AtualizaEndereco(novoQTSaidaRestante, novoDeposito, False)
                                        gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                        imprimir_volume(NovoidEndereco, 6)
                                        contQT += novoQTSaidaRestante
                                    Else
                                        ' True when this row would push the picking past capacity,
                                        ' so only what still fits toward the request is moved.
                                        If CDbl(contQT + nQt) > CDbl(CAPACIDADEPICKING) Then
                                            Dim novoQTSaidaRestante As Double = Math.Min(CDbl(QTSaidaRestante) - contQT, CDbl(nQt))
                                            AtualizaEndereco(novoQTSaidaRestante, novoDeposito, False)
                                            saida_endereco(idEnderecoOrigem, novoQTSaidaRestante, "SP", "N")
                                            gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                            imprimir_volume(NovoidEndereco, 6)
                                            contQT += novoQTSaidaRestante
                                        Else
                                            ' As in type 5, when the rest of the request is below
                                            ' the row quantity, just that amount is moved, contQT
                                            ' is set to the request, and the loop ends at once.
                                            ' For example, with a request of 12 and a row of 20,
                                            ' 12 is moved and no further rows are read.
                                            Dim novoQTSaidaRestante As Double = CDbl(QTSaidaRestante) - contQT
                                            If novoQTSaidaRestante < CDbl(nQt) Then
                                                contQT = CDbl(QTSaidaRestante)
                                                AtualizaEndereco(novoQTSaidaRestante, novoDeposito, False)
                                                saida_endereco(idEnderecoOrigem, novoQTSaidaRestante, "SP", "N")
                                                gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                                imprimir_volume(NovoidEndereco, 6)
                                                Exit While
                                            Else
                                                ' The whole row moves and the loop continues with
                                                ' the next row.
                                                contQT = contQT + nQt
                                                'como ja possuo a capacidade do picking 
                                                saida_endereco(idEnderecoOrigem, nQt, "SP", "N")
                                                AtualizaEndereco(nQt, novoDeposito, True)
                                                gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                                imprimir_volume(NovoidEndereco, 6)
                                            End If
                                        End If
                                    End If
                                Else
                                    ' Whole-row move when capacity equals the row quantity.
                                    ' AtualizaEndereco is not called here.
                                    contQT = contQT + nQt
                                    saida_endereco(idEnderecoOrigem, nQt, "SP", "N")
                                    gravar_Ordem_Servico(idEnderecoOrigem, NovoidEndereco)
                                    imprimir_volume(NovoidEndereco, 5)
                                End If

                            End If
                        End While
                        ' Reached after Exit While or when the rows run out.
                        leitorDataReader.Close()
                        conexaoMySql.Close()

                        ' The exits above are written per source row, but the picking gets a
                        ' single "EP" entry for the total in contQT. For that reason this step
                        ' must stay after the loop.

                        entrada_endereco(NovoidEndereco, contQT, "EP")

                        ' Success is shown whenever the walk finishes, whether or not a reserve
                        ' row was read.
                        MsgBox("Executado com Sucesso", MsgBoxStyle.Exclamation, "Sucesso")
                        limpar_campos()

                    ElseIf CDbl(txt_tipo_operacao.Text) = 5 Then
                        ' Type 5 writes its single picking entry here, before existe is checked.
                        ' With no reserve rows, the entry carries a contQT of 0.
                        entrada_endereco(NovoidEndereco, contQT, "EP")
                        ' Only a walk that read at least one row shows success and clears the
                        ' fields.
                        If existe = "S" Then
                            MsgBox("Executado com Sucesso", MsgBoxStyle.Exclamation, "Sucesso")
                            limpar_campos()
                        End If
                    End If

                    ' existe is "N" when the walk read no row. It is also "N" for any type other
                    ' than 1 to 6, since those run no walk.
                    If existe = "N" Then
                        MsgBox("Sem Endereços de Pulmão para este processo")
                    Else

                    End If
                End If

            Else

            End If

        End If

    End Sub

End Class
