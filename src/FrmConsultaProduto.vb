' A product stock lookup form backed by MySQL. Pressing Enter in the code box runs
' consulta_produto, which checks that the code exists, shows its description and sets
' var_encontrado_produto. The consult button runs Listar_Produtos, which narrows the list to that
' product only when the last lookup found it. Listar_Produtos fills the grid with occupied stock
' per product, then calls calcula for the totals. Double-clicking a row opens the per-address
' detail for that product.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Drawing.Color
Imports System.Configuration
Imports System.Runtime.CompilerServices
Imports System.Data.SqlClient

Public Class FrmConsultaProduto

    Public stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' Read from the connection-strings section but used only as the database name in front of the
    ''' es1p table in both queries.
    ''' </summary>
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Public conexaoMySql As MySqlConnection
    Public comandoMySQl As MySqlCommand
    Public leitorDataReader As MySqlDataReader

    Public Codprod As String
    ''' <summary>
    ''' Holds "S" after a lookup that found the product and "N" after one that did not. It keeps its
    ''' value until the next lookup.
    ''' </summary>
    Public var_encontrado_produto As String

    Private Sub FrmConsultaProduto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Consulta Produto"
        lbl_versao.Text = "2.0.3.7"


        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario


    End Sub

    Private Sub Txtcodprod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtcodprod.KeyPress
        ' Chr(13) is Enter. Marking it handled stops the key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            consulta_produto()
            e.Handled = True
        End If

    End Sub
    Private Sub Btn_consultar_Click(sender As Object, e As EventArgs) Handles btn_consultar.Click
        Listar_Produtos()
    End Sub
    Sub consulta_produto()
        Dim sqlConsultaProduto As String
        sqlConsultaProduto = "SELECT  P.es1_cod codprod, P.es1_desc descricao " &
              " FROM " & stringTipoBanco & ".es1p p " &
              "WHERE P.es1_cod = 0 + @codprod"

        var_encontrado_produto = "N"

        Try

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sqlConsultaProduto, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", txtcodprod.Text)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader
            ' If several rows match, the last row read sets the code and description.
            Do While leitorDataReader.Read()
                Codprod = leitorDataReader("codprod")
                txtdescricao.Text = leitorDataReader("descricao")
                var_encontrado_produto = "S"
            Loop

            ' Clears the description so it does not keep showing the product found by an earlier
            ' lookup.
            If var_encontrado_produto <> "S" Then
                MsgBox("Produto não encontrado", vbCritical)
                txtcodprod.Focus()
                txtdescricao.ResetText()
                txtcodprod.SelectAll()
                Exit Sub
            Else
                btn_consultar.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            ' The reader stays Nothing if the query fails before ExecuteReader returns.
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
    End Sub

    Sub Listar_Produtos()
        Dim var_area As String = ""
        Dim var_produto As String = ""

        ' Each checked button overwrites the filter, so the last checked one wins. RadioButton8,
        ' or no button checked, leaves the area unfiltered.
        If RadioButton1.Checked Then var_area = "and e.Area = 'P'"
        If RadioButton2.Checked Then var_area = "and e.Area = 'A'"
        If RadioButton3.Checked Then var_area = "and e.Area = 'B'"
        If RadioButton4.Checked Then var_area = "and e.Area = 'E'"
        If RadioButton5.Checked Then var_area = "and e.Area = 'C'"
        If RadioButton6.Checked Then var_area = "and e.Area = 'D'"
        If RadioButton7.Checked Then var_area = "and e.Area = 'Q'"
        If RadioButton8.Checked Then var_area = ""

        ' The filter uses the text currently in the box, not the stored Codprod. With no
        ' successful lookup the @codprod parameter is bound but unused.
        If var_encontrado_produto = "S" Then
            var_produto = "and e.codprod = 0 + @codprod"
        End If

        Dim da As MySqlDataAdapter
        Dim select_query As String

        ' Only addresses with situacao 'O' count. Each matching address row counts as one pallet,
        ' and its qt is summed and rounded, so three rows of 10.4 each give a Quantidade of 31 and
        ' 3 Paletes.
        select_query =
            "SELECT CodProd, P.es1_desc Descricao, round(SUM(qt),0) Quantidade, COUNT(*) Paletes 
                                FROM emidia.endereco e, " & stringTipoBanco & ".es1p P 
                                WHERE e.situacao = 'O'
                                " & var_area & "
                                " & var_produto & "
                                AND P.es1_cod = e.codprod
                                GROUP BY codprod, P.es1_desc"

        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Open()

        da = New MySqlDataAdapter(select_query, conexaoMySql)
        da.SelectCommand.Parameters.AddWithValue("@codprod", txtcodprod.Text)

        Dim ds As New DataSet
        da.Fill(ds, "customer")
        conexaoMySql.Close()
        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        dg_produtos.DataSource = Nothing
        dg_produtos.DataSource = ds
        dg_produtos.DataMember = "customer"
        dg_produtos.Refresh()

        calcula()
    End Sub

    Private Sub Dg_produtos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dg_produtos.CellDoubleClick
        Dim var_area As String = ""
        Dim var_produto As String = ""

        ' These are the same area letters that Listar_Produtos filters on, chosen with the same
        ' last-checked-wins order.
        If RadioButton1.Checked Then var_area = "P"
        If RadioButton2.Checked Then var_area = "A"
        If RadioButton3.Checked Then var_area = "B"
        If RadioButton4.Checked Then var_area = "E"
        If RadioButton5.Checked Then var_area = "C"
        If RadioButton6.Checked Then var_area = "D"
        If RadioButton7.Checked Then var_area = "Q"
        If RadioButton8.Checked Then var_area = ""

        ' Cell 0 is CodProd. An empty area means all areas. An empty grid has no row to open.
        If dg_produtos.CurrentRow Is Nothing Then Exit Sub
        Dim frm_enderecoProduto As New FrmEnderecoProduto(dg_produtos.CurrentRow.Cells(0).Value.ToString, var_area)
        ' ShowDialog blocks until the detail form closes.
        frm_enderecoProduto.ShowDialog()
        frm_enderecoProduto = Nothing
    End Sub

    ''' <summary>
    ''' Sums the grid's Quantidade (column 2) into TextBox1 and its Paletes (column 3) into
    ''' TextBox2, so the order of columns in the SELECT matters here.
    ''' </summary>
    Sub calcula()
        Dim lquantidadetotal As Decimal = 0
        Dim lcontador As Decimal = 0
        Dim lpesototal As Decimal = 0
        Dim a As Integer

        ' Starts both boxes at 0, so an empty grid shows zero totals.
        TextBox1.Text = lquantidadetotal
        TextBox2.Text = lpesototal
        For a = 0 To dg_produtos.Rows.Count - 1
            lcontador = lcontador + 1
            lquantidadetotal = lquantidadetotal + dg_produtos.Item(2, a).Value
            TextBox1.Text += CDec(dg_produtos.Item(2, a).Value)
            TextBox1.Refresh()
            TextBox2.Text += CDec(dg_produtos.Item(3, a).Value)
            TextBox2.Refresh()
        Next

    End Sub

End Class
