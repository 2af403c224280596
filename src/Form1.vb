Imports System.Configuration
Imports System.Data.OleDb
Imports System.Data.Common
Imports MySql.Data.MySqlClient


''' <summary>
''' Form that reads one Excel sheet into a grid and a staging table, prepares the SQL that records
''' an offer and its per-region items through OLE DB commands, and creates or updates warehouse
''' address rows in MySQL from the grid contents.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds the sheet read by carrega_minas_gerais; a new DataSet replaces it on every load, and
    ''' Tables(0) is both the grid's data source and the source of the rows copied into
    ''' ds_gravar_bahia.
    ''' </summary>
    Dim ds_minas As DataSet
    ''' <summary>
    ''' Filled in Form1_Load by splitting the raw command-line text on single spaces, so two spaces
    ''' in a row produce an empty entry.
    ''' </summary>
    Public varParam() As String
    ''' <summary>
    ''' GetCommandLineArgs puts the program path at index 0, so index 4 (read when saving the offer
    ''' header) is the fourth argument passed; with fewer arguments that read throws, and the Catch
    ''' of the save handler reports it.
    ''' </summary>
    Private parametros_outro_sistema() As String = System.Environment.GetCommandLineArgs()
    ''' <summary>
    ''' Both settings are read when the form is constructed; if no connection string has that name,
    ''' the collection returns Nothing and reading ConnectionString throws before the form exists.
    ''' </summary>
    Private stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Private stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    ''' <summary>
    ''' Connection, command and reader are shared by every row of Button2_Click; each step assigns
    ''' new objects, and the Finally blocks close whatever was assigned last.
    ''' </summary>
    Private conexaoMySql As MySqlConnection
    Private comandoMySQl As MySqlCommand
    Private leitorDataReader As MySqlDataReader
    ''' <summary>
    ''' ResetText runs before the dialog opens, so a cancelled dialog leaves the path box empty, and
    ''' with Multiselect off an accepted dialog leaves exactly one path followed by CRLF.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_pesquisa.Click
        txtCaminhoArquivoExcel.ResetText()

        With ofd1
            'True caso o usuário possa selecionar mais de um arquivo, false se apenas 1 arquivo pode ser selecionado
            .Multiselect = False
            'Titulo da janela do explorer de arquivos
            .Title = "Selecionar Planilha de Importação Jornal"
            'Pasta raiz para busca
            .InitialDirectory = "C:\"
            'Define os filtros para restringir seleções
            .Filter = "Excel (*.xls;*.xlsx)|*.xls;*.xlsx|All files (*.*)|*.*"
            'Força busca por arquivos que realmente existem
            .CheckFileExists = True
            'Força validação de caminho correto
            .CheckPathExists = True
            'indice da seleção inicial do dropdown de selecionar tipo de arquivo
            .FilterIndex = 2
            'caso true muda a pasta raiz atual para selecionar arquivos antes de abrir
            .RestoreDirectory = True
            ' The read-only box starts ticked, and ShowReadOnly below makes it visible in the
            ' dialog.
            .ReadOnlyChecked = True
            'Mostrar caixa caso seja apenas leitura
            .ShowReadOnly = True
        End With

        'Carrega o  componente e atribui o resultado a uma variável
        Dim resultadoDaOperacao As DialogResult = ofd1.ShowDialog()

        ' Only OK writes a path; any other result leaves the box as ResetText left it.
        If resultadoDaOperacao = System.Windows.Forms.DialogResult.OK Then
            'Laço para receber um ou mais caminhos de arquivos
            For Each arquivoCaminho As String In ofd1.FileNames
                ' The trailing CRLF stays in the text, and carrega_minas_gerais passes that text
                ' unchanged as the Data Source.
                Me.txtCaminhoArquivoExcel.Text &= (arquivoCaminho & vbCrLf)


                Try
                Catch It As Security.SecurityException
                    MessageBox.Show("Erro de segurança entre em contato com o administrador de segurança da rede." _
                                   & vbLf & vbLf & "Mensagem : " & It.Message _
                                   & vbLf & vbLf & "Detalhes (enviar ao suporte):" _
                                   & vbLf & vbLf & It.StackTrace _
                                  )
                Catch ex As Exception
                    ' The name is cut from the last backslash onward, so the backslash stays in
                    ' the message: "C:\dados\oferta.xls" is shown as "\oferta.xls".
                    MessageBox.Show("Não é possível exibir o arquivo : " _
                                   & arquivoCaminho.Substring _
                                      (arquivoCaminho.LastIndexOf("\"c) _
                                   _
                                      ))

                End Try
            Next

        End If

    End Sub

    Public Sub conecta_atacadista()

    End Sub

    ''' <summary>
    ''' Loads the sheet, then switches to the second tab (index 1); the switch also happens when
    ''' loading stopped at a validation or read error, because carrega_minas_gerais returns through
    ''' Exit Sub without a result.
    ''' </summary>
    Private Sub btnImportar_Click(sender As Object, e As EventArgs) Handles btnImportar.Click
        conecta_atacadista()
        carrega_minas_gerais()
        TabControl1.SelectTab(1)

    End Sub

    ''' <summary>
    ''' Checks both text boxes, reads the whole sheet into ds_minas, binds it to dgvDados, then
    ''' copies each row that has a deposito value into ds_gravar_bahia.Tables(0) while updating the
    ''' status label and progress bar.
    ''' </summary>
    Private Sub carrega_minas_gerais()
        'Verifica se o caminho foi preenchido
        If String.IsNullOrWhiteSpace(txtCaminhoArquivoExcel.Text) Then
            MessageBox.Show("Infome o caminho da planilha Excel", "Caminho Planilha", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Verifica se o nome da planilha foi preenchido
        If String.IsNullOrWhiteSpace(txtNomePlanilhaExcel.Text) Then
            MessageBox.Show("Infome o nome da planilha Excel", "Nome Planilha", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'Concatenando o nome da planilha com o sinal de cifrão (não é comentário)
        Dim CaminhoArquivo As String = txtCaminhoArquivoExcel.Text
        ' The OLE DB Excel provider names a worksheet by its tab name plus "$", so a sheet typed
        ' as "Plan1" is queried as [Plan1$].
        Dim NomeAba As String = txtNomePlanilhaExcel.Text & "$"
        Dim conexaoOleDb As OleDbConnection = Nothing

        Try
            'Abrindo a conexão com o Excel
            conexaoOleDb = New OleDbConnection("provider=Microsoft.Jet.OLEDB.4.0;Data Source= " & CaminhoArquivo & ";Extended Properties=Excel 8.0;")
            ' A DataAdapter opens a closed connection for Fill and closes it again afterwards, so
            ' the Close in Finally has nothing left to do after a successful read.
            Dim adaptadorOleDb As New OleDbDataAdapter("Select * from [" & NomeAba & "]", conexaoOleDb)
            ' Maps the default source table name "Table" to "tabelaExcel", so the filled table
            ' carries that name; the code below still reaches it by index 0.
            adaptadorOleDb.TableMappings.Add("Table", "tabelaExcel")
            ds_minas = New DataSet
            adaptadorOleDb.Fill(ds_minas)
            dgvDados.DataSource = ds_minas.Tables(0)
        Catch ex As Exception
            ' Every failure in the block gives this same message, whether the file, the sheet or
            ' the provider caused it; Replace turns "Plan1$" into "Plan1 ", so the text reads "A
            ' planilha Plan1 Não localizada".
            MessageBox.Show("A planilha " & Replace(NomeAba, "$", " ") & "Não localizada. Favor Ajustar", "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            'Fechando a conexao com o Excel
            conexaoOleDb.Close()


        End Try
        Dim sigla_raiz As Object
        Dim sigla_filial As Object
        Dim filial As Object
        Dim deposito As Object
        Dim rua As Object
        Dim predio As Object
        Dim nivel As Object
        Dim apto As Object
        Dim codigo_area As Object
        Dim area As Object
        Dim operador As Object
        Dim depa As Object
        conecta_atacadista()
        ProgressBar1.Minimum = 0
        ' Maximum equals the row count, but Value is set to the row index, so the bar reaches
        ' Count - 1 at most.
        ProgressBar1.Maximum = ds_minas.Tables(0).Rows.Count

        lbl_status.Text = "Importando itens"
        lbl_status.Refresh()
        Dim tamanho_array As Integer
        ' Used only in the status text: with 10 rows the label runs from "0 de 9" to "9 de 9".
        tamanho_array = ds_minas.Tables(0).Rows.Count - 1

        For i = 0 To ds_minas.Tables(0).Rows.Count - 1
            ' BeginEdit and EndEdit wrap each pass, but the loop only reads from ds_minas and
            ' never changes its rows.
            ds_minas.Tables(0).Rows(i).BeginEdit()

            ' Columns are looked up by name, so a sheet without deposito, rua, predio, nivel, apto
            ' or Código makes Item throw here; no Try in this method covers these lines, so the
            ' error leaves carrega_minas_gerais.
            deposito = ds_minas.Tables(0).Rows(i).Item("deposito")
            rua = ds_minas.Tables(0).Rows(i).Item("rua")
            predio = ds_minas.Tables(0).Rows(i).Item("predio")
            nivel = ds_minas.Tables(0).Rows(i).Item("nivel")
            apto = ds_minas.Tables(0).Rows(i).Item("apto")
            codigo_area = ds_minas.Tables(0).Rows(i).Item("Código") ' area
            area = "" ' area

            ' Rows whose deposito cell is empty come back as DBNull and are not copied, which
            ' skips blank lines in the sheet.
            If Not IsDBNull(ds_minas.Tables(0).Rows(i).Item("deposito")) Then
                lbl_status.Text = "Importando itens - " & i & " de " & tamanho_array
                lbl_status.Refresh()
                ' NewRow takes the schema of ds_gravar_bahia.Tables(0); ItemArray fills columns by
                ' position, so the array order must follow that table's column order, and an array
                ' longer than the column count throws outside the Try below.
                Dim dr As DataRow = ds_gravar_bahia.Tables(0).NewRow
                ' "código" is written in lower case here but as "Código" above; DataRow lookup by
                ' name falls back to a case-insensitive match when only one column fits, so both
                ' reach the same column.
                dr.ItemArray = New Object() {txt_codigo_oferta.Text,
                ds_minas.Tables(0).Rows(i).Item("deposito"),
                ds_minas.Tables(0).Rows(i).Item("rua"),
                ds_minas.Tables(0).Rows(i).Item("predio"),
                ds_minas.Tables(0).Rows(i).Item("nivel"),
                ds_minas.Tables(0).Rows(i).Item("apto"),
                "",
                ds_minas.Tables(0).Rows(i).Item("código"),
                "",
                "",
                "",
                predio,
                nivel,
                apto,
                operador, codigo_area, area}
                Try
                    ' A row that Rows.Add rejects is reported in a message box, and the loop goes
                    ' on with the next row, so one bad row does not stop the import.
                    ds_gravar_bahia.Tables(0).Rows.Add(dr)
                    ProgressBar1.Value = i
                Catch err As Exception
                    MsgBox(" erro: " & err.Message)
                End Try
            End If

            If operador = "sim" Then
                sigla_raiz = sigla_raiz / 2
                sigla_filial = sigla_filial / 2
            End If

            ds_minas.Tables(0).Rows(i).EndEdit()
        Next i

    End Sub

    Private Sub carregar_regiao_mg()

    End Sub

    ''' <summary>
    ''' Splits the command-line text into varParam, places the title labels on the header picture
    ''' box, and sets the date pickers to today and six days later.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        varParam = Split(Microsoft.VisualBasic.Command(), " ")


        lbl_titulo.Text = "IMPORTAR XLS OFERTA"
        lbl_versao.Text = "Versão: 2.0.0.3"

        ' Setting Parent makes the labels children of the picture box, so their positions are
        ' relative to it and they draw on top of it.
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho

        Dim i As Integer = 0
        Dim qtd_ip As Integer = 7
        ' ToShortDateString drops the time and the string is converted back to a Date, so the
        ' pickers hold midnight of today and of six days later, a seven-day span counting both
        ' ends.
        dt_inicio.Value = Date.Now.AddDays(0).ToShortDateString
        dt_fim.Value = Date.Now.AddDays(6).ToShortDateString

    End Sub

    ''' <summary>
    ''' Builds, in order, the statements that delete this offer's staging rows, insert the offer
    ''' header, insert five staging rows per staged item (one per region), renumber items, and copy
    ''' priced items into don_oferta_produtos; everything sits in one Try with no transaction opened
    ''' here, so a failure part way leaves earlier statements in effect.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles btn_gravar.Click
        TabControl1.SelectTab(0)
        TabControl1.Refresh()
        Dim dataloc As String
        conecta_atacadista()
        Dim sigla_filial As Object
        Dim codigo_area As Object

        Dim area As Object
        Dim operador As Object
        Dim cmd_insert As OleDbCommand
        Dim sql As String
        Try
            lbl_status.Text = "Limpando Tabela"
            lbl_status.Refresh()
            ' Clearing this offer's rows first means saving the same offer code again does not add
            ' to its older staging rows.
            sql = "delete from aux_jornal where codigo_oferta = ?"
            ' One value, the offer code, for the single ? mark.
            parametros_oferta(cmd_insert, txt_codigo_oferta.Text)
            cmd_insert.ExecuteNonQuery()
            lbl_status.Text = "Limpando Tabela Fim"
            lbl_status.Refresh()
            lbl_status.Text = "Gravando Cabeçalho Oferta"
            lbl_status.Refresh()
            ' The five ? marks take the code, description, start date, end date and user; the
            ' constant 'N' in ativo is why the second message after saving says the offer is
            ' inactive.
            sql = "INSERT INTO don_oferta (codigo,
                        descricao,
                        data_inicial,
                        data_final,
                        ativo,
                        status_linha_produto,
                        vincula_plano_pgto,
                        somente_item_oferta,
                        permiti_venda_outros_planos,
                        codigo_usuario)
              VALUES   (?,
                        ?,
                        TO_DATE (?, 'DD/MM/RRRR'),
                        TO_DATE (?, 'DD/MM/RRRR'),
                        'N',
                        NULL,
                        'N',
                        'N',
                        'N',
                        ?)"
            ' CStr of a picker value follows the current culture, so it fits the 'DD/MM/RRRR' mask
            ' only when that culture writes the day first.
            parametros_oferta(cmd_insert, txt_codigo_oferta.Text, txt_descricao_oferta.Text, CStr(dt_inicio.Value), CStr(dt_fim.Value), parametros_outro_sistema(4))
            cmd_insert.ExecuteNonQuery()
            lbl_status.Text = "Fim Cabecalho"
            lbl_status.Refresh()
            lbl_status.Text = "Gravando Regiao 1"
            lbl_status.Refresh()
            ProgressBar1.Minimum = 0
            ' With zero staged rows the loops below do not run, so no staging rows are written for
            ' any region.
            ProgressBar1.Maximum = ds_gravar_bahia.Tables(0).Rows.Count - 1
            ProgressBar1.Refresh()
            ProgressBar1.Value = 0

            ' Writes one staging row per staged item for region 1 with item set to the index i;
            ' with 3 items the five loops write 15 rows, with items 0, 1, 2 repeated in each
            ' region until the later renumbering.
            For i = 0 To ds_gravar_bahia.Tables(0).Rows.Count - 1
                ' nvl stores a commission of 0 where the staged cell is null; the uf literal is
                ' the region number, and the join in the later PL/SQL block matches it against
                ' don_regiao.codigo.
                sql = "INSERT INTO aux_jornal (codigo_oferta, item, codigo, valor, comissao, uf)
                          VALUES   (?,
                                    ?,
                                    ?,
                                    ?,
                                    nvl(?,0),
                                    '1')"
                ' The order offer code, i, Codigo_produto, REGIAOn, comissao must follow the
                ' column list codigo_oferta, item, codigo, valor, comissao; a staged table without
                ' one of these columns throws here, and the outer Catch reports it.
                parametros_oferta(cmd_insert, txt_codigo_oferta.Text, i, ds_gravar_bahia.Tables(0).Rows(i).Item("Codigo_produto"), ds_gravar_bahia.Tables(0).Rows(i).Item("REGIAO1"), ds_gravar_bahia.Tables(0).Rows(i).Item("comissao"))
                cmd_insert.ExecuteNonQuery()
                lbl_status.Text = "Gravando Regiao 1 - " & i
                lbl_status.Refresh()
                ProgressBar1.Value = i
            Next
            lbl_status.Text = "Gravando Regiao 2"
            lbl_status.Refresh()
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = ds_gravar_bahia.Tables(0).Rows.Count - 1
            ProgressBar1.Refresh()
            ' Same as region 1, reading REGIAO2 and writing uf '2'; Value is not reset first
            ' because the first pass sets it to 0.
            For i = 0 To ds_gravar_bahia.Tables(0).Rows.Count - 1
                sql = "INSERT INTO aux_jornal (codigo_oferta, item, codigo, valor, comissao, uf)
                          VALUES   (?,
                                    ?,
                                    ?,
                                    ?,
                                    nvl(?,0),
                                    '2')"
                parametros_oferta(cmd_insert, txt_codigo_oferta.Text, i, ds_gravar_bahia.Tables(0).Rows(i).Item("Codigo_produto"), ds_gravar_bahia.Tables(0).Rows(i).Item("REGIAO2"), ds_gravar_bahia.Tables(0).Rows(i).Item("comissao"))
                cmd_insert.ExecuteNonQuery()
                lbl_status.Text = "Gravando Regiao 2 - " & i
                lbl_status.Refresh()
                ProgressBar1.Value = i
            Next
            lbl_status.Text = "Gravando Regiao 3"
            lbl_status.Refresh()
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = ds_gravar_bahia.Tables(0).Rows.Count - 1
            ProgressBar1.Refresh()
            ' Same as region 1, reading REGIAO3 and writing uf '3'.
            For i = 0 To ds_gravar_bahia.Tables(0).Rows.Count - 1
                sql = "INSERT INTO aux_jornal (codigo_oferta, item, codigo, valor, comissao, uf)
                          VALUES   (?,
                                    ?,
                                    ?,
                                    ?,
                                    nvl(?,0),
                                    '3')"
                parametros_oferta(cmd_insert, txt_codigo_oferta.Text, i, ds_gravar_bahia.Tables(0).Rows(i).Item("Codigo_produto"), ds_gravar_bahia.Tables(0).Rows(i).Item("REGIAO3"), ds_gravar_bahia.Tables(0).Rows(i).Item("comissao"))
                cmd_insert.ExecuteNonQuery()
                lbl_status.Text = "Gravando Regiao 3 - " & i
                lbl_status.Refresh()
                ProgressBar1.Value = i
            Next
            lbl_status.Text = "Gravando Regiao 4"
            lbl_status.Refresh()
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = ds_gravar_bahia.Tables(0).Rows.Count - 1
            ProgressBar1.Refresh()
            ' Same as region 1, reading REGIAO4 and writing uf '4'.
            For i = 0 To ds_gravar_bahia.Tables(0).Rows.Count - 1
                sql = "INSERT INTO aux_jornal (codigo_oferta, item, codigo, valor, comissao, uf)
                          VALUES   (?,
                                    ?,
                                    ?,
                                    ?,
                                    nvl(?,0),
                                    '4')"
                parametros_oferta(cmd_insert, txt_codigo_oferta.Text, i, ds_gravar_bahia.Tables(0).Rows(i).Item("Codigo_produto"), ds_gravar_bahia.Tables(0).Rows(i).Item("REGIAO4"), ds_gravar_bahia.Tables(0).Rows(i).Item("comissao"))
                cmd_insert.ExecuteNonQuery()
                lbl_status.Text = "Gravando Regiao 4 - " & i
                lbl_status.Refresh()
                ProgressBar1.Value = i
            Next

            lbl_status.Text = "Gravando Regiao 5"
            lbl_status.Refresh()
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = ds_gravar_bahia.Tables(0).Rows.Count - 1
            ProgressBar1.Refresh()
            ' Same as region 1, reading REGIAO5 and writing uf '5'.
            For i = 0 To ds_gravar_bahia.Tables(0).Rows.Count - 1
                sql = "INSERT INTO aux_jornal (codigo_oferta, item, codigo, valor, comissao, uf)
                          VALUES   (?,
                                    ?,
                                    ?,
                                    ?,
                                    nvl(?,0),
                                    '5')"
                parametros_oferta(cmd_insert, txt_codigo_oferta.Text, i, ds_gravar_bahia.Tables(0).Rows(i).Item("Codigo_produto"), ds_gravar_bahia.Tables(0).Rows(i).Item("REGIAO5"), ds_gravar_bahia.Tables(0).Rows(i).Item("comissao"))

                cmd_insert.ExecuteNonQuery()
                lbl_status.Text = "Gravando Regiao 5 - " & i
                lbl_status.Refresh()
                ProgressBar1.Value = i
            Next
            lbl_status.Text = "Organizando"
            lbl_status.Refresh()
            ' With no WHERE clause, item is renumbered 1..N across every row in aux_jornal, not
            ' only this offer's rows, in whatever order the database visits them.
            sql = "update aux_jornal set item = rownum"
            ' Called with no values, so it only removes the parameters left by the previous
            ' statement.
            parametros_oferta(cmd_insert)
            cmd_insert.ExecuteNonQuery()
            lbl_status.Text = "Gravando Importando Itens Oferta"
            lbl_status.Refresh()
            ' Joins each staged row of this offer with the price of its product for the region
            ' matching uf in filial 1 and skips rows with valor 0 or less; rows with no price
            ' record for that region are dropped by the inner join, and nvl falls back to the
            ' sheet value only when a price record exists but preco_venda is null.
            sql = "BEGIN
                            FOR dados
                            IN (  SELECT   em.codigo_oferta,
                                           em.codigo,
                                           em.valor,
                                           em.comissao as teste,
                                           nvl(pr.preco_venda,em.valor) 
                                           preco_venda,
                                           pr.codigo_regiao,
                                           em.comissao,
                                           em.comissao
                                               interna,
                                           item
                                    FROM   aux_jornal em, don_produto_preco pr, don_regiao reg
                                   WHERE       pr.codigo_produto = em.codigo
                                           AND reg.CODIGO = em.uf
                                           AND pr.codigo_regiao = reg.codigo
                                           AND pr.codigo_filial = 1
                                           and em.valor > 0
                                           and em.codigo_oferta = ?
                                ORDER BY   codigo, codigo_regiao)
                            LOOP
                                INSERT INTO don_oferta_produtos (codigo_oferta,
                                                                 codigo_produto,
                                                                 codigo_regiao,
                                                                 preco_oferta,
                                                                 preco_anterior,
                                                                 status_linha_produto,
                                                                 comissao,
                                                                 comissao_anterior,
                                                                 comissao_int,
                                                                 comissao_int_anterior,
                                                                 incide_frete_regiao,
                                                                 item)
                                  VALUES   (dados.codigo_oferta,
                                            dados.codigo,
                                            dados.codigo_regiao,
                                            dados.valor,
                                            dados.preco_venda,
                                            '1',
                                            dados.comissao,
                                            dados.comissao,
                                            dados.interna,
                                            dados.interna,
                                            'N',
                                            dados.item);
                            END LOOP;
                        END;"
            ' The only ? in the block is the offer code in the WHERE clause.
            parametros_oferta(cmd_insert, txt_codigo_oferta.Text)
            cmd_insert.ExecuteNonQuery()


            MessageBox.Show("Gravado com sucesso,", "A T E N Ç Ã O", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBox.Show("A Oferta Esta inativa", "A T E N Ç Ã O", MessageBoxButtons.OK, MessageBoxIcon.Information)
            btn_novo.Enabled = True
            TabControl1.Enabled = False
            btn_gravar.Enabled = False
            ' Clearing the staged rows and locking the tabs means the next offer starts empty and
            ' only after btn_novo is pressed.
            ds_gravar_bahia.Clear()


        Catch ex As Exception
            ' Shows source, message and stack trace; the buttons keep their state, so the user can
            ' press save again.
            MsgBox(ex.Source & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
            Exit Sub
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Unlocks the tabs and the save button for a new offer and calls gera_codigo with 0.
    ''' </summary>
    Private Sub btn_novo_Click(sender As Object, e As EventArgs) Handles btn_novo.Click
        btn_novo.Enabled = False
        TabControl1.Enabled = True
        gera_codigo(0)
        btn_gravar.Enabled = True
    End Sub

    Public Function gera_codigo(ByVal codigo As String)
        conecta_atacadista()
        Dim resultado As Object
        Dim sql As String
        ' max(codigo)+1 gives one above the highest offer code; on an empty don_oferta, max
        ' returns NULL and so does the sum.
        sql = "select max(codigo)+1 codigo from don_oferta"

        Return resultado

    End Function

    ''' <summary>
    ''' Same reset as after a successful save: the staged rows are discarded and editing stays
    ''' locked until btn_novo.
    ''' </summary>
    Private Sub btn_cancelar_Click(sender As Object, e As EventArgs) Handles btn_cancelar.Click
        btn_novo.Enabled = True
        TabControl1.Enabled = False
        btn_gravar.Enabled = False
        ds_gravar_bahia.Clear()
    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click




    End Sub

    ''' <summary>
    ''' The values of the next offer statement, in the order of its ? marks (OLE DB parameters are positional).
    ''' </summary>
    Private Sub parametros_oferta(comando As OleDbCommand, ParamArray valores() As Object)
        ' Clearing first keeps the values of the previous statement off this one; every parameter
        ' is named "?" because OLE DB binds them only by position.
        comando.Parameters.Clear()
        For Each valor In valores
            comando.Parameters.AddWithValue("?", valor)
        Next
    End Sub

    Private Sub adiciona_parametros_endereco(comando As MySqlCommand, deposito As Object, rua As Object, predio As Object, nivel As Object, apto As Object)
        comando.Parameters.AddWithValue("@deposito", deposito)
        comando.Parameters.AddWithValue("@rua", rua)
        comando.Parameters.AddWithValue("@predio", predio)
        comando.Parameters.AddWithValue("@nivel", nivel)
        comando.Parameters.AddWithValue("@apto", apto)
    End Sub

    ''' <summary>
    ''' For each grid row, counts the addresses in emidia.endereco that match all five address
    ''' parts, inserts a new address holding the product when there are none, and otherwise updates
    ''' the matching address to the product; Label3 and Label4 show the running totals.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim produto As Object
        Dim deposito As Object
        Dim rua As Object
        Dim predio As Object
        Dim nivel As Object
        Dim apto As Object
        Dim area As String

        lbl_status.Text = "Gravando Regiao 5"
        lbl_status.Refresh()
        ProgressBar2.Minimum = 0
        ProgressBar2.Maximum = dgvDados.Rows.Count - 1
        ProgressBar2.Refresh()
        Dim total_area_acrescentada As Integer = 0
        Dim total_area_concluida As Integer = 0
        For i = 0 To dgvDados.Rows.Count - 1

            deposito = dgvDados.Rows(i).Cells("deposito").Value
            rua = dgvDados.Rows(i).Cells("rua").Value
            predio = dgvDados.Rows(i).Cells("predio").Value
            nivel = dgvDados.Rows(i).Cells("nivel").Value
            apto = dgvDados.Rows(i).Cells("apto").Value
            ' The product code comes from the sheet's "código" column; area is always the empty
            ' string, so every inserted row gets an empty area.
            produto = dgvDados.Rows(i).Cells("código").Value
            area = ""

            ' Moving CurrentCell to the row's first cell scrolls the grid to the row being
            ' processed, and BeginEdit(True) selects that cell's text.
            dgvDados.CurrentCell = dgvDados.Rows(i).Cells(0)


            dgvDados.BeginEdit(True)

            Dim loc As Object
            ' count(*) always returns exactly one row, so after the read qtd_pck is the number of
            ' addresses matching all five parts.
            loc = "Select count(*)contador from emidia.endereco where deposito = @deposito and rua = @rua and predio = @predio and nivel = @nivel and apto = @apto"
            Dim qtd_pck As Decimal = 0
            Try
                qtd_pck = 0

                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(loc, conexaoMySql)
                    adiciona_parametros_endereco(comandoMySQl, deposito, rua, predio, nivel, apto)
                    conexaoMySql.Close()
                    conexaoMySql.Dispose()
                    MySqlConnection.ClearAllPools()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader
                    While leitorDataReader.Read()
                        qtd_pck = leitorDataReader("contador")
                    End While
                Catch ex As Exception
                    MessageBox.Show("Erro  :" & ex.Message)
                    ' When the count fails, qtd_pck stays 0 from the line before the Try, so that
                    ' row goes on to the insert branch.
                    FrmEnderecamento.Gravar_log("ErroSelect_Abastecer" & loc, ex.ToString)
                Finally
                    If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
                    conexaoMySql.Close()
                    conexaoMySql.Dispose()
                    MySqlConnection.ClearAllPools()
                End Try
                Dim novo As Object
                ' Address type starts as "AP" and becomes "AE" when nivel is above 0: nivel 0
                ' gives "AP", nivel 2 gives "AE"; only the insert branch uses it.
                novo = "AP"
                If qtd_pck = 0 Then
                    If nivel > 0 Then
                        novo = "AE"
                    End If
                    ' Apart from the bound values, every new address gets TIPOPAL, CODESTRUTURA
                    ' and CODARMAZENAGEM 1, SITUACAO 'L', BLOQUEIO 'N', and pckrotativo and status
                    ' 'S'.
                    Dim insert As String = "INSERT INTO emidia.endereco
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
                                    BLOQUEIO, area, pckrotativo, status) values (@deposito,@produto,@rua,@predio,@nivel, @apto,@novo,1,1,1,'L','N',@area,'S','S')
                                    "

                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(insert, conexaoMySql)
                    adiciona_parametros_endereco(comandoMySQl, deposito, rua, predio, nivel, apto)
                    comandoMySQl.Parameters.AddWithValue("@produto", produto)
                    comandoMySQl.Parameters.AddWithValue("@novo", novo)
                    comandoMySQl.Parameters.AddWithValue("@area", area)
                    conexaoMySql.Close()
                    conexaoMySql.Dispose()
                    MySqlConnection.ClearAllPools()
                    conexaoMySql.Open()
                    ' The insert runs through ExecuteReader; if it throws, the counter below is
                    ' skipped and the outer Catch shows the error.
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    total_area_acrescentada = total_area_acrescentada + 1
                    Label3.Text = total_area_acrescentada
                Else
                    Try
                        ' Matches the same five address parts as the count, stores the product,
                        ' marks the address 'O' with status 'S', and sets QT to 0.
                        Dim sql_update = "update emidia.endereco set codprod = @produto, situacao = 'O', status = 'S', QT = 0 where rua = @rua and predio = @predio and nivel = @nivel and apto = @apto and deposito = @deposito"
                        conexaoMySql = New MySqlConnection(stringConexao)
                        comandoMySQl = New MySqlCommand(sql_update, conexaoMySql)
                        adiciona_parametros_endereco(comandoMySQl, deposito, rua, predio, nivel, apto)
                        comandoMySQl.Parameters.AddWithValue("@produto", produto)
                        conexaoMySql.Close()
                        conexaoMySql.Dispose()
                        MySqlConnection.ClearAllPools()
                        conexaoMySql.Open()
                        leitorDataReader = comandoMySQl.ExecuteReader()
                        ' Counted once written, as the insert above is.
                        total_area_concluida = total_area_concluida + 1
                        Label4.Text = total_area_concluida
                    Catch ex As Exception
                        ' Update errors are caught here, so the outer Finally still runs and
                        ' closes the reader and connection for this row.
                        MessageBox.Show("Erro  :" & ex.Message)
                    End Try

                End If
            Catch ex As Exception
                MessageBox.Show("Erro  :" & ex.Message)
            Finally
                ' Runs once per row, closing the reader and connection created in the branch that
                ' ran, so the next row starts with new objects.
                If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
                conexaoMySql.Close()
                conexaoMySql.Dispose()
                MySqlConnection.ClearAllPools()
            End Try
            dgvDados.EndEdit()
            lbl_status.Text = "Gravando Regiao 5 - " & i
            lbl_status.Refresh()
            ' ProgressBar2 follows the row index, with Maximum set to the grid's row count minus
            ' one before the loop.
            ProgressBar2.Value = i
        Next

    End Sub
End Class
