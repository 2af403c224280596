' Looks up what a typed or scanned code refers to on a stock-exit screen and fills the form from
' MySQL. carregar_produto branches on the operation type in txt_tipo_operacao: a product code
' (1–2), a 20-character label (3), a pre-purchase batch (4), or a product total over an area set
' (5–7). Each branch builds a new connection in the shared conexaoMySql, comandoMySQl and
' leitorDataReader objects, reads, and closes them in Finally; on success it locks the code field
' and moves focus. carrega_saldo fills the exit address and balance. buscar_endereco finds a free
' address, widening its filter on retries and counting them in tentativas, which it never resets.
' The operator field looks up the user's name on each key release.
Imports MySql.Data.MySqlClient
Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by buscar_endereco from the address row it reads; a nested retry call overwrites
    ''' them, so they hold the last address found.
    ''' </summary>
    Dim deposito_d, rua_d, predio_d, nivel_d, apto_d As Object


    ''' <summary>
    ''' The type checks are separate If blocks rather than ElseIf, so every test runs; VB converts
    ''' the text of txt_tipo_operacao to a number for each comparison with 1 to 7.
    ''' </summary>
    Public Sub carregar_produto()

        Dim wcod_produto As String

        wcod_produto = txt_codprod.Text()

        ' Types 1 and 2 treat the whole text as a product code and only fetch its description;
        ' address and balance come from carrega_saldo.
        If txt_tipo_operacao.Text() = 1 Or txt_tipo_operacao.Text() = 2 Then

            Dim wsql As String
            Dim wDescricao, wcontador As Decimal
            Dim wDesc As Object

            wsql = "SELECT es1_desc descricao
                                    FROM " & stringTipoBanco &
                        ".es1p
                                    WHERE  es1_cod= @codprod"
            wcontador = 0
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(wsql, conexaoMySql)
                ' Val reads leading digits, so "00123" becomes 123, "12abc" becomes 12 and an
                ' empty box becomes 0.
                comandoMySQl.Parameters.AddWithValue("@codprod", Val(txt_codprod.Text()))
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader

                ' Each row overwrites the description and bumps the count; a nonzero count
                ' afterwards means the product exists.
                Do While leitorDataReader.Read
                    wDesc = leitorDataReader.Item("descricao")
                    txt_descricao_produto.Text = wDesc
                    txt_descricao_produto.Refresh()
                    lbl_descricao.Text = wDesc
                    lbl_descricao.Visible = True
                    ' Centres the label on the form: a form 800 wide with a label 200 wide gives
                    ' Left = 300.
                    lbl_descricao.Left = (Me.Width - lbl_descricao.Width) / 2

                    wcontador += 1

                Loop


            Catch erro As Exception

                ' Any database error closes the form; the Finally block still runs before the
                ' method continues.
                Me.Close()
            Finally
                leitorDataReader.Close()
                conexaoMySql.Close()
                ' Because it sits in Finally, carrega_saldo runs before the not-found check and
                ' even after an error, so its "Sem Saldo" message can appear before "Produto não
                ' localizado".
                carrega_saldo()
            End Try

            If wcontador = 0 Then
                MsgBox("Produto não localizado", vbCritical, "Não Localizamos")
                limpar_campos()
                Exit Sub
            End If
        End If

        If txt_tipo_operacao.Text() = 3 Then
            Dim wcodbarra, wsaldo, wtipo, WcodProd, wnumcoleta, wCT As String
            Dim wcontador As Integer
            Dim wDesc As Object
            Dim qtd_saida_lote As Decimal

            wcodbarra = txt_codprod.Text()

            lbl_codbarras.Text = txt_codprod.Text()


            ' Codes shorter than 20 characters are rejected; longer codes pass, and characters
            ' after the 20th are ignored.
            If wcodbarra.Length < 20 Then
                MsgBox("Verifique o codigo Digitado", vbCritical, "Erro Codigo")
                txt_codprod.SelectAll()
                Exit Sub
            End If

            ' Label layout by position: 1 char type, 7 product, 8 batch number, 3 quantity, 1
            ' check. For "1000123400005678012" plus "9", the batch is "00005678".
            wtipo = wcodbarra.Substring(0, 1)
            WcodProd = wcodbarra.Substring(1, 7)
            wnumcoleta = wcodbarra.Substring(8, 8)
            wsaldo = wcodbarra.Substring(16, 3)
            wCT = wcodbarra.Substring(19, 1)

            ' Vnumcoleta keeps the batch as text with its leading zeros ("00005678"), while the
            ' query binds Val of it (5678).
            Vnumcoleta = wnumcoleta

            Dim SQL As String

            ' One collection row per id, joined to its product. saldo sums exits already recorded
            ' in saida_lote for this batch. idendereco rebuilds the zero-padded address text:
            ' deposit 1, street 12, building 3, level 2, apartment 5 gives "01.0012.0003.02.0005".
            ' When no address matches it is 0.
            SQL = "SELECT nl.id, 
                                   nl.qtdrecebida, 
                                   nl.endereco, 
                                   nl.es1_cod, 
                                   p.es1_desc, 
                                   ifnull( 
                                   ( 
                                          SELECT Sum(quantidade) 
                                          FROM   emidia.saida_lote 
                                          WHERE  numcoleta = @numcoleta ),0) saldo, 
                                   ifnull(( 
                                          SELECT idendereco 
                                          FROM   emidia.endereco 
                                          WHERE  concat(lpad(deposito,2,0),'.',lpad(rua,4,0),'.',lpad(predio,4,0),'.',lpad(nivel,2,0),'.',lpad(apto,4,0)) = nl.endereco limit 1),0)idendereco
                            FROM   ellenia.nl_coletaceasa nl, 
                                   " & stringTipoBanco & ".es1p p 
                            WHERE  id = @numcoleta 
                            AND    p.es1_cod = nl.es1_cod"

            wcontador = 0
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(SQL, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@numcoleta", Val(wnumcoleta))
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader


                Do While leitorDataReader.Read

                    wDesc = leitorDataReader.Item("es1_desc")
                    ' The product code box is overwritten with the product code from the label
                    ' row, replacing the scanned label text.
                    txt_codprod.Text = leitorDataReader.Item("es1_cod")
                    txt_qtsaida.Text = leitorDataReader.Item("qtdRecebida")
                    txt_idendereco_saida.Text = leitorDataReader.Item("idendereco")
                    qtd_saida_lote = leitorDataReader.Item("Saldo")


                    txt_descricao_produto.Text = wDesc

                    txt_descricao_produto.Refresh()
                    txt_descricao_produto.Visible = True
                    lbl_descricao.Text = wDesc
                    ' Remaining quantity is received minus already exited, for example 100
                    ' received and 30 in saida_lote gives 70; VB converts the text box value to a
                    ' number for the subtraction.
                    txt_saldo.Text = (txt_qtsaida.Text() - qtd_saida_lote)

                    wcontador += 1

                Loop


            Catch erro As Exception

                Me.Close()
            Finally
                leitorDataReader.Close()
                conexaoMySql.Close()
            End Try

            ' A count of 0 covers both an unknown label and a failed read.
            If wcontador = 0 Then
                MsgBox("Etiqueta Não encontrada", vbCritical, "Não Localizamos")
                limpar_campos()
                Exit Sub
            Else

                ' For labels, the code and quantity stay fixed at the received amount; only the
                ' operator is entered next, and Button2 becomes usable.
                txt_codprod.Enabled = False
                txt_qtsaida.Enabled = False

                Button2.Enabled = True

                txt_operador.Enabled = True
                txt_operador.Focus()
            End If

        End If

        If txt_tipo_operacao.Text() = 4 Then
            Dim wcodbarra, wtipo, wnumcoleta As String
            Dim wcontador As Integer
            Dim wDesc As Object
            Dim qtd_saida_lote As Decimal

            wcodbarra = txt_codprod.Text()

            lbl_codbarras.Text = txt_codprod.Text()

            ' The whole text is the pre-purchase number; no length or layout check is done for
            ' type 4.
            wnumcoleta = txt_codprod.Text()
            Vnumcoleta = wnumcoleta

            Dim SQL As String


            ' Sums every row of the batch, only for orders with devolucaowms 'N'. endereco,
            ' es1_cod and es1_desc are not aggregated, so MySQL takes them from one row of the
            ' group, and the query needs ONLY_FULL_GROUP_BY off. The address subquery takes the
            ' first of several matching addresses; none gives NULL, and the batch is not found.
            SQL = "SELECT nl.precompra 
                               id, 
                               Round(Sum(nl.qtdrecebida)) 
                               AS qtdrecebida, 
                               nl.endereco, 
                               nl.es1_cod, 
                               p.es1_desc, 
                               Ifnull((SELECT Sum(quantidade) 
                                       FROM   emidia.saida_lote 
                                       WHERE  numcoleta = @numcoleta), 0) 
                               saldo, 
                               (SELECT idendereco 
                                FROM   emidia.endereco 
                                WHERE  Concat(Lpad(deposito, 2, 0), '.', Lpad(rua, 4, 0), '.', 
                                       Lpad(predio, 4, 0), '.', 
                                               Lpad(nivel, 2, 0), '.', Lpad(apto, 4, 0)) = nl.endereco limit 1) 
                               AS 
                               idendereco 
                        FROM   " & stringTipoBanco & ".es1p p, 
                               ellenia.nl_coletaceasa nl 
                               INNER JOIN ellenia.nl_cppedcompra 
                                       ON ( nl.precompra = ellenia.nl_cppedcompra.codprecomprai ) 
                        WHERE  nl.precompra =  @numcoleta 
                               AND p.es1_cod = nl.es1_cod 
                               AND ellenia.nl_cppedcompra.devolucaowms = 'N' 
                        GROUP  BY nl.precompra "

            wcontador = 0
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(SQL, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@numcoleta", Val(wnumcoleta))
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader


                Do While leitorDataReader.Read
                    ' A batch with no matching address stops the loop before counting, so
                    ' wcontador stays 0 and the not-found message is shown.
                    If IsDBNull(leitorDataReader.Item("idendereco")) Then Exit Do

                    wDesc = leitorDataReader.Item("es1_desc")
                    txt_codprod.Text = leitorDataReader.Item("es1_cod")
                    ' qtdrecebida here is the rounded total across every row of the batch.
                    txt_qtsaida.Text = leitorDataReader.Item("qtdRecebida")
                    txt_idendereco_saida.Text = leitorDataReader.Item("idendereco")
                    qtd_saida_lote = leitorDataReader.Item("Saldo")


                    txt_descricao_produto.Text = wDesc

                    txt_descricao_produto.Refresh()
                    txt_descricao_produto.Visible = True
                    lbl_descricao.Text = wDesc
                    lbl_descricao.Left = (Me.Width - lbl_descricao.Width) / 2
                    ' For example, a batch total of 250 with 100 already exited leaves 150.
                    txt_saldo.Text = (txt_qtsaida.Text() - qtd_saida_lote)

                    wcontador += 1

                Loop


            Catch erro As Exception

                Me.Close()
            Finally
                leitorDataReader.Close()
                conexaoMySql.Close()
            End Try

            If wcontador = 0 Then
                MsgBox("Etiqueta Não encontrada", vbCritical, "Não Localizamos")
                limpar_campos()
                Exit Sub
            Else

                txt_codprod.Enabled = False
                txt_qtsaida.Enabled = False

                Button2.Enabled = True

                txt_operador.Enabled = True
                txt_operador.Focus()
            End If

        End If

        If txt_tipo_operacao.Text() = 5 Then
            Dim wcodbarra, wtipo, wnumcoleta, SQL As String
            Dim wcontador As Integer
            Dim wDesc As Object
            Dim qtd_saldo As Decimal

            wcodbarra = txt_codprod.Text()

            lbl_codbarras.Text = txt_codprod.Text()

            ' For types 5 to 7 the text is a product code, so Vnumcoleta receives that code rather
            ' than a batch number.
            wnumcoleta = txt_codprod.Text()
            Vnumcoleta = wnumcoleta


            ' Virtual counts area 'V'; otherwise only 'AE' addresses above level 0. SUM without
            ' GROUP BY always returns one row; with no match, es1_cod and es1_desc are NULL and
            ' quantidade is 0, and the product is not found.
            If rb_virtual.Checked = True Then
                SQL = "SELECT p.es1_cod, p.es1_desc, round(ifnull(SUM(qt),0)) quantidade FROM endereco e, " & stringTipoBanco & ".es1p p WHERE codprod = @codprod AND area = 'V' AND p.es1_cod = e.codprod "
            Else
                SQL = "SELECT p.es1_cod, p.es1_desc, round(ifnull(SUM(qt),0)) quantidade FROM endereco e, " & stringTipoBanco & ".es1p p WHERE codprod = @codprod AND tipoender = 'AE' AND nivel > 0 AND p.es1_cod = e.codprod "
            End If
            wcontador = 0
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(SQL, conexaoMySql)
                ' Unlike types 1 to 4, the raw text is bound without Val, so MySQL compares the
                ' string itself against codprod.
                comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text())
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader


                Do While leitorDataReader.Read
                    ' The one row of an empty SUM carries no product: not found.
                    If IsDBNull(leitorDataReader.Item("es1_cod")) Then Exit Do

                    wDesc = leitorDataReader.Item("es1_desc")
                    txt_codprod.Text = leitorDataReader.Item("es1_cod")
                    ' This rounded total is cleared again by ResetText below, so only txt_saldo
                    ' keeps the quantity.
                    txt_qtsaida.Text = Math.Round(leitorDataReader.Item("quantidade"))
                    qtd_saldo = leitorDataReader.Item("quantidade")

                    txt_descricao_produto.Text = wDesc

                    txt_descricao_produto.Refresh()

                    lbl_descricao.Text = wDesc

                    lbl_descricao.Left = (Me.Width - lbl_descricao.Width) / 2

                    txt_saldo.Text = qtd_saldo
                    ' Leaves the quantity box empty so the operator types the amount to take out.
                    txt_qtsaida.ResetText()

                    wcontador += 1

                Loop


            Catch erro As Exception
                ' Here an error shows a message instead of closing the form; execution then
                ' reaches the count check, so "Etiqueta Não encontrada" can follow.
                MsgBox("Algo deu errado:" & erro.ToString())
            Finally
                leitorDataReader.Close()
                conexaoMySql.Close()
            End Try

            If wcontador = 0 Then
                MsgBox("Etiqueta Não encontrada", vbCritical, "Não Localizamos")
                limpar_campos()
                Exit Sub
            Else

                txt_codprod.Enabled = False
                ' Unlike label types, the quantity stays editable and gets focus, because the
                ' operator chooses how much to withdraw.
                txt_qtsaida.Enabled = True

                Button2.Enabled = True

                txt_operador.Enabled = True
                txt_qtsaida.Focus()
            End If

        End If

        If txt_tipo_operacao.Text() = 6 Then

            Dim wcodbarra, wtipo, wnumcoleta, SQL As String
            Dim wcontador As Integer
            Dim wDesc As Object
            Dim qtd_saldo As Decimal

            wcodbarra = txt_codprod.Text()

            lbl_codbarras.Text = txt_codprod.Text()

            wnumcoleta = txt_codprod.Text()
            Vnumcoleta = wnumcoleta


            ' Type 6 counts AE addresses above level 0, excluding areas P, D and Q. The sum is not
            ' rounded, so txt_saldo can show decimals.
            SQL = "SELECT p.es1_cod, p.es1_desc, ifnull(SUM(qt),0) quantidade FROM endereco e, " & stringTipoBanco & ".es1p p WHERE codprod = @codprod AND tipoender = 'AE' AND nivel > 0 and area not in ('P','D','Q') AND p.es1_cod = e.codprod"

            wcontador = 0
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(SQL, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text())
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader


                Do While leitorDataReader.Read
                    ' The one row of an empty SUM carries no product: not found.
                    If IsDBNull(leitorDataReader.Item("es1_cod")) Then Exit Do

                    wDesc = leitorDataReader.Item("es1_desc")
                    txt_codprod.Text = leitorDataReader.Item("es1_cod")
                    txt_qtsaida.Text = Math.Round(leitorDataReader.Item("quantidade"))
                    qtd_saldo = leitorDataReader.Item("quantidade")

                    txt_descricao_produto.Text = wDesc

                    txt_descricao_produto.Refresh()

                    lbl_descricao.Text = wDesc
                    lbl_descricao.Left = (Me.Width - lbl_descricao.Width) / 2

                    txt_saldo.Text = qtd_saldo
                    txt_qtsaida.ResetText()

                    wcontador += 1

                Loop


            Catch erro As Exception
                ' Exit Sub inside Catch still runs Finally first, and skips the not-found check.
                MsgBox("erro ao transferir" & erro.ToString())
                Exit Sub
            Finally
                leitorDataReader.Close()
                conexaoMySql.Close()
            End Try


            If wcontador = 0 Then
                MsgBox("Etiqueta Não encontrada", vbCritical, "Não Localizamos")
                limpar_campos()
                Exit Sub
            Else

                txt_codprod.Enabled = False
                txt_qtsaida.Enabled = True

                Button2.Enabled = True

                txt_operador.Enabled = True
                txt_qtsaida.Focus()
            End If

        End If
        If txt_tipo_operacao.Text() = 7 Then
            Dim wcodbarra, wtipo, wnumcoleta, SQL As String
            Dim wcontador As Integer
            Dim wDesc As Object
            Dim qtd_saldo As Decimal

            wcodbarra = txt_codprod.Text()

            lbl_codbarras.Text = txt_codprod.Text()

            wnumcoleta = txt_codprod.Text()
            Vnumcoleta = wnumcoleta


            ' Type 7 counts only area Q, with no address-type or level filter.
            SQL = "SELECT p.es1_cod, p.es1_desc, ifnull(SUM(qt),0) quantidade FROM endereco e, " & stringTipoBanco & ".es1p p WHERE codprod = @codprod AND  area in ('Q') AND p.es1_cod = e.codprod"

            wcontador = 0
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(SQL, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text())
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader


                Do While leitorDataReader.Read
                    ' The one row of an empty SUM carries no product: not found.
                    If IsDBNull(leitorDataReader.Item("es1_cod")) Then Exit Do

                    wDesc = leitorDataReader.Item("es1_desc")
                    txt_codprod.Text = leitorDataReader.Item("es1_cod")
                    txt_qtsaida.Text = Math.Round(leitorDataReader.Item("quantidade"))
                    qtd_saldo = leitorDataReader.Item("quantidade")

                    txt_descricao_produto.Text = wDesc

                    txt_descricao_produto.Refresh()

                    lbl_descricao.Text = wDesc
                    lbl_descricao.Left = (Me.Width - lbl_descricao.Width) / 2

                    txt_saldo.Text = qtd_saldo
                    txt_qtsaida.ResetText()

                    wcontador += 1

                Loop


            Catch erro As Exception
                MsgBox("erro ao transferir" & erro.ToString())
                Exit Sub
            Finally
                leitorDataReader.Close()
                conexaoMySql.Close()
            End Try


            If wcontador = 0 Then
                MsgBox("Produto Não encontrado", vbCritical, "Não Localizamos")
                limpar_campos()
                Exit Sub
            Else

                txt_codprod.Enabled = False
                txt_qtsaida.Enabled = True

                Button2.Enabled = True

                txt_operador.Enabled = True
                txt_qtsaida.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns the idendereco of the first free, unblocked address matching the filter chosen by
    ''' Tipo ("A", "P" or "O"). When nothing matches, it calls itself with another filter. Return
    ''' type is Object.
    ''' </summary>
    Public Function buscar_endereco(ByVal Tipo As String, ByVal rua As String, ByVal predio As String, ByVal nivel As String, ByVal apto As String, ByVal deposito As String, ByVal tipopalete As String)


        Dim Wsql, endereco As String
        Dim idendereco As Object


        ' "A" looks at streets from @rua onward and buildings up to @predio, above the given
        ' level, outside areas P and D.
        If Tipo = "A" Then
            Wsql = "SELECT 
                DEPOSITO, RUA, PREDIO, NIVEL, APTO, idendereco
                FROM ENDERECO
                WHERE BLOQUEIO     =  'N'
                  AND SITUACAO     =  'L'
                  AND RUA          >= ifnull(@rua,1)
                  AND PREDIO       <=  ifnull(@predio,1)
                  AND NIVEL        > @nivel
                  AND deposito       = @deposito
                  and area not in('P','D')
                ORDER BY RUA , PREDIO, NIVEL, APTO  limit 1"
        End If


        If Tipo = "P" Then

            ' Runs before the parameters are bound, where nArea supplies @area for this filter.
            buscar_area(txt_codprod.Text(), txt_deposito.Text())

            ' "P" adds the product's area, buildings from @predio onward and a nonzero level.
            Wsql = "SELECT 
                DEPOSITO, RUA, PREDIO, NIVEL, APTO, idendereco
                FROM ENDERECO
                WHERE BLOQUEIO     =  'N'
                  AND SITUACAO     =  'L'
                  AND NIVEL        <> 0
                  AND RUA          >= ifnull(@rua,1)
                  AND PREDIO       >=  ifnull(@predio,1)
                  AND NIVEL        > @nivel
                  AND deposito       = @deposito
                  and area          = @area
                  and area not in('P','D')
                ORDER BY RUA , PREDIO, NIVEL, APTO limit 1"


        End If

        If Tipo = "O" Then
            ' "O" is the widest filter: only level, deposit and the P/D exclusion.
            Wsql = "SELECT 
                DEPOSITO, RUA, PREDIO, NIVEL, APTO, idendereco
                FROM ENDERECO
                WHERE BLOQUEIO     =  'N'
                  AND SITUACAO     =  'L'
                  AND NIVEL       > @nivel
                  AND deposito       = @deposito
                  and area not in('P','D')
                ORDER BY RUA , PREDIO, NIVEL, APTO limit 1"

        End If


        ' contador is shared, so each nested call resets it, and the outer call reads it before
        ' recursing.
        contador = 0


        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(Wsql, conexaoMySql)
        ' Appending "" turns a Nothing argument into an empty string.
        comandoMySQl.Parameters.AddWithValue("@rua", rua & "")
        comandoMySQl.Parameters.AddWithValue("@predio", predio & "")
        ' Val("2") gives 2, so only addresses with level 3 or higher qualify.
        comandoMySQl.Parameters.AddWithValue("@nivel", Val(nivel))
        comandoMySQl.Parameters.AddWithValue("@deposito", Val(deposito))
        ' @area is bound for every type but appears only in the "P" query.
        comandoMySQl.Parameters.AddWithValue("@area", nArea & "")
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader

        ' LIMIT 1 means at most one row, so the fields below describe the single address found.
        Do While leitorDataReader.Read

            rua_d = leitorDataReader.Item("rua")
            predio_d = leitorDataReader.Item("predio")
            nivel_d = leitorDataReader.Item("nivel")
            apto_d = leitorDataReader.Item("apto")
            deposito_d = leitorDataReader.Item("deposito")

            idendereco = leitorDataReader.Item("idendereco")

            contador += 1

        Loop
        leitorDataReader.Close()
        conexaoMySql.Close()

        ' When tentativas starts at 0, the retries go: miss gives 1 and retries "A"; miss gives 2
        ' and returns "O"; miss gives 3 and retries "A"; miss gives 4, shows the message and
        ' returns Nothing.
        If contador = 0 Then
            tentativas += 1

            If tentativas = 2 Then


                Return buscar_endereco("O", rua, predio, nivel, apto, deposito, 1)

            Else

                If tentativas > 3 Then

                    MsgBox("Não localizado endereço com a mesma caracteristica", vbCritical, "Erro")

                    ' Leaving here returns Nothing to the caller.
                    Exit Function

                Else

                    ' The nested result is kept and returned by the final Return below.
                    idendereco = buscar_endereco("A", rua, predio, nivel, apto, deposito, 1)


                End If

            End If
        Else

            Return idendereco

        End If

        Return idendereco


    End Function


    ''' <summary>
    ''' For types 1-2 carrega_saldo already ran inside carregar_produto. This second call looks up
    ''' the product code now in txt_codprod and can overwrite txt_idendereco_saida and txt_saldo for
    ''' types 1, 2 and 5 to 7.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        carregar_produto()
        ' Types 3 and 4 take the address and balance from the label; a code not found cleared the screen.
        If txt_tipo_operacao.Text = "" Or txt_tipo_operacao.Text = "3" Or txt_tipo_operacao.Text = "4" Then Exit Sub
        ' Reached only for types 1, 2 and 5 to 7: the code box is locked and the description
        ' copied to the label before the second balance lookup.
        txt_codprod.Enabled = False
        lbl_descricao.Text = txt_descricao_produto.Text
        txt_qtsaida.Focus()
        carrega_saldo()


    End Sub

    ''' <summary>
    ''' Finds one address holding stock of the product in txt_codprod and shows its id and rounded
    ''' balance. The address filter comes from the radio buttons: street 70 for virtual, area 'P'
    ''' for selection.
    ''' </summary>
    Sub carrega_saldo()
        Dim Tipo As Object

        'Carrega saldo

        If rb_virtual.Checked = True Then
            Tipo = "e.rua = 70"
        End If

        If rb_selecao.Checked = True Then
            Tipo = "e.area = 'P'"
        End If

        ' Groups positive quantities by address and keeps one group. With no ORDER BY, the address
        ' returned is whichever group MySQL yields first.
        Dim WsqlEnde As Object = "SELECT SUM(qt) saldo, idendereco FROM endereco e WHERE " & Tipo & " AND e.codprod = @codprod AND e.qt > 0 GROUP BY idendereco limit 1"

        Dim wcontador As Decimal
        wcontador = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(WsqlEnde, conexaoMySql)
            ' Val again: a code such as "00123" is matched as 123.
            comandoMySQl.Parameters.AddWithValue("@codprod", Val(txt_codprod.Text()))
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            Do While leitorDataReader.Read
                txt_idendereco_saida.Text = leitorDataReader.Item("idendereco")
                ' Math.Round on a Decimal rounds halves to even, so 12.5 shows as 12 and 13.5 as
                ' 14.
                txt_saldo.Text = Math.Round(leitorDataReader.Item("saldo"))

                wcontador += 1
            Loop
            ' No stock clears the operator name and warns; stock found unlocks the quantity and
            ' Button2 and moves focus there.
            If wcontador = 0 Then
                lbloperador.Text = ""
                lbloperador.Refresh()
                MsgBox("Produto Sem Saldo para operação", vbOKOnly, "Atenção")
            Else
                Button2.Enabled = True
                txt_qtsaida.Enabled = True
                txt_codprod.Enabled = False
                txt_qtsaida.Focus()
            End If


        Catch erro As Exception
            ' Any error closes the form; Finally still closes the reader and connection.
            Me.Close()

        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the lookup on every key release, so the name updates while the id is typed; an unknown
    ''' or partial id blanks the label.
    ''' </summary>
    Private Sub Txt_operador_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_operador.KeyUp

        Dim wcontador As Decimal
        Dim SQL As String


        SQL = "SELECT nome
                                    FROM ellenia.tbt_usuario
                                    WHERE  ellenia.tbt_usuario.id = @id"
        wcontador = 0
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(SQL, conexaoMySql)
            ' Val reads leading digits: "12a" queries id 12 and an empty box queries id 0.
            comandoMySQl.Parameters.AddWithValue("@id", Val(txt_operador.Text()))
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            Do While leitorDataReader.Read
                Dim wDesc As Object

                wDesc = leitorDataReader.Item("nome")
                lbloperador.Text = wDesc
                lbloperador.Refresh()

                wcontador += 1
            Loop
            If wcontador = 0 Then
                lbloperador.Text = ""
                lbloperador.Refresh()

            End If
        Catch erro As Exception
            Me.Close()
        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Highlights the code box in beige while it has focus; Leave restores white.
    ''' </summary>
    Private Sub Txt_codprod_Enter(sender As Object, e As EventArgs) Handles txt_codprod.Enter
        txt_codprod.BackColor = System.Drawing.Color.Beige
    End Sub

    Private Sub Txt_codprod_Leave(sender As Object, e As EventArgs) Handles txt_codprod.Leave
        txt_codprod.BackColor = System.Drawing.Color.White
    End Sub
End Class
