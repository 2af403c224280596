' Handles the first step of a transfer screen. The operator types an operation code from 1 to 7,
' and the key handlers set a caption and a coloured alert panel for it. Pressing Enter sends focus
' to the depot box for codes 1, 2 and 5, which also shows the gb_saida choice, and straight to the
' product code for the others. Form-level keys clear the screen, open FrmSaidaVirtual, or pick a
' radio button. Three query helpers share the connection, command and reader fields; each helper
' opens and closes them within its own call.
Imports MySql.Data.MySqlClient

Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    Private Sub Txt_tipo_operacao_Enter(sender As Object, e As EventArgs) Handles txt_tipo_operacao.Enter
        ' Beige marks the focused operation box; the Leave handler puts it back to white.
        txt_tipo_operacao.BackColor = Color.Beige
    End Sub

    Private Sub FrmSaidaSelecao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape returns the screen to its starting state through the same limpar_campos used when
        ' the form is first shown.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            limpar_campos()
        End If
        If e.KeyCode = Keys.F8 Then
            e.Handled = True
            Dim frm As FrmSaidaVirtual
            ' The "V" argument is passed to the virtual-exit form, which opens modally, so this
            ' form waits until it closes.
            frm = New FrmSaidaVirtual("V")
            frm.ShowDialog()
        End If
        ' F4 and F2 only switch the radio buttons while gb_saida is visible, which the Enter
        ' handler allows just for codes 1, 2 and 5.
        If e.KeyCode = Keys.F4 And gb_saida.Visible = True Then
            rb_virtual.Checked = True
        End If
        If e.KeyCode = Keys.F2 And gb_saida.Visible = True Then
            rb_selecao.Checked = True
        End If
    End Sub

    Private Sub FrmSaidaSelecao_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Call limpar_campos()
    End Sub

    Private Sub Txt_tipo_operacao_Leave(sender As Object, e As EventArgs) Handles txt_tipo_operacao.Leave
        txt_tipo_operacao.BackColor = Color.White
    End Sub

    Private Sub Txt_tipo_operacao_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_tipo_operacao.KeyUp
        ' Runs after every key release, so the caption and alert panel follow the typed code live;
        ' the comparisons convert the text to a number because the KeyPress filter lets only
        ' characters accepted by SoNumeros through.
        If txt_tipo_operacao.Text.Trim.Length > 0 Then
            ' Codes 1 and 2 ask for Codprod, 3 a label barcode, 4 a pre-purchase code, and 5 to 7
            ' a product code.
            If txt_tipo_operacao.Text = 1 Then Label1.Text = "Codprod"
            If txt_tipo_operacao.Text = 2 Then Label1.Text = "Codprod"
            If txt_tipo_operacao.Text = 3 Then Label1.Text = "Código Barras Etiqueta"
            If txt_tipo_operacao.Text = 4 Then Label1.Text = "Código Pré-Compra"
            If txt_tipo_operacao.Text = 5 Then Label1.Text = "Código Produto"
            If txt_tipo_operacao.Text = 6 Then Label1.Text = "Código Produto"
            If txt_tipo_operacao.Text = 7 Then Label1.Text = "Código Produto"

            ' A code above 7, such as 9 or 12, is rejected: the caption is cleared, a message is
            ' shown, the text is reset and the alert panel is hidden.
            If txt_tipo_operacao.Text > 7 Then
                Label1.Text = ""
                MsgBox("Você não pode Usar este tipo", MsgBoxStyle.Critical, "Atenção")
                txt_tipo_operacao.ResetText()
                pnl_alerta.Visible = False
                lbl_alerta.Refresh()
                pnl_alerta.BackColor = Color.Red
            End If
            ' Each case sets the alert text and colour, then centres the label in the panel. For
            ' example, a panel 60 high with a label 20 high gives Top = (60 - 20) / 2 = 20.
            Select Case txt_tipo_operacao.Text
                Case 1
                    lbl_alerta.Text = "Transferência para Picking"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.MediumSeaGreen
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
                Case 2
                    lbl_alerta.Text = "Transferência para Pulmão"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.Blue
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
                Case 3
                    lbl_alerta.Text = "Transferência para Estorno"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.Red
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
                Case 4
                    lbl_alerta.Text = "Transferência para Devolução"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.DarkOrange
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
                Case 5
                    lbl_alerta.Text = "Transferência de Pulmão - > Picking"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.DarkOrchid
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
                Case 6
                    lbl_alerta.Text = "Transferência de Pulmão -- > Seleção < --"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.Black
                    ' Codes 6 and 7 are the only cases that also set the panel's text colour,
                    ' white on black and black on olive.
                    pnl_alerta.ForeColor = Color.White
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
                Case 7
                    lbl_alerta.Text = "Saída -- > Qualidade < --"
                    pnl_alerta.Visible = True
                    lbl_alerta.Refresh()
                    pnl_alerta.BackColor = Color.Olive
                    pnl_alerta.ForeColor = Color.Black
                    lbl_alerta.Top = (pnl_alerta.Height - lbl_alerta.Height) / 2
                    lbl_alerta.Left = (pnl_alerta.Width - lbl_alerta.Width) / 2
            End Select
        Else
        End If
        ' An empty box, as after Backspace, clears the address caption and hides the alert panel.
        If txt_tipo_operacao.Text.Length = 0 Then
            lbl_tipo_endereco.ResetText()
            pnl_alerta.Visible = False
            lbl_alerta.Refresh()
            pnl_alerta.BackColor = Color.Red
        End If
    End Sub

    Private Sub Txt_tipo_operacao_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_tipo_operacao.KeyPress
        ' Enter is swallowed so it never reaches the text box, and it confirms the code.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            If txt_tipo_operacao.TextLength > 0 Then
                ' Codes 1, 2 and 5 need a depot first, so the code box is locked and the depot box
                ' takes over. Any other code skips the depot and goes straight to product entry.
                If txt_tipo_operacao.Text = 1 Or txt_tipo_operacao.Text = 2 Or txt_tipo_operacao.Text = 5 Then
                    txt_tipo_operacao.Enabled = False
                    txt_deposito.Enabled = True
                    txt_deposito.Focus()
                    gb_saida.Visible = True
                Else
                    gb_saida.Visible = False
                    Call habilita_operacao()
                End If
            Else
                MsgBox("Falta definir o tipo da operação que vamos trabalhar", MsgBoxStyle.Critical, "Ops...")
            End If
        Else
            ' Any other key is passed to SoNumeros by its character code. A result of 0 cancels
            ' the keystroke, so the box only receives what SoNumeros accepts.
            Dim normalizaInt As Int16
            normalizaInt = Asc(e.KeyChar)
            normalizaInt = SoNumeros(normalizaInt)
            If normalizaInt = 0 Then
                e.Handled = True
            End If
        End If
    End Sub

    Public Sub habilita_operacao()
        ' Locks both the code box and the depot box so the chosen operation cannot change while a
        ' product is entered.
        txt_tipo_operacao.Enabled = False
        txt_deposito.Enabled = False
        txt_codprod.Enabled = True
        txt_codprod.Focus()

    End Sub

    Public Function retorna_transacao()

        ' Asks the database for the next value of seq_transferencia. This gives a new transfer
        ' number on every call.
        Dim sql As String = "SELECT nextval('seq_transferencia') as NUMTRANS"
        Dim NUMTRANS

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            ' If several rows come back, the last one wins.
            Do While leitorDataReader.Read

                NUMTRANS = leitorDataReader("NUMTRANS")


            Loop

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            If conexaoMySql IsNot Nothing Then conexaoMySql.Close()
            ' The result is set in Finally, so a failed query still returns and gives Nothing
            ' after the error message.
            retorna_transacao = NUMTRANS
        End Try
    End Function

    Public Function retorna_endereco(id As String)

        ' Looks up the five parts of one address by its id and hands them to montar_endereco to
        ' build the returned value.
        Dim sql As String = "select deposito, rua, predio, nivel, apto from fentania.endereco where idendereco = @id"
        Dim RUA, PREDIO, NIVEL, APTO, DEPOSITO

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            ' The id is sent with a leading zero, so "15" is queried as "015".
            comandoMySQl.Parameters.AddWithValue("@id", "0" & id)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            Do While leitorDataReader.Read

                RUA = leitorDataReader("rua")
                PREDIO = leitorDataReader("predio")
                NIVEL = leitorDataReader("nivel")
                APTO = leitorDataReader("apto")
                DEPOSITO = leitorDataReader("deposito")

            Loop

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            If conexaoMySql IsNot Nothing Then conexaoMySql.Close()
            ' When no row matches or the query fails, all five parts stay Nothing and are still
            ' passed to montar_endereco.
            retorna_endereco = montar_endereco(RUA, PREDIO, NIVEL, APTO, DEPOSITO)
        End Try
    End Function

    Public Sub enderecar()

    End Sub

    Public Sub buscar_area(codprod As String, empresa As String)
        ' Finds the product's area for one product code and company, and stores it in the shared
        ' nArea field.
        Dim sql As String = "SELECT fentania_area FROM ellenia.nl_pesopadrao WHERE codigo = @codigo AND empresa = @empresa"
        Dim CONTADOR As Decimal
        CONTADOR = 0
        Dim AREA

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codigo", codprod)
            comandoMySQl.Parameters.AddWithValue("@empresa", empresa)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader

            Do While leitorDataReader.Read
                ' Counts the rows read, so zero rows can be told apart from a found product; the
                ' last row's area is the one kept.
                CONTADOR += 1
                AREA = leitorDataReader("fentania_area")

            Loop
        Catch ex As Exception
            ' A query error shows the not-found message here, and if no row had been read the
            ' zero-count branch below runs as well.
            MsgBox("Produto não localizado", MsgBoxStyle.Critical, "Não Localizamos")
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            If conexaoMySql IsNot Nothing Then conexaoMySql.Close()
        End Try
        ' With no row, the message is shown and the screen is cleared, and nArea keeps its
        ' previous value.
        If CONTADOR = 0 Then
            MsgBox("Produto não localizado", MsgBoxStyle.Critical, "Não Localizamos")
            limpar_campos()
        Else
            nArea = AREA
        End If
    End Sub

End Class
