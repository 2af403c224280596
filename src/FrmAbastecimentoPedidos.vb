Imports MySql.Data.MySqlClient
Imports System.Configuration
''' <summary>
''' Abastecer Picking: the products that the day's orders (ellenia.nl_separacao1) need, with their
''' picking balance. Abastecer refills each short picking from its reserves (Funcoes.fnAbastecer)
''' and takes the ordered quantity out of the picking for the list (Funcoes.SaidaPicking), all
''' under one transaction number. Products without a picking go to DataGridView2, where
''' FrmCriarEndereco creates one.
''' </summary>
Public Class FrmAbastecimentoPedidos

    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader

    Private Sub FrmAbastecimentoPedidos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Abastecer Picking"
        lbl_versao.Text = "1.0.0.1"

        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        dtinicial.Value = DateTime.Now
    End Sub

    Private Sub btn_listar_Click(sender As Object, e As EventArgs) Handles btn_listar.Click
        listar()
    End Sub

    ''' <summary>
    ''' One row per product of the day's orders of the company. The picking is the product's 'AP'
    ''' address in the company's deposit, outside the areas D, P, V and Q, as fnAbastecer finds it.
    ''' </summary>
    Public Sub listar()
        Dim sql As String = "SELECT s.codprod, p.es1_desc descricao, SUM(s.qtdneg) pedido,
                   (SELECT round(e.qt) FROM fentania.endereco e
                     WHERE e.codprod = s.codprod AND e.deposito = s.codemp AND e.tipoender = 'AP'
                       AND e.area NOT IN ('D', 'P', 'V', 'Q') LIMIT 1) saldo_picking
              FROM ellenia.nl_separacao1 s
             INNER JOIN " & stringTipoBanco & ".es1p p ON p.es1_cod = s.codprod
             WHERE date_format(s.dtneg, '%Y-%m-%d') = @data AND s.codemp = @empresa
             GROUP BY s.codprod, p.es1_desc
             ORDER BY s.codprod"

        DataGridView1.Rows.Clear()
        DataGridView2.Rows.Clear()
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@data", dtinicial.Value.ToString("yyyy-MM-dd"))
            comandoMySQl.Parameters.AddWithValue("@empresa", txt_empresa.Text)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader
            While leitorDataReader.Read()
                Dim pedido As Decimal = leitorDataReader("pedido")
                If IsDBNull(leitorDataReader("saldo_picking")) Then
                    DataGridView2.Rows.Add(leitorDataReader("codprod"), leitorDataReader("descricao"), pedido)
                Else
                    Dim saldo As Decimal = leitorDataReader("saldo_picking")
                    DataGridView1.Rows.Add(leitorDataReader("codprod"), leitorDataReader("descricao"), pedido, saldo, Math.Max(pedido - saldo, 0))
                End If
            End While
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
    End Sub

    Private Sub btn_abastecer_Click(sender As Object, e As EventArgs) Handles btn_abastecer.Click
        If DataGridView1.RowCount = 0 Then Exit Sub
        Dim resposta = MessageBox.Show("Deseja realmente abastecer esta lista?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If resposta <> DialogResult.Yes Then Exit Sub

        Dim numtrans = retorna_transacao("seq_abastecimento")
        For Each linha As DataGridViewRow In DataGridView1.Rows
            Dim codprod As String = linha.Cells("codprod").Value.ToString
            ' A product whose picking is gone is left out of the list: fnAbastecer returns False
            ' for it, and Nothing once the picking is refilled.
            If linha.Cells("necessidade").Value > 0 AndAlso Equals(fnAbastecer(linha.Cells("necessidade").Value, txt_empresa.Text, codprod, numtrans), False) Then Continue For
            SaidaPicking(txt_empresa.Text, codprod, linha.Cells("pedido").Value.ToString, "", "SP", numtrans, dtinicial.Value.ToString("yyyy-MM-dd"))
        Next
        MsgBox("Abastecimento " & numtrans & " executado com sucesso", MsgBoxStyle.Information)
        listar()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        Dim linha = DataGridView1.Rows(e.RowIndex)
        Dim frm As New FrmAbastecerItem(linha.Cells("codprod").Value.ToString, linha.Cells("necessidade").Value.ToString, txt_empresa.Text)
        frm.ShowDialog()
    End Sub

    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        DataGridView2.CurrentCell = DataGridView2.Rows(e.RowIndex).Cells(0)
        ' FrmCriarEndereco removes this current row once the picking is created.
        Dim frm As New FrmCriarEndereco(DataGridView2.CurrentRow.Cells("codprod2").Value.ToString, "AP", txt_empresa.Text)
        frm.ShowDialog()
    End Sub

End Class
