' Bulk-creates warehouse address rows in MySQL. On load the form fills four combo boxes from
' lookup tables. The create button validates those picks, then walks every combination of rua,
' predio, nivel and apto taken from the numeric range controls. GravaDados runs the rua and predio
' loops and filters predio by the chosen side, fn_abre_endereco runs the nivel and apto loops,
' verifica_endereco counts matching rows, and gravar_endereco inserts only when that count is
' zero. Every database method opens its own connection but keeps it, its command and its reader in
' the same shared fields, so the calls must run one after another.
Imports MySql.Data

Public Class FrmAberturaEndereco

    ''' <summary>
    ''' Read once when the form is built; every database method creates a fresh connection from this
    ''' string.
    ''' </summary>
    Dim stringConexao As String = System.Configuration.ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = System.Configuration.ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString

    Private conexaoMySql As MySql.Data.MySqlClient.MySqlConnection
    Private comandoMySQl As MySql.Data.MySqlClient.MySqlCommand
    Private leitorDataReader As MySql.Data.MySqlClient.MySqlDataReader

    ''' <summary>
    ''' Number of combinations spanned by the four ranges, reset by each GravaDados run and used as
    ''' the progress denominator.
    ''' </summary>
    Dim Total As Decimal
    ''' <summary>
    ''' Counts addresses that already existed and were skipped. The locals named contador in the
    ''' loader and check methods shadow this field and never change it.
    ''' </summary>
    Dim contador As Decimal
    ' Set when an insert of GravaDados fails, so no success is reported.
    Dim falhaGravacao As Boolean
    ''' <summary>
    ''' Spliced into the SQL of verifica_endereco and gravar_endereco with String.Format, because a
    ''' table name cannot be a query parameter. This keeps the check and the insert on the same
    ''' table.
    ''' </summary>
    Dim tabela_endereco = "endereco2" 'tabela sem acento no fim





    ''' <summary>
    ''' The four loaders run in sequence, each reusing the shared connection, command and reader
    ''' fields.
    ''' </summary>
    Private Sub FrmAberturaEndereco_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.lbl_titulo.Text = "Abertura de Endereço"
        Me.lbl_versao.Text = "1.0.0.2"
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        ' The label shows the code and name held in FrmLogin's fields, separated by a space.
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario
        carregar_estrutura()
        carregar_palete()
        carregar_armazenagem()
        carregar_area()


    End Sub

    Sub carregar_estrutura()
        cb_estrutura.Items.Clear()
        cb_estrutura.Items.Add("[SELECIONE ESTRUTURA]")
        ' The placeholder sits at index 0 and is the exact text Validadados rejects.
        cb_estrutura.SelectedIndex = 0
        Dim consultaSQL As String

        ' LPAD pads the code to three characters with zeros, and MySQL also cuts longer values to
        ' three. Code 7 therefore becomes "007-description", and gravar_endereco reads the code
        ' back with Substring(0, 3).
        consultaSQL = "SELECT LPAD(codigo, 3, '0') as codigo, descricao FROM fentania.tipoestrutura"
        Dim contador As Decimal = 0

        Try
            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(consultaSQL, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()


            While leitorDataReader.Read
                Dim estrutura = leitorDataReader("codigo")
                cb_estrutura.Items.Add(estrutura & "-" & leitorDataReader("descricao"))


            End While


        Catch ex As Exception

            ' Any failure while loading a list closes the form, as in all four loaders; the
            ' Finally block still runs.
            Me.Close()
        Finally

            ' On the first load the reader field is still Nothing if the failure came before
            ' ExecuteReader, hence the check.
            If Me.leitorDataReader IsNot Nothing Then Me.leitorDataReader.Close()
            Me.conexaoMySql.Close()
        End Try
    End Sub

    Sub carregar_palete()
        cb_palete.Items.Clear()
        cb_palete.Items.Add("[SELECIONE PALETE]")
        cb_palete.SelectedIndex = 0
        Dim consultaSQL As String

        consultaSQL = "SELECT LPAD(codigo, 3, '0') as codigo, descricao FROM fentania.tipopal"
        Dim contador As Decimal = 0

        Try
            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(consultaSQL, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()


            While leitorDataReader.Read
                Dim palete = leitorDataReader("codigo")
                cb_palete.Items.Add(palete & "-" & leitorDataReader("descricao"))


            End While


        Catch ex As Exception

            Me.Close()
        Finally

            If Me.leitorDataReader IsNot Nothing Then Me.leitorDataReader.Close()
            Me.conexaoMySql.Close()
        End Try
    End Sub

    Sub carregar_armazenagem()
        cb_armazenagem.Items.Clear()
        cb_armazenagem.Items.Add("[SELECIONE ARMAZENAGEM]")
        cb_armazenagem.SelectedIndex = 0


        Dim consultaSQL As String

        consultaSQL = "SELECT LPAD(codigo, 3, '0') as codigo, descricao FROM fentania.tipoarmazenagem"
        Dim contador As Decimal = 0

        Try
            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(consultaSQL, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()


            While leitorDataReader.Read


                Dim armazenagem = leitorDataReader("codigo")
                cb_armazenagem.Items.Add(armazenagem & "-" & leitorDataReader("descricao"))


            End While


        Catch ex As Exception

            Me.Close()
        Finally

            If Me.leitorDataReader IsNot Nothing Then Me.leitorDataReader.Close()
            Me.conexaoMySql.Close()
        End Try
    End Sub


    Sub carregar_area()
        cb_area.Items.Clear()
        cb_area.Items.Add("[SELECIONE ÁREA]")
        cb_area.SelectedIndex = 0


        Dim consultaSQL As String

        ' Area is padded with spaces, not zeros: area "A" becomes "  A-description", and
        ' gravar_endereco trims the padding away.
        consultaSQL = "SELECT LPAD(AREA, 3, ' ') as codigo, descricao FROM fentania.tipoarea2"
        Dim contador As Decimal = 0

        Try
            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(consultaSQL, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()


            While leitorDataReader.Read
                Dim area = leitorDataReader("codigo")
                cb_area.Items.Add(area & "-" & leitorDataReader("descricao"))


            End While


        Catch ex As Exception

            Me.Close()
        Finally

            If Me.leitorDataReader IsNot Nothing Then Me.leitorDataReader.Close()
            Me.conexaoMySql.Close()
        End Try
    End Sub



    Private Sub btn_criar_Click(sender As Object, e As EventArgs) Handles btn_criar.Click

        ' Disabled while validation and writing run on the UI thread, then re-enabled whether or
        ' not validation passed.
        btn_criar.Enabled = False

        If Validadados() Then

            GravaDados()

        End If
        btn_criar.Enabled = True
    End Sub

    Private Sub btn_fechar_Click(sender As Object, e As EventArgs) Handles btn_fechar.Click
        Me.Close()
    End Sub


    Private Function Validadados() As Boolean

        ' Checks run in this order and stop at the first bad selection with a message. The Or
        ' operator evaluates both sides, which is harmless here.
        If cb_armazenagem.Text = "[SELECIONE ARMAZENAGEM]" Or Trim(cb_armazenagem.Text) = "" Then
            Validadados = False
            MsgBox("Problemas com a Seleção da Armazenagem, verifique por favor antes de continuar!", MsgBoxStyle.Critical)
            Exit Function


        ElseIf cb_palete.Text = "[SELECIONE PALETE]" Or Trim(cb_palete.Text) = "" Then
            Validadados = False
            MsgBox("Problemas com a Seleção do palete, verifique por favor antes de continuar!", MsgBoxStyle.Critical)
            Exit Function

        ElseIf cb_estrutura.Text = "[SELECIONE ESTRUTURA]" Or Trim(cb_estrutura.Text) = "" Then
            Validadados = False
            MsgBox("Problemas com a Seleção da Estrutura, verifique por favor antes de continuar!", MsgBoxStyle.Critical)
            Exit Function


        ElseIf cb_area.Text = "[SELECIONE ÁREA]" Or Trim(cb_area.Text) = "" Then
            Validadados = False
            MsgBox("Problemas com a Seleção da Área, verifique por favor antes de continuar!", MsgBoxStyle.Critical)
            Exit Function

        End If


        Validadados = True

    End Function


    Sub GravaDados()
        'variaveis para fazer loop para gravção para endereço

        Total = 0
        contador = 0
        falhaGravacao = False

        ' Each range size is end minus start plus one. For example, rua 1–2, predio 1–4, nivel 0–1
        ' and apto 1–3 give 2*4*2*3 = 48. Parity filtering is not applied, so all predios are
        ' counted.
        Total = ((nu_rua_final.Value - nu_rua_inicio.Value) + 1) * ((nu_predio_fim.Value - nu_predio_inicio.Value) + 1) * ((nu_nivel_fim.Value - nu_nivel_inicio.Value) + 1) * ((nu_ap_fim.Value - nu_ap_inicio.Value) + 1)


        ' The bar works as a percentage, filled by gravar_endereco.
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0


        For rua = nu_rua_inicio.Value To nu_rua_final.Value Step 1

            For predio = nu_predio_inicio.Value To nu_predio_fim.Value Step 1
                ' Even side keeps predio 2 and 4 of 1–4; odd side keeps 1 and 3. If none of the
                ' three side options is checked, no address is processed.
                If rb_lado_par.Checked = True Then
                    If predio Mod 2 = 0 Then

                        fn_abre_endereco(nu_deposito.Value, rua, predio)
                    End If
                ElseIf rb_lado_impar.Checked = True Then
                    If predio Mod 2 <> 0 Then
                        fn_abre_endereco(nu_deposito.Value, rua, predio)
                    End If
                ElseIf rb_lado_ambos.Checked = True Then
                    fn_abre_endereco(nu_deposito.Value, rua, predio)
                End If

            Next
        Next
        ' One message for the whole run. Rows that did insert are kept even when a failure is
        ' reported.
        If falhaGravacao Then
            MsgBox("ERRO AO GRAVAR ENDERECO")
        Else
            MsgBox("Endereço(s) Gerado(s) com Sucesso")
        End If
    End Sub


    ''' <summary>
    ''' Covers every nivel and apto for one rua/predio pair. With nivel 0–1 and apto 1–3 that is six
    ''' addresses, each checked before it is inserted.
    ''' </summary>
    Function fn_abre_endereco(deposito, rua, predio)
        For nivel = nu_nivel_inicio.Value To nu_nivel_fim.Value Step 1
            For apto = nu_ap_inicio.Value To nu_ap_fim.Value Step 1
                ' Existing addresses are left untouched and only counted, so running the same
                ' ranges again does not duplicate rows.
                If verifica_endereco(rua, predio, nivel, apto, deposito) = False Then
                    gravar_endereco(rua, predio, nivel, apto, deposito)
                Else
                    contador += 1
                End If
            Next
        Next

    End Function

    Function verifica_endereco(rua, predio, nivel, apto, deposito)
        Dim da As OleDb.OleDbDataAdapter
        da = New OleDb.OleDbDataAdapter
        Dim consultaSQL As String


        ' The address is identified by all five columns together, deposito included.
        consultaSQL = String.Format("SELECT count(*) contagem FROM fentania.{0} WHERE rua = @rua and predio = @predio and nivel = @nivel and apto = @apto and deposito = @deposito", tabela_endereco)
        Dim contador As Decimal = 0
        Dim valor As Decimal = 0

        Try
            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(consultaSQL, conexaoMySql)
            ' Every key value is bound as a string, the same way gravar_endereco binds them.
            comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua))
            comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio))
            comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel))
            comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto))
            comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(deposito))
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read


                ' count(*) returns exactly one row, so this loop reads a single value.
                valor = leitorDataReader("contagem")
            End While


        Catch ex As Exception
            ' After a failure valor stays 0, so the address counts as absent and an insert is
            ' attempted.
            MsgBox("ERRO AO VERIFICAR ENDERECO")
        Finally

            If Me.leitorDataReader IsNot Nothing Then Me.leitorDataReader.Close()
            Me.conexaoMySql.Close()
        End Try
        ' Any nonzero count, even a duplicate count above one, means the address exists.
        If valor = 0 Then
            Return False
        End If
        Return True
    End Function

    Sub gravar_endereco(rua, predio, nivel, apto, deposito)
        Dim insertString
        ' The first three characters are the padded code built by the loaders, which relies on the
        ' "code-description" item format.
        Dim palete = cb_palete.Text.Substring(0, 3)
        Dim armazenagem = cb_armazenagem.Text.Substring(0, 3)
        Dim estrutura = cb_estrutura.Text.Substring(0, 3)
        ' Trim removes the space padding that carregar_area adds.
        Dim area = cb_area.Text.Substring(0, 3).Trim
        Dim tipo_locacao As String = ""

        ' If neither option is checked, tipo_locacao stays empty and is inserted as an empty
        ' string.
        If rb_AP.Checked = True Then
            tipo_locacao = "AP"
        End If

        If rb_ae.Checked = True Then
            tipo_locacao = "AE"
        End If
        ' AP is kept only at nivel 0. For example, AP chosen with nivel 0–2 gives AP, AE, AE.
        If tipo_locacao = "AP" And nivel > 0 Then
            tipo_locacao = "AE"
        End If

        Try

            ' New rows always get CODPROD 0, SITUACAO 'L' and BLOQUEIO 'N'; the other values come
            ' from the parameters.
            insertString = String.Format("INSERT INTO fentania.{0} (DEPOSITO, CODPROD, RUA, PREDIO, NIVEL, APTO, TIPOENDER, TIPOPAL, CODESTRUTURA, CODARMAZENAGEM, SITUACAO, BLOQUEIO, area)
                                VALUES
                                (@deposito,0,@rua,@predio,@nivel,@apto,@tipoender,@tipopal,@codestrutura,@codarmazenagem,'L','N',@area)", tabela_endereco)


            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySqlClient.MySqlCommand(insertString, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(deposito))
            comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua))
            comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(predio))
            comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nivel))
            comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apto))
            comandoMySQl.Parameters.AddWithValue("@tipoender", tipo_locacao)
            comandoMySQl.Parameters.AddWithValue("@tipopal", palete)
            comandoMySQl.Parameters.AddWithValue("@codestrutura", estrutura)
            comandoMySQl.Parameters.AddWithValue("@codarmazenagem", armazenagem)
            comandoMySQl.Parameters.AddWithValue("@area", area)

            conexaoMySql.Open()

            ' The insert runs through ExecuteReader and no rows are read back. The reader is kept
            ' in the field so it can be closed below.
            leitorDataReader = comandoMySQl.ExecuteReader()
            ' Progress is contador as a share of Total: 12 skipped out of 48 gives 25.
            ' Convert.ToInt32 rounds the decimal result.
            ProgressBar1.Value = Convert.ToInt32((contador / Total) * 100)

            ' Repaints right away, because the loops hold the UI thread and would otherwise delay
            ' drawing.
            ProgressBar1.Refresh()

        Catch ex As Exception
            ' The failure is only recorded; the loops go on with the next address, and GravaDados
            ' reports the error at the end.
            falhaGravacao = True
        End Try
        leitorDataReader.Close()
        conexaoMySql.Close()

    End Sub
End Class
