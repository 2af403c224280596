' Lets the user review and enter inventory counts kept in a MySQL table, one street (rua) and one
' count round (contador) at a time. On load the two combo boxes are filled with the distinct
' streets and with the rounds other than 2. listar then loads the chosen street, round and address
' type into the grid, joined to product descriptions. Editing a quantity saves it at once through
' CellEndEdit with status D, and the Fechar Item menu sets ticked addresses to status O. LADO and
' TIPOENDER are set by listar and reused by verifica_itens_pendentes and fechar_inventario, so
' listar must run before processing.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Configuration

Public Class FrmSituacaoInventario

    ''' <summary>
    ''' Used as a LIKE pattern: "%" for both sides, or "IMPAR" / "PAR" for one. listar sets it, but
    ''' keeps the previous value when GroupBox2 is enabled and neither side button is checked.
    ''' </summary>
    Dim LADO = ""
    ''' <summary>
    ''' "AP" for picking or "AE" for pulmão, set by listar; it keeps its prior value when neither
    ''' radio button is checked.
    ''' </summary>
    Dim TIPOENDER = ""
    ''' <summary>
    ''' Read when the form instance is created. ConnectionStrings returns Nothing for a missing
    ''' name, so a missing entry makes construction fail with a null reference.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString

    ''' <summary>
    ''' Shared by every query method and overwritten on each call rather than kept open. All calls
    ''' run on the UI thread, so only one method uses them at a time.
    ''' </summary>
    Private conexaoMySql As MySqlConnection
    Private comandoMySQl As MySqlCommand
    Private leitorDataReader As MySqlDataReader
    Private Sub FrmSituacaoInventario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Situação Inventário"
        lbl_versao.Text = "2.0.0.5"

        ' Reparenting to the header picture box draws these labels on top of it, so a transparent
        ' label background shows the header image.
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho

        ' Reads the code and name fields that the login form exposes on its default instance.
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        conexaoMySql = New MySqlConnection(stringConexao)
        carregar()
        carregar_contagem()
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        marcar_todos()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        desmarcar_todos()
    End Sub

    ''' <summary>
    ''' Writes column 0 by position, while Fecharitem reads the tick through dgvSelecao.Index, so
    ''' select-all only feeds that menu if the two are the same column.
    ''' </summary>
    Public Sub marcar_todos()
        For Each dtg_row As DataGridViewRow In Me.DataGridView1.Rows
            dtg_row.Cells(0).Value = True
        Next
    End Sub

    Public Sub desmarcar_todos()
        For Each dtg_row As DataGridViewRow In Me.DataGridView1.Rows
            dtg_row.Cells(0).Value = False
        Next
    End Sub

    Public Sub listar()

        ' A fresh connection is opened before the checks below and is the one the adapter fills
        ' from. Close on a new connection has no effect.
        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Close()
        conexaoMySql.Open()
        ''---
        If cb_rua.Text = "[SELECIONE A RUA]" Or Trim(cb_rua.Text) = "" Then
            MsgBox("Problemas com a Seleção A RUA DA CONTAGEM, verifique por favor antes de continuar!", MsgBoxStyle.Critical)
            Return
        End If

        If cb_contagem.Text = "[SELECIONE A CONTAGEM]" Or Trim(cb_contagem.Text) = "" Then
            MsgBox("Problemas com a Seleção A RUA DA CONTAGEM, verifique por favor antes de continuar!", MsgBoxStyle.Critical)
            Return
        End If

        ' LADO is not a filter in this query; it is kept for verifica_itens_pendentes and
        ' fechar_inventario. GroupBox2 starts disabled, and then the grid shows both sides, so
        ' the checks take both ("%").
        If GroupBox2.Enabled = False Then
            LADO = "%"
        ElseIf rb_impar.Checked = True Then
            LADO = "IMPAR"
        ElseIf rb_par.Checked = True Then
            LADO = "PAR"
        End If

        If rb_picking.Checked = True Then
            TIPOENDER = "AP"
        ElseIf rb_pulmao.Checked = True Then
            TIPOENDER = "AE"
        End If

        Dim sqlTxt As String
        sqlTxt = "SELECT deposito, rua, predio, nivel, apto, codprod, qt, status, contador, lado, tipoender, codfilial, codprod CodprodOriginal, qt qtOriginal, 'N' Digitado FROM emidia.inventario " &
            "WHERE STATUS in('A','D') and contador <> 2"

        ' Returns one row per address and side of the chosen round, street and type. The LEFT JOIN
        ' keeps addresses whose code has no product, leaving DESCRICAO empty. The hidden
        ' QtOriginal and CodprodOriginal copies let CellEndEdit tell whether the user changed a
        ' value. Digitado is S only for status D. Qtinicial is the qt of the round-2 row at the
        ' same deposit and address; for example, a round-2 row with qt 12 shows 12 here.
        sqlTxt = "SELECT E.DEPOSITO, E.RUA, E.PREDIO, E.NIVEL, E.APTO, e.CODFILIAL, E.CODPROD, P.es1_desc DESCRICAO, E.QT,  P.es1_embalagem EMBALAGEM, 
                P.es1_embalagem UNIDADE, E.LADO, E.STATUS, E.TIPOENDER, E.CONTADOR, E.QT QtOriginal, E.CODPROD CodprodOriginal, case when e.Status = 'D' then 'S' else 'N' end Digitado,
(Select qt from emidia.inventario cc where cc.rua = e.rua and cc.predio = e.predio and cc.nivel = e.nivel and cc.apto = e.apto and cc.deposito = e.deposito and cc.contador = 2 limit 1)Qtinicial
                FROM emidia.inventario E
                LEFT JOIN sglinx.es1p p
                ON (e.codprod = p.es1_cod)
                WHERE E.CONTADOR   = @contador
                AND E.RUA        = @rua
                AND E.TIPOENDER  = @tipoender
                GROUP BY  E.RUA, E.PREDIO, E.NIVEL, E.APTO, E.LADO
                ORDER BY  E.RUA, E.PREDIO, E.NIVEL, E.APTO, E.LADO"

        Dim dr As MySqlDataAdapter = New MySqlDataAdapter(sqlTxt, conexaoMySql)
        ' Bound from the combo text, so the round is sent as a string and MySQL converts it when
        ' comparing with CONTADOR.
        dr.SelectCommand.Parameters.AddWithValue("@contador", cb_contagem.Text)
        dr.SelectCommand.Parameters.AddWithValue("@rua", cb_rua.Text)
        dr.SelectCommand.Parameters.AddWithValue("@tipoender", TIPOENDER)

        Dim ds As DataSet = New DataSet
        ' The table name only has to match the DataMember set below.
        dr.Fill(ds, "customer")

        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()

        ' Every column except the one at position 8 becomes read-only, and the editable ones are
        ' then reopened by name.
        For Each column As DataGridViewColumn In DataGridView1.Columns
            If column.Index <> 8 Then
                column.ReadOnly = True
            End If

        Next
        ' Only the tick, qt and codprod stay editable; the last two are what CellEndEdit saves.
        DataGridView1.Columns(dgvSelecao.Index).ReadOnly = False
        DataGridView1.Columns("qt").ReadOnly = False
        DataGridView1.Columns("codprod").ReadOnly = False
        DataGridView1.Columns("CodprodOriginal").Visible = False
        ' Spelled as the query's alias: Mono looks columns up by exact name.
        DataGridView1.Columns("QtOriginal").Visible = False
        DataGridView1.Columns("qt").DefaultCellStyle.ForeColor = Color.Green
        ' Loading rows locks the filters and enables processing until btn_cancelar unlocks them.
        ' With zero rows the buttons keep their state.
        If DataGridView1.RowCount > 0 Then
            GroupBox3.Enabled = False
            btn_atualizar.Enabled = False
            btn_processar.Enabled = True
        End If
    End Sub

    Private Sub AtualizarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizarToolStripMenuItem.Click
        listar()
    End Sub

    Private Sub FecharItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FecharItemToolStripMenuItem.Click
        Dim i As Integer
        Dim razao As Double

        Dim numero_total_linhas As Integer
        numero_total_linhas = Me.DataGridView1.Rows.Count

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0


        For i = 0 To Me.DataGridView1.Rows.Count - 1
            If DataGridView1.Rows(i).Cells(dgvSelecao.Index).Value = True Then

                razao = i / numero_total_linhas * 100

                ' A ticked address of this round is closed: status O is what Fechar Inventário
                ' counts as finished. It is keyed like the count update of CellEndEdit.
                Dim linha = DataGridView1.Rows(i)
                ' Each ticked row opens and closes its own connection. The key has no deposito or
                ' lado, so every row matching these five values in the round is closed.
                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand("update emidia.inventario set status = 'O' where rua = @rua and predio = @predio and nivel = @nivel and apto = @apto and contador = @contador", conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@rua", linha.Cells("rua").Value)
                comandoMySQl.Parameters.AddWithValue("@predio", linha.Cells("predio").Value)
                comandoMySQl.Parameters.AddWithValue("@nivel", linha.Cells("nivel").Value)
                comandoMySQl.Parameters.AddWithValue("@apto", linha.Cells("apto").Value)
                comandoMySQl.Parameters.AddWithValue("@contador", linha.Cells("contador").Value)
                conexaoMySql.Open()
                comandoMySQl.ExecuteNonQuery()
                conexaoMySql.Close()
            End If
        Next

        MsgBox("Informações gravadas com sucesso")

        ' Reloading shows the new statuses; closed rows now come back with Digitado N, because
        ' only status D maps to S.
        listar()
    End Sub

    ''' <summary>
    ''' No is the default button, so only an explicit Yes goes on to report success and close the
    ''' form.
    ''' </summary>
    Private Sub NovaContagemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NovaContagemToolStripMenuItem.Click
        Dim resposta As DialogResult
        resposta = MessageBox.Show("Deseja realmente gerar uma nova contagem?", "C O N F I R M A Ç Ã O",
                                   MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question,
                                   MessageBoxDefaultButton.Button2)
        If resposta = DialogResult.Cancel Then
            Exit Sub

        ElseIf resposta = DialogResult.No Then
            Exit Sub
        ElseIf resposta = DialogResult.Yes Then
            Dim i As Integer

            For i = 0 To Me.DataGridView1.Rows.Count - 1
                If Not (DataGridView1.Rows(i).Cells(dgvSelecao.Index).Value Is DBNull.Value) Then

                End If
            Next

            MsgBox("Informações gravadas com sucesso")
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fires after any editable cell is edited, including the tick column. CurrentRow is the row
    ''' that was just edited.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        If DataGridView1.Rows.Count > 0 Then

            Try

                ' Values are compared as text. DBNull.Value.ToString gives an empty string, while
                ' a cell holding Nothing throws, and the outer Catch ends the handler without a
                ' message.
                Dim qt As String = DataGridView1.CurrentRow.Cells("qt").Value.ToString
                Dim rua As String = DataGridView1.CurrentRow.Cells("rua").Value.ToString
                Dim predio As String = DataGridView1.CurrentRow.Cells("predio").Value.ToString
                Dim nivel As String = DataGridView1.CurrentRow.Cells("nivel").Value.ToString
                Dim apto As String = DataGridView1.CurrentRow.Cells("apto").Value.ToString
                Dim codprod As String = DataGridView1.CurrentRow.Cells("codprod").Value.ToString
                Dim codcontagem As String = DataGridView1.CurrentRow.Cells("contador").Value.ToString
                Dim codprodoriginal As String = DataGridView1.CurrentRow.Cells("codprodoriginal").Value.ToString
                Dim qtoriginal As String = DataGridView1.CurrentRow.Cells("qtoriginal").Value.ToString
                Dim status As String = DataGridView1.CurrentRow.Cells("status").Value.ToString

                ' Rows already closed with status O are never written again from the grid.
                If status <> "O" Then
                    ' Only a quantity change triggers a save, so a new product code alone is
                    ' stored with the next quantity change. qtoriginal is the loaded value and is
                    ' not refreshed after a save. Example: loaded 5, typed 5 again → nothing is
                    ' sent.
                    If qt <> qtoriginal Then
                        ' CDbl throws on non-numeric text, which the outer Catch absorbs. Example:
                        ' qt 3 with codprod 0 shows the message and resets qt to 0, and that reset
                        ' raises no new save here.
                        If CDbl(qt) > 0 And CDbl(codprod) = 0 Then
                            MsgBox("Você deve digitar o codigo do produto primeiro.", MsgBoxStyle.Critical)
                            DataGridView1.CurrentRow.Cells("qt").Value = 0
                            Exit Sub
                        Else
                            If codprod <> codprodoriginal Then
                                ' consulta_produto returns an empty string for an unknown code or
                                ' on error. Trim turns the integer length into text, so the test
                                ' holds only when the length is 0, and the save is then skipped.
                                Dim descricao = consulta_produto(codprod)
                                If Trim(descricao.ToString.Length) = 0 Then
                                    MsgBox("Produto não Localizado.", MsgBoxStyle.Critical, "Atenção")
                                    Exit Sub
                                Else
                                    DataGridView1.CurrentRow.Cells("descricao").Value = descricao
                                End If
                            End If
                            ' The grid row is marked as entered before the update runs; a failed
                            ' update puts its colour, Digitado and status back.
                            Dim cor As Color = DataGridView1.CurrentRow.DefaultCellStyle.ForeColor
                            Dim digitado As Object = DataGridView1.CurrentRow.Cells("digitado").Value
                            DataGridView1.CurrentRow.DefaultCellStyle.ForeColor = Color.Blue
                            DataGridView1.CurrentRow.Cells("digitado").Value = "S"
                            DataGridView1.CurrentRow.Cells("status").Value = "D"

                            Try
                                ' Keyed by the same five columns as the close update in
                                ' Fecharitem, so every matching row of this round gets the count
                                ' and the product code.
                                Dim sql1 As String = "update emidia.inventario set qt = @qt, status = 'D', codprod = @codprod where rua= @rua and predio = @predio and nivel = @nivel and apto = @apto and contador = @contador"
                                conexaoMySql = New MySqlConnection(stringConexao)
                                comandoMySQl = New MySqlCommand(sql1, conexaoMySql)
                                comandoMySQl.Parameters.AddWithValue("@qt", qt)
                                comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
                                comandoMySQl.Parameters.AddWithValue("@rua", rua)
                                comandoMySQl.Parameters.AddWithValue("@predio", predio)
                                comandoMySQl.Parameters.AddWithValue("@nivel", nivel)
                                comandoMySQl.Parameters.AddWithValue("@apto", apto)
                                comandoMySQl.Parameters.AddWithValue("@contador", codcontagem)
                                conexaoMySql.Close()
                                conexaoMySql.Open()
                                ' The update runs through ExecuteReader; the reader is closed at
                                ' once because no rows come back.
                                leitorDataReader = comandoMySQl.ExecuteReader()
                                leitorDataReader.Close()
                                conexaoMySql.Close()

                            Catch ex As Exception
                                Dim msg1 As String = "ErroAtualizarEndereco"
                                ' The count was not saved: the row goes back to how it was shown and
                                ' the user is told.
                                DataGridView1.CurrentRow.DefaultCellStyle.ForeColor = cor
                                DataGridView1.CurrentRow.Cells("digitado").Value = digitado
                                DataGridView1.CurrentRow.Cells("status").Value = status
                                MsgBox(msg1 & ": " & ex.Message, MsgBoxStyle.Critical)
                            End Try
                        End If
                    End If
                End If
            Catch ex2 As Exception

            End Try
        End If
    End Sub

    Private Sub btn_atualizar_Click(sender As Object, e As EventArgs) Handles btn_atualizar.Click
        listar()
    End Sub

    ''' <summary>
    ''' Rebuilds the street list with the placeholder at index 0 first. DISTINCT has no ORDER BY, so
    ''' the street order is whatever the server returns.
    ''' </summary>
    Public Sub carregar()

        cb_rua.Items.Clear()
        cb_rua.Items.Add("[SELECIONE A RUA]")
        cb_rua.SelectedIndex = 0

        Try
            Dim sqlTxt As String = "SELECT DISTINCT RUA FROM EMIDIA.INVENTARIO"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sqlTxt, conexaoMySql)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read()
                cb_rua.Items.Add(leitorDataReader("RUA"))
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            ' Runs whether or not the query succeeded. ClearAllPools then drops every pooled
            ' connection, so the next Open makes a new physical connection.
            leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try
    End Sub

    ''' <summary>
    ''' Round 2 is left out of the choices; listar reads it only as the source of Qtinicial.
    ''' </summary>
    Public Sub carregar_contagem()

        cb_contagem.Items.Clear()
        cb_contagem.Items.Add("[SELECIONE A CONTAGEM]")
        cb_contagem.SelectedIndex = 0

        Try
            Dim sqlTxt As String = "SELECT DISTINCT CONTADOR FROM EMIDIA.INVENTARIO WHERE CONTADOR <> 2 ORDER BY contador"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sqlTxt, conexaoMySql)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read()
                cb_contagem.Items.Add(leitorDataReader("CONTADOR"))
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the description of the last matching row, or an empty string when there is no match
    ''' or the query fails.
    ''' </summary>
    Public Function consulta_produto(CODPROD)

        Dim DESCRICAO As String = ""

        Try
            Dim sqlTxt As String = "SELECT P.es1_desc DESCRICAO FROM sglinx.es1p P WHERE P.es1_cod = @codprod"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sqlTxt, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", CODPROD)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read()
                DESCRICAO = leitorDataReader("DESCRICAO")
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            ' Assigning the function name inside Finally sets the return value even after an
            ' exception has been caught.
            consulta_produto = DESCRICAO
        End Try
    End Function

    ''' <summary>
    ''' Unlocks the filters and clears the grid so another street or round can be chosen.
    ''' </summary>
    Private Sub btn_cancelar_Click(sender As Object, e As EventArgs) Handles btn_cancelar.Click
        GroupBox3.Enabled = True
        btn_atualizar.Enabled = True
        DataGridView1.DataSource = Nothing
        DataGridView1.Refresh()
    End Sub

    Private Sub btn_processar_Click(sender As Object, e As EventArgs) Handles btn_processar.Click
        fechar_inventario()
    End Sub

    Public Sub fechar_inventario()
        ' Processing stops while any pending item remains under the current filter, which needs
        ' listar to have set LADO and TIPOENDER.
        If verifica_itens_pendentes() > 0 Then
            MsgBox("Ainda existe produto sem digitar, favor verificar", MsgBoxStyle.Information, "Atenção")
            Exit Sub
        End If
        ' Without a wildcard, LIKE matches only the exact side: "PAR" matches PAR but not IMPAR,
        ' while "%" matches both. Exceptions from this query are caught without a message.
        Dim sqlTxt As String = "SELECT DISTINCT DEPOSITO, RUA, PREDIO, NIVEL, APTO, CODPROD, STATUS, TIPOENDER, LADO, CODFILIAL
                                        FROM emidia.inventario
                                        WHERE STATUS    = 'D'
                                        AND LADO      LIKE @lado
                                        AND TIPOENDER = @tipoender
                                        AND CONTADOR  = @contador
                                        AND RUA       = @rua
                                        ORDER BY LADO, TIPOENDER, RUA, PREDIO, NIVEL, APTO, CODFILIAL"

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sqlTxt, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@lado", LADO)
            comandoMySQl.Parameters.AddWithValue("@tipoender", TIPOENDER)
            comandoMySQl.Parameters.AddWithValue("@contador", cb_contagem.Text)
            comandoMySQl.Parameters.AddWithValue("@rua", cb_rua.Text)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            Dim deposito
            Dim RUA
            Dim predio
            Dim nivel
            Dim apto
            Dim tipoenderLido
            Dim ladoLido

            While leitorDataReader.Read()
                deposito = leitorDataReader("DEPOSITO")
                RUA = leitorDataReader("RUA")
                predio = leitorDataReader("PREDIO")
                nivel = leitorDataReader("NIVEL")
                apto = leitorDataReader("APTO")
                tipoenderLido = leitorDataReader("TIPOENDER")
                ladoLido = leitorDataReader("LADO")

            End While
            leitorDataReader.Close()
            conexaoMySql.Close()
        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' Counts the rows still at status A with a nonzero product code that exists in the product
    ''' table, under the current round, street, type and side. Empty addresses (code 0) and codes
    ''' with no product never block fechar_inventario.
    ''' </summary>
    Public Function verifica_itens_pendentes()
        Dim DEPOSITO As Integer = 0
        Dim cont As Integer
        Try
            Dim sqlTxt As String = "SELECT E.DEPOSITO, 
                                       E.RUA, 
                                       E.PREDIO, 
                                       E.NIVEL, 
                                       E.APTO, 
                                       E.QT, 
                                       E.CODPROD, 
                                       P.es1_desc DESCRICAO, 
                                       P.es1_embalagem EMBALAGEM, 
                                       P.es1_embalagem UNIDADE, 
                                       E.LADO, 
                                       E.STATUS, 
                                       E.TIPOENDER, 
                                       E.CONTADOR, 
                                       E.CODFILIAL
                                FROM emidia.inventario E, sglinx.es1p  P
                                WHERE E.CODPROD  = P.es1_cod
                                AND E.CONTADOR   = @contador
                                AND E.RUA        = @rua
                                AND E.TIPOENDER  = @tipoender
                                AND E.LADO       LIKE @lado
                                AND E.STATUS     = 'A'
                                AND E.CODPROD <> 0
                                ORDER BY E.LADO, E.RUA, E.PREDIO, E.NIVEL, E.APTO, E.CODFILIAL"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sqlTxt, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@contador", cb_contagem.Text)
            comandoMySQl.Parameters.AddWithValue("@rua", cb_rua.Text)
            comandoMySQl.Parameters.AddWithValue("@tipoender", TIPOENDER)
            comandoMySQl.Parameters.AddWithValue("@lado", LADO)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read()
                cont = cont + 1
                DEPOSITO = leitorDataReader("DEPOSITO")
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
            conexaoMySql.Dispose()
            MySqlConnection.ClearAllPools()
            ' cont starts at 0, so a failed query returns 0; being set in Finally, that value is
            ' returned even after the error message.
            verifica_itens_pendentes = cont
        End Try
    End Function
End Class
