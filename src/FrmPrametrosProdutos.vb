Imports MySql.Data.MySqlClient
Imports System.Configuration

''' <summary>
''' Combines with the Partial designer class, which builds the header controls. Shows and saves a
''' product's logistic parameters (fentania.dados_logisticos2), the ones the put-away reads
''' through Funcoes.consulta_area.
''' </summary>
Public Class FrmPrametrosProdutos

    ''' <summary>
    ''' Loading fills cb_area from fentania.tipoarea behind a placeholder at index 0. Pressing Enter
    ''' in the product or filial box reads the product's description and then that pair's stored
    ''' area and seleção into the controls, and gravar writes them back with an update, or an insert
    ''' when no row changed. Each method creates its own connection, command and reader in the
    ''' shared fields below and closes them before returning.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader

    Private Sub FrmPrametrosProdutos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Dados Logisticos"
        lbl_versao.Text = "2.0.0.1"

        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        ' The areas are the codes the put-away searches by.
        cb_area.Items.Clear()
        cb_area.Items.Add("[SELECIONE ÁREA]")
        cb_area.SelectedIndex = 0
        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand("SELECT area, descricao FROM fentania.tipoarea ORDER BY area", conexaoMySql)
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader
        While leitorDataReader.Read()
            ' Items read "area-descricao"; consulta_produto finds an item by the prefix "area-"
            ' and btn_gravar takes the text before the first hyphen, so both depend on this
            ' format.
            cb_area.Items.Add(leitorDataReader("area") & "-" & leitorDataReader("descricao"))
        End While
        leitorDataReader.Close()
        conexaoMySql.Close()
    End Sub

    Private Sub txt_codprod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_codprod.KeyPress, txt_filial.KeyPress
        ' Chr(13) is Enter, and either box triggers the lookup; Handled = True keeps the key from
        ' reaching the text box.
        If e.KeyChar = Chr(13) Then
            consulta_produto()
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the product's description and, for the filial typed, its current area and seleção.
    ''' </summary>
    Sub consulta_produto()
        ' Cleared first so that a failed lookup leaves no values from the previous product on
        ' screen.
        txt_descricao.ResetText()
        cb_area.SelectedIndex = 0
        ck_selecao.Checked = False
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            ' 0 + @codprod makes MySQL compare numerically, so a typed "00123" matches es1_cod
            ' 123.
            comandoMySQl = New MySqlCommand("SELECT es1_desc FROM " & stringTipoBanco & ".es1p WHERE es1_cod = 0 + @codprod", conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader
            While leitorDataReader.Read()
                txt_descricao.Text = leitorDataReader("es1_desc")
            End While
            leitorDataReader.Close()
            ' An empty description means no product row; the exit still runs Finally, which closes
            ' the connection.
            If txt_descricao.Text = "" Then
                MsgBox("Produto não encontrado", vbCritical)
                txt_codprod.Focus()
                txt_codprod.SelectAll()
                Exit Sub
            End If

            ' The same open connection is reused, which works only because the first reader was
            ' closed just above.
            comandoMySQl = New MySqlCommand("SELECT wmsarea, wmsselecao FROM fentania.dados_logisticos2 WHERE codprod = @codprod AND codfilial = @codfilial", conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
            comandoMySQl.Parameters.AddWithValue("@codfilial", txt_filial.Text)
            leitorDataReader = comandoMySQl.ExecuteReader
            While leitorDataReader.Read()
                ' FindString does a prefix match: wmsarea "A" looks for "A-", and with no such
                ' item it returns -1, which Math.Max turns into the placeholder 0.
                cb_area.SelectedIndex = Math.Max(0, cb_area.FindString(leitorDataReader("wmsarea") & "-"))
                ' Any value but "S", including NULL, leaves the box unchecked.
                ck_selecao.Checked = leitorDataReader("wmsselecao").ToString = "S"
            End While
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
    End Sub

    Private Sub btn_gravar_Click(sender As Object, e As EventArgs) Handles btn_gravar.Click
        ' SelectedIndex 0 is the placeholder, and an empty description means no product was found
        ' by the last lookup.
        If txt_descricao.Text = "" Or txt_filial.Text = "" Or cb_area.SelectedIndex < 1 Then
            MsgBox("Informe o produto, a filial e a área", vbExclamation)
            Exit Sub
        End If

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand("UPDATE fentania.dados_logisticos2 SET wmsarea = @wmsarea, wmsselecao = @wmsselecao WHERE codprod = @codprod AND codfilial = @codfilial", conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
            comandoMySQl.Parameters.AddWithValue("@codfilial", txt_filial.Text)
            ' "B-Blocado" is saved as "B".
            comandoMySQl.Parameters.AddWithValue("@wmsarea", cb_area.Text.Split("-")(0))
            comandoMySQl.Parameters.AddWithValue("@wmsselecao", If(ck_selecao.Checked, "S", "N"))
            conexaoMySql.Open()
            ' A product without parameters for this filial gets its row.
            If comandoMySQl.ExecuteNonQuery() = 0 Then
                ' The command is reused, so all four parameters bound above stay in place for the
                ' insert.
                comandoMySQl.CommandText = "INSERT INTO fentania.dados_logisticos2 (codprod, codfilial, wmsarea, wmsselecao) VALUES (@codprod, @codfilial, @wmsarea, @wmsselecao)"
                comandoMySQl.ExecuteNonQuery()
            End If
            MsgBox("Dados gravados com sucesso", MsgBoxStyle.Information)
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            ' Runs on success and on error alike, so the connection is closed either way.
            conexaoMySql.Close()
        End Try
    End Sub

End Class
