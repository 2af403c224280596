' Closes a stock count held in the inventario table. A load fills the grid with per-product totals
' and enables btn_fechar only when no product still has a status 'A' row. After confirmation,
' processar_inventario posts each product's difference through fnMovimentacao, writes per-location
' rows into movend with gerarMovimentoEndereco, overwrites endereco with atualiza_enderecos and
' copies inventario into historico_inventario. It then empties inventario with limpar_tabela, but
' only if falhaFechamento stayed False. Several steps share the flag and the conexaoMySql1
' variable, and each step opens its own connection from stringConexao.
Imports MySql.Data.MySqlClient
Public Class FrmFecharInventario
    ''' <summary>
    ''' Set by any step of the close that fails, so the count is kept and no success is reported.
    ''' </summary>
    Dim falhaFechamento As Boolean

    ''' <summary>
    ''' Moves the title, version and user labels into the header picture box's controls, so their
    ''' positions become relative to it and they draw on top of it. The version label shows fixed
    ''' text, unlike the assembly version that gerarMovimentoEndereco stores in movend. The user
    ''' label joins FrmLogin.var_cdusur and FrmLogin.var_usuario with one space.
    ''' </summary>
    Private Sub FrmFecharInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lbl_titulo.Text = "Fechamento Inventário"
        lbl_versao.Text = "2.0.0.3"
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

    End Sub

    ''' <summary>
    ''' Loads the grid, then refreshes the two counters and colours the rows. mudar_cor must run
    ''' after the binding, since it reads the Diferenca column of the rows just bound.
    ''' carregar_pendencias decides whether btn_fechar can start the close.
    ''' </summary>
    Private Sub btn_carregar_Click(sender As Object, e As EventArgs) Handles btn_carregar.Click
        Dim sql As String

        conexaoMySql1 = New MySqlConnection(stringConexao)
        conexaoMySql1.Close()
        conexaoMySql1.Open()

        ' Returns one row per distinct nonzero codprod. Picking sums qt over status 'O' rows with
        ' TIPOENDER 'AP', Pulmao does the same over 'AE', and Antes sums qt over contador 2 rows
        ' of any status. IFNULL makes each total 0 when no row matches, so Diferenca is never
        ' NULL. Example: 'AP' rows of 5 and 7, one 'AE' row of 20 and contador 2 rows totalling 30
        ' give Picking 12, Pulmao 20 and Diferenca 2. Unlike the posting query in
        ' processar_inventario, Picking and Pulmao here are not limited to contador 1.
        sql = "SELECT relinventario.*, (relinventario.picking + relinventario.pulmao)-relinventario.antes Diferenca FROM(
                                SELECT DISTINCT
                                       codprod, (SELECT p.es1_desc  FROM sglinx.es1p p WHERE inv.codprod = p.es1_cod)descricao,
                                       IFNULL((SELECT   SUM(E.QT) TOTAL_PICKING
                                            FROM inventario E
                                           WHERE     E.TIPOENDER = 'AP'
                                                 AND E.STATUS = 'O'
                                                 AND e.codprod = inv.codprod
                                        GROUP BY E.CODPROD),0)
                                          Picking,
                                       IFNULL((SELECT   SUM(E.QT) TOTAL_PULMAO
                                            FROM fentania.inventario E
                                           WHERE     E.TIPOENDER = 'AE'
                                                 AND E.STATUS = 'O'
                                                 AND inv.codprod = E.CODPROD
                                        GROUP BY e.CODPROD),0)
                                          Pulmao, 
                                          IFNULL((SELECT SUM(qt) FROM fentania.inventario WHERE contador = '2' AND codprod = inv.codprod),0) Antes
                                  FROM inventario inv WHERE inv.codprod <> 0)relinventario "
        Dim comando As New MySqlDataAdapter(sql, conexaoMySql1)
        Dim ds As DataSet = New DataSet()

        ' The name "customer" is only the table's key inside the DataSet, and DataMember below
        ' must use the same name to select it.
        comando.Fill(ds, "customer")
        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        DataGridView1.DataSource = Nothing
        ' DataSource points at the whole DataSet, and DataMember on the next line picks the one
        ' table to show.
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()

        carregar_pendencias()
        carregar_finalizados()
        mudar_cor()
    End Sub

    ''' <summary>
    ''' Colours each bound row by its Diferenca value: zero gets beige with black text, positive
    ''' gets green with white, and negative gets salmon with black. The comparisons with the string
    ''' "0" are late bound, and VB compares a numeric value with a string as numbers, so 2.5 is
    ''' greater than "0" and -1 is less. The three tests exclude each other, so a row gets one
    ''' style, and each of the three cases makes its first cell read-only.
    ''' </summary>
    Sub mudar_cor()
        Dim i As Integer
        ' The row count is read once before the loop. The loop changes only styles and never adds
        ' or removes rows, so the count stays valid.
        Dim RowCount As Integer = DataGridView1.Rows.Count
        For i = 0 To RowCount - 1 Step 1

            If DataGridView1.Rows(i).Cells("Diferenca").Value = "0" Then
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Beige
                DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                DataGridView1.Rows(i).Cells(0).ReadOnly = True
            End If

            If DataGridView1.Rows(i).Cells("Diferenca").Value > "0" Then
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Green
                DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.White
                DataGridView1.Rows(i).Cells(0).ReadOnly = True
            End If

            If DataGridView1.Rows(i).Cells("Diferenca").Value < "0" Then
                DataGridView1.Rows(i).DefaultCellStyle.BackColor = Color.Salmon
                DataGridView1.Rows(i).DefaultCellStyle.ForeColor = Color.Black
                DataGridView1.Rows(i).Cells(0).ReadOnly = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Counts distinct nonzero products that still have a status 'A' row. If any exist, the count
    ''' is shown, a warning appears and btn_fechar is disabled; zero shows "0000" and enables the
    ''' button. Only this method sets btn_fechar.Enabled, so the gate holds until the next load.
    ''' Button1 and Button2 reach processar_inventario without this check.
    ''' </summary>
    Sub carregar_pendencias()
        Dim sql As String
        Dim qtd_itens As Object
        sql = "SELECT count(DISTINCT codprod) itens FROM inventario WHERE STATUS = 'A' and codprod <> 0"
        Try
            conexaoMySql1 = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql1)
            conexaoMySql1.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            ' COUNT returns exactly one row, so the loop runs once and qtd_itens ends up holding
            ' that count.
            Do While leitorDataReader.Read
                qtd_itens = leitorDataReader("itens")
            Loop
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql1.Close()
        End Try

        ' qtd_itens is an Object, so the comparison with 0 is late bound and made as a number.
        If qtd_itens > 0 Then
            lbl_pendencias.Text = qtd_itens
            MsgBox("Este inventário não pode ser fechado, favor Verifica", vbCritical, "Atenção")
            btn_fechar.Enabled = False

        Else
            lbl_pendencias.Text = "0000"
            btn_fechar.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Counts distinct products with any status 'O' row and shows the figure in Label3. Unlike the
    ''' pending count, codprod 0 is not excluded here, so status 'O' rows with codprod 0 add one to
    ''' this figure. Zero shows the same "0000" placeholder as the pending label.
    ''' </summary>
    Sub carregar_finalizados()
        Dim sql As String
        Dim qtd_itens As Object
        sql = "SELECT count(DISTINCT codprod) itens FROM inventario WHERE STATUS = 'O'"
        Try
            conexaoMySql1 = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql1)
            conexaoMySql1.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            Do While leitorDataReader.Read
                qtd_itens = leitorDataReader("itens")
            Loop
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql1.Close()
        End Try

        If qtd_itens > 0 Then
            Label3.Text = qtd_itens
        Else
            Label3.Text = "0000"
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation before the one-time close. MessageBoxDefaultButton.Button2 makes No
    ''' the default, so pressing Enter alone does not start the close. Only Yes runs
    ''' processar_inventario, and any other result exits.
    ''' </summary>
    Private Sub btn_fechar_Click(sender As Object, e As EventArgs) Handles btn_fechar.Click
        Dim Questao As DialogResult
        Questao = MessageBox.Show("Este processo é executado apenas uma vez:" & vbCrLf & vbCrLf & "Tem certeza que quer continuar?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' If the yes button was pressed ...
        Select Case Questao
            Case DialogResult.Cancel
                Exit Sub
            Case DialogResult.No
                Exit Sub

            Case DialogResult.Yes
                processar_inventario()
        End Select


    End Sub

    ''' <summary>
    ''' Runs the whole close on the UI thread in a fixed order: per-product postings, per-location
    ''' movements, the endereco update, the archive and then the delete. Each Refresh of lbl_status
    ''' repaints the label at once, because the form does not repaint on its own while this method
    ''' holds the thread. Nothing here runs in a transaction, so writes made before a failure stay
    ''' in the database.
    ''' </summary>
    Sub processar_inventario()

        Dim sql As String
        lbl_status.Text = "Iniciando Movimentação"
        lbl_status.Refresh()

        ' Only products with at least one status 'O' row are posted. Picking and Pulmao sum the
        ' closed ('O') count rows, as the grid shows them. Example: closed rows of 40 (AP) and 60
        ' (AE) with Antes 90 post a difference of 10.
        sql = "SELECT relinventario.*, (relinventario.picking + relinventario.pulmao)-relinventario.antes diferenca FROM(
                                SELECT DISTINCT
                                       codprod,
                                       IFNULL((SELECT   SUM(E.QT) TOTAL_PICKING
                                            FROM inventario E
                                           WHERE     E.TIPOENDER = 'AP'
                                                 AND E.STATUS = 'O'
                                                 AND e.codprod = inv.codprod
                                                 AND e.contador = 1
                                        GROUP BY E.CODPROD),0)
                                          Picking,
                                       IFNULL((SELECT   SUM(E.QT) TOTAL_PULMAO
                                            FROM fentania.inventario E
                                           WHERE     E.TIPOENDER = 'AE'
                                                 AND E.STATUS = 'O'
                                                 AND inv.codprod = E.CODPROD
                                                 AND e.contador = 1
                                        GROUP BY e.CODPROD),0)
                                          Pulmao, 
                                          ifnull((SELECT SUM(qt) FROM fentania.inventario WHERE contador = '2' AND codprod = inv.codprod),0)Antes
                                  FROM inventario inv where inv.status = 'O')relinventario"

        ' These are Object variables, so the reader values stay late bound and the comparisons
        ' below convert them as numbers.
        Dim codprod, Picking, Pulmao, diferenca As Object
        ' Reset at the start of each run so that a flag set by an earlier attempt on this form
        ' does not block this one.
        falhaFechamento = False

        Dim conexao As New MySqlConnection(stringConexao)
        Dim comando As New MySqlCommand(sql, conexao)

        conexao.Close()
        conexao.Open()

        ' The inner DISTINCT and subqueries depend only on codprod, so each product with a status
        ' 'O' row appears once and is posted at most once per run.
        Dim reader As MySqlDataReader = comando.ExecuteReader()
        While reader.Read()

            codprod = reader("codprod")
            Picking = reader("picking")
            Pulmao = reader("pulmao")
            diferenca = reader("diferenca")

            lbl_status.Text = ("Gravando Movimentação " & codprod)
            lbl_status.Refresh()

            ' A zero difference posts nothing. The sign picks the movement type, and the signed
            ' value is passed as text: a Diferenca of -3 posts "SI" with the text of -3, and 4
            ' posts "EI" with the text of 4. A False result from fnMovimentacao marks the close as
            ' failed, and the loop goes on to the next product.
            If diferenca <> "0" Then
                Dim tipo As Object
                If diferenca < 0 Then
                    tipo = "SI"
                Else
                    tipo = "EI"
                End If
                If Not fnMovimentacao(CStr(codprod), tipo, CStr(diferenca), "B", 1, "Fechamento Invnetario") Then falhaFechamento = True
            End If

        End While
        ' The product reader and its connection are closed before the following steps open their
        ' own connections.
        reader.Close()
        conexao.Close()
        ' Both address steps read status 'O' rows from inventario, so they must run before
        ' limpar_tabela deletes that table.
        gerarMovimentoEndereco("")
        ' atualiza_enderecos writes the counted qt into endereco. The final update in
        ' limpar_tabela reads that qt through its qt = 0 test.
        atualiza_enderecos()

        ' gerar_historico copies every inventario row, and limpar_tabela then deletes them all.
        ' Swapping the two calls would archive an empty table. After a failed step the count
        ' stays, so nothing is deleted that was not posted and archived.
        gerar_historico()
        ' The flag gathers failures from fnMovimentacao, from both address steps and from
        ' gerar_historico. Rows already written to movend, endereco and historico_inventario stay,
        ' since nothing is rolled back.
        If falhaFechamento Then
            MsgBox("Erro ao fechar o Inventario, a contagem foi mantida", vbCritical, "Atenção")
            Exit Sub
        End If
        ' limpar_tabela does not set falhaFechamento. Its own errors show a message, and the
        ' success message below still appears.
        limpar_tabela()
        MsgBox("Inventario Atualizado com Sucesso")
        ' The form closes only on the success path; after a failure it stays open with the count
        ' kept.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies counted quantities into endereco. For each distinct status 'O' inventario row, it
    ''' sets codprod and qt on the endereco row with the same deposito, rua, predio, nivel and apto.
    ''' When a location has several such rows, each update overwrites the previous one, and endereco
    ''' keeps the row read last. The ORDER BY sorts by location only, so the query does not fix the
    ''' order among rows of one location.
    ''' </summary>
    Sub atualiza_enderecos()

        lbl_status.Text = "Atualizando Endereços... Aguarde!!!"
        lbl_status.Refresh()

        lbl_status.Text = "Gerando Movimentação dos Pickings... Aguarde!!!"
        lbl_status.Refresh()
        Dim sql As String
        ' Grouping on every selected column works like DISTINCT: rows identical in all these
        ' columns produce one update for the location.
        sql = "SELECT DEPOSITO, DATA, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, CONTADOR, LADO, STATUS, TIPOENDER, DATAVALIDADE
                                FROM fentania.inventario
                                WHERE STATUS = 'O'
                                GROUP BY DEPOSITO, DATA, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, CONTADOR, LADO, STATUS, TIPOENDER, DATAVALIDADE
                                ORDER BY DEPOSITO, RUA, PREDIO, NIVEL, APTO"

        Dim deposito, rua, predio, nivel, apto, codprod, qt As Object

        Dim conexao
        Dim reader
        Try
            conexao = New MySqlConnection(stringConexao)
            Dim comando As New MySqlCommand(sql, conexao)
            conexao.Close()
            ' ClearAllPools empties the connection pools, so the Open that follows makes a new
            ' server connection instead of reusing a pooled one.
            MySqlConnection.ClearAllPools()
            conexao.Open()
            Dim leitor As MySqlDataReader = comando.ExecuteReader()
            While leitor.Read()
                ' These values of the outer row become the parameters of the per-location update
                ' below.
                deposito = leitor("deposito")
                rua = leitor("rua")
                predio = leitor("predio")
                nivel = leitor("nivel")
                apto = leitor("apto")
                codprod = leitor("codprod")
                qt = leitor("qt")

                lbl_status.Text = String.Format("Gerando Movimentação dos Pickings... {0} Aguarde!!!", codprod)
                lbl_status.Refresh()

                ' This inner Try keeps the loop going when one location fails, for example when
                ' CDbl meets a NULL qt. A message is shown and the close is marked as failed, and
                ' the remaining rows are still written.
                Try
                    Dim comandoSQl
                    comandoSQl = "update fentania.endereco set codprod = @codprod, qt = @qt where deposito = @deposito and rua = @rua and predio = @predio and nivel = @nivel and apto = @apto "
                    ' A new connection is made for each location, because the outer reader keeps
                    ' conexao busy and a MySqlConnection allows one open reader at a time.
                    conexaoMySql1 = New MySqlConnection(stringConexao)
                    Dim comandoEndereco As New MySqlCommand(comandoSQl, conexaoMySql1)
                    comandoEndereco.Parameters.AddWithValue("@codprod", codprod)
                    comandoEndereco.Parameters.AddWithValue("@qt", CDbl(qt))
                    comandoEndereco.Parameters.AddWithValue("@deposito", deposito)
                    comandoEndereco.Parameters.AddWithValue("@rua", rua)
                    comandoEndereco.Parameters.AddWithValue("@predio", predio)
                    comandoEndereco.Parameters.AddWithValue("@nivel", nivel)
                    comandoEndereco.Parameters.AddWithValue("@apto", apto)
                    conexaoMySql1.Close()
                    MySqlConnection.ClearAllPools()
                    conexaoMySql1.Open()
                    ' ExecuteReader runs the UPDATE, which returns no rows, and the reader is
                    ' closed at once. A location with no matching endereco row updates nothing and
                    ' raises no error, so it is not flagged.
                    reader = comandoEndereco.ExecuteReader()
                    reader.Close()
                    conexaoMySql1.Close()
                Catch ex As Exception
                    falhaFechamento = True
                    ' The message appears once per failed location, and each dialog blocks the
                    ' loop until it is dismissed.
                    MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 8", vbOKOnly)
                End Try

            End While
        Catch ex As Exception
            ' An error outside the per-row Try, such as in the query or the read, ends the loop.
            ' Locations not yet read keep their old endereco values.
            falhaFechamento = True
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexao.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Copies every inventario row, whatever its status, into historico_inventario.
    ''' codfuncfechamento is fixed to 0 and dh_registro takes the server clock. An error here is
    ''' shown and stops the close before limpar_tabela.
    ''' </summary>
    Sub gerar_historico()

        lbl_status.Text = "Gerando históricos... Aguarde!!!"
        lbl_status.Refresh()

        Try
            Dim sql As String
            sql = "INSERT INTO fentania.historico_inventario (DATA,
                                         AREA,
                                         deposito,
                                         rua,
                                         predio,
                                         nivel,
                                         apto,
                                         codprod,
                                         qt,
                                         contador,
                                         lado,
                                         STATUS,
                                         tipoender,
                                         datavalidade,
                                         codfunc,
                                         dhdigitacao,
                                         codfuncfechamento,
                                         dh_registro
                                        )
                               SELECT DATA,
                                         AREA,
                                         deposito,
                                         rua,
                                         predio,
                                         nivel,
                                         apto,
                                         codprod,
                                         qt,
                                         contador,
                                         lado,
                                         STATUS,
                                         tipoender,
                                         datavalidade,
                                         codfunc,
                                         dhdigitacao,
                                         0 as codfuncfechamento,
                                         SYSDATE() dh_registro
                                 FROM fentania.inventario inv"
            conexaoMySql1 = New MySqlConnection(stringConexao)
            conexaoMySql1.Close()
            MySqlConnection.ClearAllPools()
            conexaoMySql1.Open()
            Dim comandoMySQl As New MySqlCommand(sql, conexaoMySql1)
            ' The INSERT ... SELECT runs as one statement when ExecuteReader is called. The reader
            ' it returns has no rows and is closed at once so the connection can close.
            Dim leitorDataReader10 As MySqlDataReader = comandoMySQl.ExecuteReader
            leitorDataReader10.Close()
            conexaoMySql1.Close()

        Catch ex As Exception
            MsgBox("erro ao criar historico", vbOKOnly)
            falhaFechamento = True
        End Try

    End Sub

    ''' <summary>
    ''' Empties inventario and then, in a separate Try, sets situacao to 'L' and codprod to 0 on
    ''' every endereco row with tipoender 'AE', qt 0, codprod above 0 and nivel above 0. Each
    ''' statement has its own Try, so the update runs even when the delete fails. Example: an 'AE'
    ''' location counted with codprod 123 and qt 0 gets those values from atualiza_enderecos and is
    ''' then reset here to codprod 0. Neither Catch sets falhaFechamento.
    ''' </summary>
    Sub limpar_tabela()

        lbl_status.Text = "Limpando Inventario... Aguarde!!!"
        lbl_status.Refresh()

        Dim qrydeletetabimport As Object
        Try
            ' delete manual
            qrydeletetabimport = "delete from fentania.inventario"
            conexaoMySql1 = New MySqlConnection(stringConexao)
            conexaoMySql1.Close()
            MySqlConnection.ClearAllPools()
            conexaoMySql1.Open()
            Dim comandoMySQl As New MySqlCommand(qrydeletetabimport, conexaoMySql1)
            ' The DELETE has no WHERE, so every inventario row is removed, whatever its status.
            Dim leitorDataReader1 As MySqlDataReader = comandoMySQl.ExecuteReader
            leitorDataReader1.Close()
            conexaoMySql1.Close()
        Catch ex As Exception
            MsgBox("erro ao criar historico", vbOKOnly)
        End Try

        Try
            ' atualizar enderecos de pulmao para livres
            qrydeletetabimport = "UPDATE endereco SET situacao = 'L', codprod = 0 WHERE tipoender = 'AE' AND qt = 0 AND codprod > 0 AND nivel > 0"
            conexaoMySql1 = New MySqlConnection(stringConexao)
            conexaoMySql1.Close()
            MySqlConnection.ClearAllPools()
            conexaoMySql1.Open()
            Dim comandoMySQl As New MySqlCommand(qrydeletetabimport, conexaoMySql1)
            Dim leitorDataReader2 As MySqlDataReader = comandoMySQl.ExecuteReader
            leitorDataReader2.Close()
            conexaoMySql1.Close()
        Catch ex As Exception
            MsgBox("erro ao criar historico", vbOKOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Writes movend rows by comparing inventario rows that share a location. It makes two passes:
    ''' first over distinct status 'O' rows with TIPOENDER 'AP', then over 'AE'. For each outer row,
    ''' it reads the inventario rows at the same deposito, rua, predio, nivel and apto, together
    ''' with that location's idendereco. Each inner row is compared with the outer row: a different
    ''' codprod writes 'SI', the same codprod with a higher qt writes 'EI', a lower qt writes 'SI',
    ''' and an equal qt writes nothing. Each written row carries the inner row's own rounded qt, not
    ''' the difference.
    ''' </summary>
    Sub gerarMovimentoEndereco(ByVal cCodprod As String)

        lbl_status.Text = "Gerando Movimentação dos Pickings... Aguarde!!!"
        lbl_status.Refresh()
        Dim sql As String
        sql = "SELECT DEPOSITO, DATA, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, CONTADOR, LADO, STATUS, TIPOENDER, DATAVALIDADE
                                FROM fentania.inventario
                                WHERE STATUS = 'O' 
                                  AND TIPOENDER = 'AP'
                                GROUP BY DEPOSITO, DATA, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, CONTADOR, LADO, STATUS, TIPOENDER, DATAVALIDADE
                                ORDER BY DEPOSITO, RUA, PREDIO, NIVEL, APTO"

        Dim deposito, rua, predio, nivel, apto, codprod, qt As Object
        ' The _inv variables hold the inner row being compared, while the plain ones declared
        ' above hold the outer row.
        Dim deposito_inv, rua_inv, predio_inv, nivel_inv, apto_inv, codprod_inv, qt_inv As Object
        Dim codendereco As Object
        Dim sql1

        Dim conexao
        Dim reader
        Try
            conexao = New MySqlConnection(stringConexao)
            Dim comando As New MySqlCommand(sql, conexao)
            conexao.Close()
            MySqlConnection.ClearAllPools()
            conexao.Open()
            Dim leitor As MySqlDataReader = comando.ExecuteReader()
            While leitor.Read()

                ' Only the location fields of the outer row go into the inner query; codprod and
                ' qt are kept for the comparison.
                deposito = leitor("deposito")
                rua = leitor("rua")
                predio = leitor("predio")
                nivel = leitor("nivel")
                apto = leitor("apto")
                codprod = leitor("codprod")
                qt = leitor("qt")

                ' The inner query in this pass does not filter on status, so rows of any status at
                ' the location are compared. The reserve-pass query below adds status = 'O'.
                sql1 = "SELECT DEPOSITO, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, 
                                        (select idendereco from fentania.endereco e where e.rua = i.rua and e.predio = i.predio and e.nivel = i.nivel and e.apto = i.apto and e.deposito = i.deposito) as idendereco
                                        FROM fentania.inventario i
                                        WHERE i.DEPOSITO = @deposito
                                          AND i.RUA = @rua
                                          AND i.PREDIO = @predio
                                          AND i.NIVEL = @nivel
                                          AND i.APTO = @apto"

                ' Its own connection, as in the reserve pass: the outer reader holds the other one.
                conexaoMySql1 = New MySqlConnection(stringConexao)
                conexaoMySql1.Open()
                Dim comando1 As New MySqlCommand(sql1, conexaoMySql1)
                comando1.Parameters.AddWithValue("@deposito", deposito)
                comando1.Parameters.AddWithValue("@rua", rua)
                comando1.Parameters.AddWithValue("@predio", predio)
                comando1.Parameters.AddWithValue("@nivel", nivel)
                comando1.Parameters.AddWithValue("@apto", apto)
                ' CloseConnection ties the connection to reader10, so closing reader10 at the end
                ' of the location also closes the connection. reader10 keeps its own connection,
                ' so the new conexaoMySql1 made for each insert below does not affect it.
                Dim reader10 As MySqlDataReader = comando1.ExecuteReader(CommandBehavior.CloseConnection)
                While reader10.Read

                    deposito_inv = reader10("deposito")
                    rua_inv = reader10("rua")
                    predio_inv = reader10("predio")
                    nivel_inv = reader10("nivel")
                    apto_inv = reader10("apto")
                    codprod_inv = reader10("codprod")
                    qt_inv = reader10("qt")
                    ' The idendereco subquery must match at most one endereco row. A location with
                    ' two matches makes MySQL raise an error, which ends the pass through the
                    ' outer Catch.
                    codendereco = reader10("idendereco")

                    ' Example: a location holds two rows of product 10, with qt 8 and qt 5. For
                    ' the outer row of 8, the inner 8 is equal and writes nothing, while the inner
                    ' 5 is lower and writes 'SI' with 5. For the outer row of 5, the inner 8 is
                    ' higher and writes 'EI' with 8, and the inner 5 writes nothing. The codprod
                    ' values compare late bound.
                    If codprod_inv <> codprod Then
                        ' numtrans is fetched before the Try, so an error from retorna_transacao
                        ' is not caught by the inner Catch and ends this pass through the outer
                        ' one. Each movement row gets its own call.
                        Dim numtrans = FrmSaidaSelecao.retorna_transacao
                        Try

                            'insere na base de movimentações 
                            Dim sqlMov As String
                            ' The SELECT yields one row per endereco row with this idendereco.
                            ' When the location has no endereco row, idendereco is NULL and the
                            ' WHERE matches nothing, so no movend row is written, with no error
                            ' and no flag. The date, hour and minute come from the server clock.
                            sqlMov = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  @deposito, 
                            @codprod, 
                            @rua, 
                            @predio, 
                            @nivel, 
                            @apto, 
                            @qt quantidade, 
                            sysdate()DATA, 
                            'SI'operacao, 
                            @nomeusuario nomeusuario, 
                            @codendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @codendereco"

                            conexaoMySql1 = New MySqlConnection(stringConexao)
                            conexaoMySql1.Close()
                            MySqlConnection.ClearAllPools()
                            conexaoMySql1.Open()
                            Dim comandoMov As New MySqlCommand(sqlMov, conexaoMySql1)
                            comandoMov.Parameters.AddWithValue("@deposito", deposito_inv)
                            comandoMov.Parameters.AddWithValue("@codprod", codprod_inv)
                            comandoMov.Parameters.AddWithValue("@rua", rua_inv)
                            comandoMov.Parameters.AddWithValue("@predio", predio_inv)
                            comandoMov.Parameters.AddWithValue("@nivel", nivel_inv)
                            comandoMov.Parameters.AddWithValue("@apto", apto_inv)
                            ' Math.Round with one argument rounds halves to the even neighbour:
                            ' 2.5 becomes 2 and 3.5 becomes 4.
                            comandoMov.Parameters.AddWithValue("@qt", Math.Round(CDbl(qt_inv)))
                            comandoMov.Parameters.AddWithValue("@nomeusuario", FrmLogin.var_usuario)
                            comandoMov.Parameters.AddWithValue("@codendereco", codendereco)
                            ' versao stores the running assembly's version string, and nomeusuario
                            ' stores the logged-in user from FrmLogin.
                            comandoMov.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
                            comandoMov.Parameters.AddWithValue("@numtrans", numtrans)
                            reader = comandoMov.ExecuteReader()
                            reader.Close()
                            conexaoMySql1.Close()

                        Catch ex As Exception
                            falhaFechamento = True
                            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 2", vbOKOnly)
                        End Try

                    ElseIf qt_inv > qt Then

                        Dim numtrans = FrmSaidaSelecao.retorna_transacao
                        Try

                            'insere na base de movimentações 
                            Dim sqlMov As String
                            sqlMov = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  @deposito, 
                            @codprod, 
                            @rua, 
                            @predio, 
                            @nivel, 
                            @apto, 
                            @qt quantidade, 
                            sysdate()DATA, 
                            'EI'operacao, 
                            @nomeusuario nomeusuario, 
                            @codendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @codendereco"

                            conexaoMySql1 = New MySqlConnection(stringConexao)
                            conexaoMySql1.Close()
                            MySqlConnection.ClearAllPools()
                            conexaoMySql1.Open()
                            Dim comandoMov As New MySqlCommand(sqlMov, conexaoMySql1)
                            comandoMov.Parameters.AddWithValue("@deposito", deposito_inv)
                            comandoMov.Parameters.AddWithValue("@codprod", codprod_inv)
                            comandoMov.Parameters.AddWithValue("@rua", rua_inv)
                            comandoMov.Parameters.AddWithValue("@predio", predio_inv)
                            comandoMov.Parameters.AddWithValue("@nivel", nivel_inv)
                            comandoMov.Parameters.AddWithValue("@apto", apto_inv)
                            comandoMov.Parameters.AddWithValue("@qt", Math.Round(CDbl(qt_inv)))
                            comandoMov.Parameters.AddWithValue("@nomeusuario", FrmLogin.var_usuario)
                            comandoMov.Parameters.AddWithValue("@codendereco", codendereco)
                            comandoMov.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
                            comandoMov.Parameters.AddWithValue("@numtrans", numtrans)
                            reader = comandoMov.ExecuteReader()
                            reader.Close()
                            conexaoMySql1.Close()

                        Catch ex As Exception
                            falhaFechamento = True
                            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 3", vbOKOnly)
                        End Try

                    ElseIf qt_inv < qt Then
                        Dim numtrans = FrmSaidaSelecao.retorna_transacao

                        Try

                            'insere na base de movimentações 
                            Dim sqlMov As String
                            sqlMov = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  @deposito, 
                            @codprod, 
                            @rua, 
                            @predio, 
                            @nivel, 
                            @apto, 
                            @qt quantidade, 
                            sysdate()DATA, 
                            'SI'operacao, 
                            @nomeusuario nomeusuario, 
                            @codendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @codendereco"

                            conexaoMySql1 = New MySqlConnection(stringConexao)
                            conexaoMySql1.Close()
                            MySqlConnection.ClearAllPools()
                            conexaoMySql1.Open()
                            Dim comandoMov As New MySqlCommand(sqlMov, conexaoMySql1)
                            comandoMov.Parameters.AddWithValue("@deposito", deposito_inv)
                            comandoMov.Parameters.AddWithValue("@codprod", codprod_inv)
                            comandoMov.Parameters.AddWithValue("@rua", rua_inv)
                            comandoMov.Parameters.AddWithValue("@predio", predio_inv)
                            comandoMov.Parameters.AddWithValue("@nivel", nivel_inv)
                            comandoMov.Parameters.AddWithValue("@apto", apto_inv)
                            comandoMov.Parameters.AddWithValue("@qt", Math.Round(CDbl(qt_inv)))
                            comandoMov.Parameters.AddWithValue("@nomeusuario", FrmLogin.var_usuario)
                            comandoMov.Parameters.AddWithValue("@codendereco", codendereco)
                            comandoMov.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
                            comandoMov.Parameters.AddWithValue("@numtrans", numtrans)
                            reader = comandoMov.ExecuteReader()
                            reader.Close()
                            conexaoMySql1.Close()

                        Catch ex As Exception
                            falhaFechamento = True
                            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 4", vbOKOnly)
                        End Try


                    End If

                End While
                reader10.Close()


            End While
        Catch ex As Exception
            ' An error outside the per-movement Try ends the 'AP' pass. The 'AE' pass below still
            ' runs because it has its own Try.
            falhaFechamento = True
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexao.Close()
        End Try


        ' The reserve pass follows the same rules.
        lbl_status.Text = "Gerando Movimentação dos Pulmões... Aguarde!!!"
        lbl_status.Refresh()
        ' The same outer query is used for TIPOENDER 'AE'. conexao is reassigned here, so the
        ' Finally below closes this pass's connection.
        sql = "SELECT DEPOSITO, DATA, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, CONTADOR, LADO, STATUS, TIPOENDER, DATAVALIDADE
                                FROM fentania.inventario
                                WHERE STATUS = 'O' 
                                  AND TIPOENDER = 'AE'
                                GROUP BY DEPOSITO, DATA, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, CONTADOR, LADO, STATUS, TIPOENDER, DATAVALIDADE
                                ORDER BY DEPOSITO, RUA, PREDIO, NIVEL, APTO"

        Try
            conexao = New MySqlConnection(stringConexao)
            Dim comando As New MySqlCommand(sql, conexao)
            conexao.Close()
            MySqlConnection.ClearAllPools()
            conexao.Open()
            Dim reader10 As MySqlDataReader = comando.ExecuteReader()
            While reader10.Read
                deposito = reader10("deposito")
                rua = reader10("rua")
                predio = reader10("predio")
                nivel = reader10("nivel")
                apto = reader10("apto")
                codprod = reader10("codprod")
                qt = reader10("qt")
                lbl_status.Text = String.Format("Gerando Movimentação dos Pulmões... ({0}) Aguarde!!!", codprod)
                lbl_status.Refresh()
                ' Unlike the first pass, only status 'O' rows at the location are compared.
                sql1 = "SELECT DEPOSITO, RUA, PREDIO, NIVEL, APTO, CODPROD, QT, 
                                        (select idendereco from fentania.endereco e where e.rua = i.rua and e.predio = i.predio and e.nivel = i.nivel and e.apto = i.apto and e.deposito = i.deposito) as idendereco
                                        FROM fentania.inventario i
                                        WHERE i.DEPOSITO = @deposito
                                          AND i.RUA = @rua
                                          AND i.PREDIO = @predio
                                          AND i.NIVEL = @nivel
                                          AND i.APTO = @apto and i.status = 'O'"

                ' A connection is opened for each outer row and closed after its inner reader
                ' finishes.
                Dim conexao1 As New MySqlConnection(stringConexao)
                Dim comando1 As New MySqlCommand(sql1, conexao1)
                comando1.Parameters.AddWithValue("@deposito", deposito)
                comando1.Parameters.AddWithValue("@rua", rua)
                comando1.Parameters.AddWithValue("@predio", predio)
                comando1.Parameters.AddWithValue("@nivel", nivel)
                comando1.Parameters.AddWithValue("@apto", apto)
                conexao1.Close()
                MySqlConnection.ClearAllPools()
                conexao1.Open()
                Dim reader1 As MySqlDataReader = comando1.ExecuteReader()
                While reader1.Read

                    deposito_inv = reader1("deposito")
                    rua_inv = reader1("rua")
                    predio_inv = reader1("predio")
                    nivel_inv = reader1("nivel")
                    apto_inv = reader1("apto")
                    codprod_inv = reader1("codprod")
                    qt_inv = reader1("qt")
                    codendereco = reader1("idendereco")

                    ' The branches, codes and quantities are the same as in the 'AP' pass,
                    ' including the example given there.
                    If codprod_inv <> codprod Then

                        Dim numtrans = FrmSaidaSelecao.retorna_transacao
                        Try

                            'insere na base de movimentações 
                            Dim sqlMov As String
                            sqlMov = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  @deposito, 
                            @codprod, 
                            @rua, 
                            @predio, 
                            @nivel, 
                            @apto, 
                            @qt quantidade, 
                            sysdate()DATA, 
                            'SI'operacao, 
                            @nomeusuario nomeusuario, 
                            @codendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @codendereco"

                            ' This connection is separate from the ones held by reader10 and
                            ' reader1, for the one-reader-per-connection reason given in
                            ' atualiza_enderecos.
                            Dim conexaoMov As New MySqlConnection(stringConexao)
                            conexaoMov.Close()
                            MySqlConnection.ClearAllPools()
                            conexaoMov.Open()
                            conexaoMov.Close()
                            conexaoMov.Open()
                            Dim comandoMov As New MySqlCommand(sqlMov, conexaoMov)
                            comandoMov.Parameters.AddWithValue("@deposito", deposito_inv)
                            comandoMov.Parameters.AddWithValue("@codprod", codprod_inv)
                            comandoMov.Parameters.AddWithValue("@rua", rua_inv)
                            comandoMov.Parameters.AddWithValue("@predio", predio_inv)
                            comandoMov.Parameters.AddWithValue("@nivel", nivel_inv)
                            comandoMov.Parameters.AddWithValue("@apto", apto_inv)
                            comandoMov.Parameters.AddWithValue("@qt", Math.Round(CDbl(qt_inv)))
                            comandoMov.Parameters.AddWithValue("@nomeusuario", FrmLogin.var_usuario)
                            comandoMov.Parameters.AddWithValue("@codendereco", codendereco)
                            comandoMov.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
                            comandoMov.Parameters.AddWithValue("@numtrans", numtrans)
                            reader = comandoMov.ExecuteReader()
                            reader.Close()
                            conexaoMov.Close()

                        Catch ex As Exception
                            falhaFechamento = True
                            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 5", vbOKOnly)
                        End Try

                    ElseIf qt_inv > qt Then

                        Dim numtrans = FrmSaidaSelecao.retorna_transacao
                        Try

                            'insere na base de movimentações 
                            Dim sqlMov As String
                            sqlMov = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  @deposito, 
                            @codprod, 
                            @rua, 
                            @predio, 
                            @nivel, 
                            @apto, 
                            @qt quantidade, 
                            sysdate()DATA, 
                            'EI'operacao, 
                            @nomeusuario nomeusuario, 
                            @codendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @codendereco"

                            Dim conexaoMov As New MySqlConnection(stringConexao)
                            conexaoMov.Close()
                            MySqlConnection.ClearAllPools()
                            conexaoMov.Open()
                            Dim comandoMov As New MySqlCommand(sqlMov, conexaoMov)
                            comandoMov.Parameters.AddWithValue("@deposito", deposito_inv)
                            comandoMov.Parameters.AddWithValue("@codprod", codprod_inv)
                            comandoMov.Parameters.AddWithValue("@rua", rua_inv)
                            comandoMov.Parameters.AddWithValue("@predio", predio_inv)
                            comandoMov.Parameters.AddWithValue("@nivel", nivel_inv)
                            comandoMov.Parameters.AddWithValue("@apto", apto_inv)
                            comandoMov.Parameters.AddWithValue("@qt", Math.Round(CDbl(qt_inv)))
                            comandoMov.Parameters.AddWithValue("@nomeusuario", FrmLogin.var_usuario)
                            comandoMov.Parameters.AddWithValue("@codendereco", codendereco)
                            comandoMov.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
                            comandoMov.Parameters.AddWithValue("@numtrans", numtrans)
                            reader = comandoMov.ExecuteReader()
                            reader.Close()
                            conexaoMov.Close()

                        Catch ex As Exception
                            falhaFechamento = True
                            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 6", vbOKOnly)
                        End Try

                    ElseIf qt_inv < qt Then
                        Dim numtrans = FrmSaidaSelecao.retorna_transacao

                        Try

                            'insere na base de movimentações 
                            Dim sqlMov As String
                            sqlMov = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, qt, data, codoper, nomeusuario, codendereco, hora, minuto, versao, NUMTRANS) 
                    SELECT  @deposito, 
                            @codprod, 
                            @rua, 
                            @predio, 
                            @nivel, 
                            @apto, 
                            @qt quantidade, 
                            sysdate()DATA, 
                            'SI'operacao, 
                            @nomeusuario nomeusuario, 
                            @codendereco codendereco, 
                            extract(hour  from sysdate()), 
                            extract(minute from sysdate()), 
                            @versao, @numtrans 
                            FROM fentania.endereco WHERE idendereco = @codendereco"

                            Dim conexaoMov As New MySqlConnection(stringConexao)
                            conexaoMov.Close()
                            MySqlConnection.ClearAllPools()
                            conexaoMov.Open()
                            Dim comandoMov As New MySqlCommand(sqlMov, conexaoMov)
                            comandoMov.Parameters.AddWithValue("@deposito", deposito_inv)
                            comandoMov.Parameters.AddWithValue("@codprod", codprod_inv)
                            comandoMov.Parameters.AddWithValue("@rua", rua_inv)
                            comandoMov.Parameters.AddWithValue("@predio", predio_inv)
                            comandoMov.Parameters.AddWithValue("@nivel", nivel_inv)
                            comandoMov.Parameters.AddWithValue("@apto", apto_inv)
                            comandoMov.Parameters.AddWithValue("@qt", Math.Round(CDbl(qt_inv)))
                            comandoMov.Parameters.AddWithValue("@nomeusuario", FrmLogin.var_usuario)
                            comandoMov.Parameters.AddWithValue("@codendereco", codendereco)
                            comandoMov.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
                            comandoMov.Parameters.AddWithValue("@numtrans", numtrans)
                            reader = comandoMov.ExecuteReader()
                            reader.Close()
                            conexaoMov.Close()

                        Catch ex As Exception
                            falhaFechamento = True
                            MsgBox("Algo deu errado ao gravar a movimentacao do endereco FN 7", vbOKOnly)
                        End Try

                    End If

                End While
                ' Closing conexao1 for each location keeps connections from piling up across the
                ' outer rows.
                reader1.Close()
                conexao1.Close()

            End While
        Catch ex As Exception
            ' An error outside the per-movement Try ends the 'AE' pass and flags the close, so
            ' limpar_tabela will not run.
            falhaFechamento = True
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexao.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the close directly, with no confirmation and no pending check, unlike btn_fechar.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        processar_inventario()
    End Sub

    ''' <summary>
    ''' Shows the same confirmation as btn_fechar_Click, with No as the default. The status 'A'
    ''' check only controls btn_fechar, so it does not block this button.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Questao As DialogResult
        Questao = MessageBox.Show("Este processo é executado apenas uma vez:" & vbCrLf & vbCrLf & "Tem certeza que quer continuar?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ' If the yes button was pressed ...
        Select Case Questao
            Case DialogResult.Cancel
                Exit Sub
            Case DialogResult.No
                Exit Sub

            Case DialogResult.Yes
                processar_inventario()
        End Select
    End Sub
End Class
