' Opens a new inventory count by copying warehouse addresses from emidia.ENDERECO into
' emidia.inventario, once as counter 1 and once as counter 2. The user first builds a one-column
' list in dset_area.Tables(0), holding area codes from the combo, product codes or street values.
' The radio buttons choose which panel is enabled and which column gerar matches each listed value
' against. gerar empties the inventory table, then runs four statements per listed value in a
' fixed order, and clears the list when it finishes. Each database step opens its own connection
' through the shared fields conexaoMySql, comandoMySQl and leitorDataReader rather than keeping
' one open.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Configuration

Public Class FrmAberturaInventarioRot


    ''' <summary>
    ''' Connection string for every query on this form, read from the ConexaoMySql entry when the
    ''' form object is created.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' This value is not used to connect: consulta_produto joins its text into the SQL as the
    ''' schema that owns the es1p table.
    ''' </summary>
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    ''' <summary>
    ''' The connection, command and reader are shared by all methods; each database step assigns
    ''' fresh objects here, replacing whatever an earlier call left.
    ''' </summary>
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader
    ''' <summary>
    ''' Untyped flag written by consulta_produto: "N" before each lookup and "S" once a matching row
    ''' is read.
    ''' </summary>
    Private var_encontrado_produto


    ''' <summary>
    ''' Fills the header labels and the area combo, then sets the radio buttons in turn. Each change
    ''' fires that button's CheckedChanged handler, which enables or disables its panel.
    ''' </summary>
    Private Sub FrmAberturaInventarioRot_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Abertura de Inventario"
        lbl_versao.Text = "2.0.0.1"
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        ' The header shows the code and name that FrmLogin holds for the logged-in user.
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        PreencheDados()

        ' The final assignment leaves rb_por_area checked. If the three buttons share a container,
        ' checking one clears the others, so their handlers disable GroupBox3 and GroupBox4 and
        ' the form opens in area mode.
        rb_por_codigo.Checked = True
        rb_por_area.Checked = True
        rb_por_rua.Checked = True
        rb_por_area.Checked = True

    End Sub


    ''' <summary>
    ''' Loads emidia.tipoarea, ordered by description, into cb_localizacao; the Load handler calls
    ''' it.
    ''' </summary>
    Private Sub PreencheDados()

        ' Clearing first means that calling it again replaces the items instead of appending to
        ' them.
        cb_localizacao.Items.Clear()
        cb_localizacao.Refresh()
        ' The placeholder is only text, not an item, so adding without choosing an area is
        ' refused.
        cb_localizacao.Text = "[SELECIONE A ÁREA...]"

        ' pega as areas disponiveis

        Dim myConecta As New System.Data.OleDb.OleDbDataAdapter
        Dim TBL As New DataSet
        Dim dt As DataTable
        Dim mlinha As Int16

        Dim SQLToExecute As String = "SELECT AREA, descricao FROM EMIDIA.tipoarea ORDER BY descricao"
        Dim estoque_atual As Decimal = 0.0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read()
                ' Each item has the form "AREA - DESCRICAO", and Btn_add_area_Click reads the area
                ' code back from the text before " - ". If the query fails, the exception is dropped
                ' and the combo keeps only the placeholder.
                cb_localizacao.Items.Add(leitorDataReader("AREA") & " - " & leitorDataReader("DESCRICAO"))
            End While
        Catch ex As Exception
        Finally
            ' The Nothing checks let the Finally block run even when Open fails before any reader
            ' exists.
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            If conexaoMySql IsNot Nothing Then conexaoMySql.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Area mode: GroupBox2 is enabled only while rb_por_area is checked, so choosing another mode
    ''' disables it.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles rb_por_area.CheckedChanged

        If rb_por_area.Checked = True Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Adds the chosen area code as a row of dset_area.Tables(0). The product and street buttons
    ''' fill this same list, and a row does not record its kind, so gerar reads every row according
    ''' to whichever radio button is checked when it runs.
    ''' </summary>
    Private Sub Btn_add_area_Click(sender As Object, e As EventArgs) Handles btn_add_area.Click

        ' The row is built before the check but added only after it, so an early exit leaves the
        ' table unchanged.
        Dim row As DataRow = dset_area.Tables(0).NewRow
        Dim Var_cd_area As String
        ' The area code is the text before " - ": "3 - Picking" gives "3". Nothing is added
        ' until an area is picked.
        If cb_localizacao.SelectedIndex < 0 Then
            MsgBox("Favor Selecionar uma Area")
            Exit Sub
        End If
        Var_cd_area = cb_localizacao.Text.Substring(0, cb_localizacao.Text.IndexOf(" - "))
        ' Only the first column is filled, with the area code as text.
        row.ItemArray = New Object() {Var_cd_area}
        Try
            ' If Rows.Add throws, its message is shown and the rows already listed stay as they
            ' were.
            dset_area.Tables(0).Rows.Add(row)
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(" erro: " & ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Guards gerar. An empty list shows a message instead, and a non-empty list needs a Yes. The
    ''' dialog's default button is No, so pressing Enter declines.
    ''' </summary>
    Private Sub Btn_gerar_Click(sender As Object, e As EventArgs) Handles btn_gerar.Click
        If dset_area.Tables(0).Rows.Count > 0 Then
            Dim _Resposta As DialogResult
            _Resposta = MessageBox.Show("Deseja realmente abrir o Inventário?" & vbCrLf & "Ao confirmar, o inventario anterior será cancelado.", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If _Resposta = DialogResult.Cancel Then
            ElseIf _Resposta = DialogResult.No Then
            ElseIf _Resposta = DialogResult.Yes Then
                ' Only Yes reaches gerar; No leaves both the list and the database untouched.
                gerar()
            End If
        Else
            MsgBox("Favor Incluir uma Area para abrir o inventario")
        End If

    End Sub

    Sub gerar()
        If rb_por_area.Checked = True Then
            Dim SQLToExecute As String
            Dim SQLToExecuteInsertPar As String
            Dim SQLToExecuteInsertImpar As String
            Dim SQLToExecuteUpdateZero As String
            Dim SQLToExecuteUpdateEqual As String

            Dim var_area As Object

            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                ' The delete has no WHERE clause, so it removes every row of the previous
                ' inventory, not only the rows for the listed areas.
                comandoMySQl = New MySqlCommand("delete from emidia.inventario", conexaoMySql)

                ' Closing a connection that was never opened does nothing, so only Open matters
                ' here. The statement runs when ExecuteReader is called, and the reader, which has
                ' no rows, is closed at once.
                conexaoMySql.Close()
                conexaoMySql.Open()
                ' An exception from the delete, or from any later step, is shown and ends the
                ' run before the closing message; the list stays for another try.
                leitorDataReader = comandoMySQl.ExecuteReader()
                leitorDataReader.Close()
                conexaoMySql.Close()
            Catch ex As Exception
                MsgBox(" erro: " & ex.Message())
                Exit Sub
            End Try

            'Apaga inventario anterior


            For i = 0 To dset_area.Tables(0).Rows.Count - 1

                ' The loop count comes from dset_area, but each value is read from row i of
                ' DataGridView1. The grid must therefore list the same rows in the same order; the
                ' value then goes to all four statements as @valor.
                var_area = DataGridView1.Rows(i).Cells(0).Value


                '///////1 PARTE INSERE CONTADOR 1 COM OS VALOR ZERADOS/////////'


                SQLToExecute = "INSERT INTO emidia.inventario (DATA,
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
                                                                datavalidade, codfilial, codendereco
                                                               )
                                           SELECT   DATE(SYSDATE()) DATA,
                                                    E.AREA,
                                                    E.DEPOSITO,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO,
                                                    E.CODPROD,
                                                    ifnull (E.QT, 0),
                                                    1,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END LADO,
                                                    'A' STATUS,
                                                    E.TIPOENDER,
                                                    ifnull (E.DTVAL, DATE(SYSDATE())), e.codfilial, e.codendereco
                                               FROM emidia.ENDERECO E
                                              WHERE E.area = @valor
                                           ORDER BY E.TIPOENDER,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO"

                ' Copies every address in the area as a counter-1 row with status 'A', today's
                ' server date, and the stored quantity or 0. For example, PREDIO 7 with QT NULL
                ' gives MOD(7,2) = 1, so LADO is 'IMPAR' and qt is 0, while PREDIO 12 gives 'PAR'.
                ' A null DTVAL becomes today's date. @valor is bound as a parameter, so the area
                ' text is never placed in the SQL.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                'Executa instrução SQL inserindo os dados na contagem 1 (Abertura do inventário)

                '///////2 PARTE INSERE CONTADOR 2 QUE SERA AS DIVERGENCIAS SOMENTE /////////'
                SQLToExecuteInsertImpar = "INSERT INTO emidia.inventario (DATA,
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
                                                                datavalidade, codfilial, codendereco
                                                               )
                                           SELECT   DATE(SYSDATE()) DATA,
                                                    E.AREA,
                                                    E.DEPOSITO,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO,
                                                    E.CODPROD,
                                                    ifnull (E.QT, 0),
                                                    2,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END LADO,
                                                    'D' STATUS,
                                                    E.TIPOENDER,
                                                    ifnull (E.DTVAL, DATE(SYSDATE())), e.codfilial, e.codendereco
                                               FROM emidia.ENDERECO E
                                              WHERE E.area = @valor
                                           ORDER BY E.TIPOENDER,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO"
                ' Copies the same addresses again as counter 2 with status 'D'. These rows keep
                ' the stored quantity, because the next update zeroes counter 1 only.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecuteInsertImpar, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                '/////////4 ZERA O CONTADOR 1 COM OS QUE IGUALARAM A QTDE COM O CONTADOR 2/////////////

                SQLToExecute = "update emidia.inventario set qt = 0 where contador = 1 and area = @valor"
                ' This must run after the counter-1 insert: it sets qt to 0 on every counter-1 row
                ' for the area, so counter 1 starts empty. For example, an address with QT 40 ends
                ' with qt 0 under counter 1 and 40 under counter 2.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                ' Sets status 'D' on every counter-2 row for the area. Because the table was
                ' emptied at the start, only rows inserted during this run can match.
                SQLToExecuteUpdateEqual = "update emidia.inventario set status = 'D' where contador = 2 and area = @valor"
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecuteUpdateEqual, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

            Next

            ' Clearing the list means a second press of the generate button finds no rows and
            ' shows the empty-list message instead of opening the inventory again.
            dset_area.Clear()
            DataGridView1.Refresh()
            ' Reached only after every statement for every listed value has succeeded, because
            ' each failure leaves the sub first.
            MsgBox("Gerado por area com sucesso")

        End If

        '///////////////// POR CODIGO
        If rb_por_codigo.Checked = True Then
            ' Product mode runs the same sequence, with @valor compared to codprod, so each listed
            ' code brings in every address holding that product, in whatever area.
            Dim SQLToExecute As String
            Dim SQLToExecuteInsertPar As String
            Dim SQLToExecuteInsertImpar As String
            Dim SQLToExecuteUpdateZero As String
            Dim SQLToExecuteUpdateEqual As String

            Dim var_area As Object

            ' As in area mode, the whole inventory table is emptied before any row is written.
            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand("delete from emidia.inventario", conexaoMySql)

                conexaoMySql.Close()
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader()
                leitorDataReader.Close()
                conexaoMySql.Close()
            Catch ex As Exception
                MsgBox(" erro: " & ex.Message())
                Exit Sub
            End Try

            'Apaga inventario anterior


            For i = 0 To dset_area.Tables(0).Rows.Count - 1

                ' Here each value is the product code as typed into txt_codprod, passed as text.
                var_area = DataGridView1.Rows(i).Cells(0).Value


                '///////1 PARTE INSERE CONTADOR 1 COM OS VALOR ZERADOS/////////'


                SQLToExecute = "INSERT INTO emidia.inventario (DATA,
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
                                                                datavalidade, codfilial, codendereco
                                                               )
                                           SELECT   DATE(SYSDATE()) DATA,
                                                    E.AREA,
                                                    E.DEPOSITO,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO,
                                                    E.CODPROD,
                                                    ifnull (E.QT, 0),
                                                    1,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END LADO,
                                                    'A' STATUS,
                                                    E.TIPOENDER,
                                                    ifnull (E.DTVAL, DATE(SYSDATE())), e.codfilial, e.codendereco
                                               FROM emidia.ENDERECO E
                                              WHERE E.codprod = @valor
                                           ORDER BY E.TIPOENDER,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO"

                ' Inserts counter-1 rows for every address whose codprod equals the value. A code
                ' with no addresses inserts nothing and raises no error.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                'Executa instrução SQL inserindo os dados na contagem 1 (Abertura do inventário)

                '///////2 PARTE INSERE CONTADOR 2 QUE SERA AS DIVERGENCIAS SOMENTE /////////'
                SQLToExecuteInsertImpar = "INSERT INTO emidia.inventario (DATA,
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
                                                                datavalidade, codfilial, codendereco
                                                               )
                                           SELECT   DATE(SYSDATE()) DATA,
                                                    E.AREA,
                                                    E.DEPOSITO,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO,
                                                    E.CODPROD,
                                                    ifnull (E.QT, 0),
                                                    2,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END LADO,
                                                    'D' STATUS,
                                                    E.TIPOENDER,
                                                    ifnull (E.DTVAL, DATE(SYSDATE())), e.codfilial, e.codendereco
                                               FROM emidia.ENDERECO E
                                              WHERE E.codprod = @valor
                                           ORDER BY E.TIPOENDER,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO"
                ' Inserts the counter-2 copy of the same product's addresses with status 'D';
                ' these keep the stored quantity.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecuteInsertImpar, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                '/////////4 ZERA O CONTADOR 1 COM OS QUE IGUALARAM A QTDE COM O CONTADOR 2/////////////

                SQLToExecute = "update emidia.inventario set qt = 0 where contador = 1 and codprod = @valor"
                ' Zeroes counter 1 for rows with this codprod. It must follow the counter-1 insert
                ' above, or the rows it should reset would not exist yet.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                ' Sets status 'D' on counter-2 rows for this product, matching the area-mode step.
                SQLToExecuteUpdateEqual = "update emidia.inventario set status = 'D' where contador = 2 and codprod = @valor"
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecuteUpdateEqual, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try
            Next

            ' Empties the list after a successful run, so the next opening needs new entries.
            dset_area.Clear()
            DataGridView1.Refresh()
            MsgBox("Gerado por area com sucesso")

        End If

        '/////////////////////////////// por rua

        If rb_por_rua.Checked = True Then
            ' Street mode runs the same sequence, with @valor compared to rua, so each listed
            ' street brings in all its addresses, whatever their area.
            Dim SQLToExecute As String
            Dim SQLToExecuteInsertPar As String
            Dim SQLToExecuteInsertImpar As String
            Dim SQLToExecuteUpdateZero As String
            Dim SQLToExecuteUpdateEqual As String

            Dim var_area As Object

            Try
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand("delete from emidia.inventario", conexaoMySql)

                conexaoMySql.Close()
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader()
                leitorDataReader.Close()
                conexaoMySql.Close()
            Catch ex As Exception
                MsgBox(" erro: " & ex.Message())
                Exit Sub
            End Try

            'Apaga inventario anterior


            For i = 0 To dset_area.Tables(0).Rows.Count - 1

                ' Each value here is the street text typed into txt_rua.
                var_area = DataGridView1.Rows(i).Cells(0).Value


                '///////1 PARTE INSERE CONTADOR 1 COM OS VALOR ZERADOS/////////'


                SQLToExecute = "INSERT INTO emidia.inventario (DATA,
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
                                                                datavalidade, codfilial, codendereco
                                                               )
                                           SELECT   DATE(SYSDATE()) DATA,
                                                    E.AREA,
                                                    E.DEPOSITO,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO,
                                                    E.CODPROD,
                                                    ifnull (E.QT, 0),
                                                    1,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END LADO,
                                                    'A' STATUS,
                                                    E.TIPOENDER,
                                                    ifnull (E.DTVAL, DATE(SYSDATE())), e.codfilial, e.codendereco
                                               FROM emidia.ENDERECO E
                                              WHERE E.rua = @valor
                                           ORDER BY E.TIPOENDER,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO"

                ' Inserts counter-1 rows for every address on the street; these are zeroed two
                ' steps later.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                'Executa instrução SQL inserindo os dados na contagem 1 (Abertura do inventário)

                '///////2 PARTE INSERE CONTADOR 2 QUE SERA AS DIVERGENCIAS SOMENTE /////////'
                SQLToExecuteInsertImpar = "INSERT INTO emidia.inventario (DATA,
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
                                                                datavalidade, codfilial, codendereco
                                                               )
                                           SELECT   DATE(SYSDATE()) DATA,
                                                    E.AREA,
                                                    E.DEPOSITO,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO,
                                                    E.CODPROD,
                                                    ifnull (E.QT, 0),
                                                    2,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END LADO,
                                                    'D' STATUS,
                                                    E.TIPOENDER,
                                                    ifnull (E.DTVAL, DATE(SYSDATE())), e.codfilial, e.codendereco
                                               FROM emidia.ENDERECO E
                                              WHERE E.rua = @valor
                                           ORDER BY E.TIPOENDER,
                                                    CASE MOD (E.PREDIO, 2) WHEN 0 THEN 'PAR' ELSE 'IMPAR' END,
                                                    E.RUA,
                                                    E.PREDIO,
                                                    E.NIVEL,
                                                    E.APTO"
                ' Inserts the counter-2 copy of the street's addresses, which keeps the stored
                ' quantities.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecuteInsertImpar, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                '/////////4 ZERA O CONTADOR 1 COM OS QUE IGUALARAM A QTDE COM O CONTADOR 2/////////////

                SQLToExecute = "update emidia.inventario set qt = 0 where contador = 1 and rua = @valor"
                ' Zeroes counter 1 for the street. It must run after that counter's insert.
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecute, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try

                ' Sets status 'D' on counter-2 rows for the street, as in the other two modes.
                SQLToExecuteUpdateEqual = "update emidia.inventario set status = 'D' where contador = 2 and rua = @valor"
                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(SQLToExecuteUpdateEqual, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@valor", var_area)

                    conexaoMySql.Close()
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                Catch ex As Exception
                    MsgBox(" erro: " & ex.Message())
                    Exit Sub
                End Try
            Next
            ' Empties the list after a successful run, as the other modes do.
            dset_area.Clear()
            DataGridView1.Refresh()
            MsgBox("Gerado por area com sucesso")
        End If

    End Sub

    ''' <summary>
    ''' Enter and Tab both start the product lookup. SuppressKeyPress stops the text box from also
    ''' handling the key.
    ''' </summary>
    Private Sub Txt_codprod_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_codprod.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            consulta_produto()

        End If
        If e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            consulta_produto()

        End If

    End Sub

    ''' <summary>
    ''' Looks up the typed code in es1p. If it is found, the description is shown and focus moves to
    ''' the add button. If not, a warning appears, the description is cleared and the code is
    ''' selected for retyping. Other errors, such as a code that is not a number, are shown in a
    ''' message box.
    ''' </summary>
    Public Sub consulta_produto()

        ' Only the code is a parameter; the schema name comes from stringTipoBanco and is joined
        ' into the SQL text.
        Dim SQL_to_Execute As String = "SELECT  P.es1_cod codprod, P.es1_desc descricao  FROM " & stringTipoBanco & ".es1p p WHERE P.es1_cod = @codprod"
        ' Reset before each lookup so that the result for an earlier code cannot carry over.
        var_encontrado_produto = "N"
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(SQL_to_Execute, conexaoMySql)
            ' The leading "0" turns empty text into "0", so CDec gives 0 instead of throwing; "15"
            ' becomes "015", which is 15. Text that is not a number still makes CDec throw, and
            ' the Catch shows the message.
            comandoMySQl.Parameters.AddWithValue("@codprod", CDec("0" & txt_codprod.Text))

            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

            ' If several rows match, the description read last stays in the box.
            While leitorDataReader.Read()
                txt_descricao.Text = leitorDataReader("descricao")
                var_encontrado_produto = "S"
            End While
            ' Exit Sub inside the Try still runs the Finally block, so the reader and the
            ' connection are closed.
            If var_encontrado_produto <> "S" Then
                MsgBox("Produto não encontrado", MsgBoxStyle.Critical)
                txt_codprod.Focus()
                txt_descricao.ResetText()
                txt_codprod.SelectAll()
                Exit Sub
            End If

            ' Focus moves to the add button only after a product has been found, so Enter can add
            ' it next.
            btn_adicionar_produto.Focus()


        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the code exactly as typed to the shared list. It does not read var_encontrado_produto,
    ''' so the code is added whether or not a lookup has run or found it.
    ''' </summary>
    Private Sub Btn_adicionar_produto_Click(sender As Object, e As EventArgs) Handles btn_adicionar_produto.Click
        Dim row As DataRow = dset_area.Tables(0).NewRow
        Dim Var_produto As String
        Var_produto = txt_codprod.Text
        row.ItemArray = New Object() {Var_produto}
        Try
            dset_area.Tables(0).Rows.Add(row)
            ' After the add, the description is cleared and the code selected, so the next code
            ' can be typed over it.
            txt_codprod.Focus()
            txt_descricao.ResetText()
            txt_codprod.SelectAll()

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(" erro: " & ex.Message())
        End Try
    End Sub

    ''' <summary>
    ''' Product mode: GroupBox3 is enabled only while rb_por_codigo is checked.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles rb_por_codigo.CheckedChanged
        If rb_por_codigo.Checked = True Then
            GroupBox3.Enabled = True
        Else
            GroupBox3.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Street mode: GroupBox4 is enabled only while rb_por_rua is checked.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles rb_por_rua.CheckedChanged
        If rb_por_rua.Checked = True Then
            GroupBox4.Enabled = True
        Else
            GroupBox4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the street typed in txt_rua to the same shared list, as text. Unlike the area button,
    ''' it checks nothing, so an empty box adds an empty value.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim row As DataRow = dset_area.Tables(0).NewRow
        Dim Var_rua As String
        Var_rua = txt_rua.Text
        row.ItemArray = New Object() {Var_rua}
        Try
            dset_area.Tables(0).Rows.Add(row)
            txt_rua.Focus()
            ' The box is cleared once the row is in, ready for the next street; SelectAll then has
            ' nothing to select.
            txt_rua.ResetText()
            txt_rua.SelectAll()

        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(" erro: " & ex.Message())
        End Try
    End Sub
End Class
