' Windows form that lists stock addressing records between two chosen dates, optionally narrowed
' by product code and label, shows them in a grid and exports the grid to a semicolon-separated
' file. The product code box accepts only digits and a few control keys through SoNumeros, and
' pressing Enter there fills the product description through consulta_produto. Both queries create
' a new connection from the connection string held in the form's fields, and they share the
' connection, command and reader fields. The export reads the grid, not the database, so it writes
' whatever the last listing shows.
Imports MySql.Data.MySqlClient
Imports System.Configuration

Public Class FrmMovimentacaoEntrada
    'Variaveis goblais
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' This value is put into the lookup query as the schema name, so it must name a schema that
    ''' contains the es1p table.
    ''' </summary>
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader
    Private Sub FrmMovimentacaoEntrada_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'exemplo de titulo de tela
        lbl_titulo.Text = "Consulta Movimentação"
        lbl_usuario_logado.Text = "1.0.1.2"
        ' Setting the header picture box as parent makes these labels' positions relative to it
        ' and draws them over it.
        lbl_titulo.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        Label3.ResetText()
        dtinicial.Value = DateTime.Now


    End Sub
    Private Sub btn_listar_Click(sender As Object, e As EventArgs) Handles btn_listar.Click
        listar()
    End Sub
    Sub listar()
        conexaoMySql = New MySqlConnection(stringConexao)

        conexaoMySql.Close()

        conexaoMySql.Dispose()
        MySqlConnection.ClearAllPools()

        conexaoMySql.Open()
        ' Both bounds are cut to the day, and BETWEEN includes both ends, so picking the same
        ' start and end date returns every record from that day.
        Dim dataagora As String = dtinicial.Value.ToString("yyyy-MM-dd")
        Dim dataagora2 As String = dtinicial.Value.ToString("yyyy-MM-dd")
        Dim datafinal As String = dtfinal.Value.ToString("yyyy-MM-dd")
        Dim codprod As String = txt_codprod.Text
        Dim etiqueta As String = txt_etiqueta.Text
        Dim varcodpro, varetiqueta
        ' A filter clause is appended only when its box has text. An unset variable joins into the
        ' SQL as an empty string, so an empty box leaves that filter out.
        If codprod.Length > 0 Then
            varcodpro = "and codprod = @codprod"
        End If
        If etiqueta.Length > 0 Then
            varetiqueta = "and etiquetalog = @etiqueta"
        End If
        Dim sql = "SELECT id, 
                        codprod, 
                        descricao, 
                        rua, 
                        predio, 
                        nivel, 
                        apto, 
                        qt, 
                        DATA, 
                        endereco, 
                        numcoleta, 
                        etiquetalog, 
                        case when nivel = 0 then 'Picking' ELSE 'Pulmão' END Tipo 
                        FROM fentania.enderecamento 
                        where date_format(DATA, '%Y-%m-%d') between date_format('" & dataagora2 & "', '%Y-%m-%d') and DATE_FORMAT('" & datafinal & "', '%Y-%m-%d')
                        " & varcodpro & "
                        " & varetiqueta & "
                        ORDER BY DATA desc"
        Dim sdp As New MySqlDataAdapter(sql, conexaoMySql)
        ' Each parameter is added only under the same condition that put its placeholder into the
        ' SQL, so the query's placeholders always match its parameters.
        If codprod.Length > 0 Then sdp.SelectCommand.Parameters.AddWithValue("@codprod", codprod)
        If etiqueta.Length > 0 Then sdp.SelectCommand.Parameters.AddWithValue("@etiqueta", etiqueta)
        Dim dsp As New DataSet()
        ' The table name given here must match the DataMember set on the grid below, or the grid
        ' binds to nothing.
        sdp.Fill(dsp, "customer")

        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dsp
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()

        conexaoMySql.Dispose()
        MySqlConnection.ClearAllPools()
    End Sub

    Private Sub Txt_codprod_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_codprod.KeyPress

        ' SoNumeros returns 0 for a rejected key, and marking the event handled then stops that
        ' character from reaching the box.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        KeyAscii = SoNumeros(KeyAscii)
        If KeyAscii = 0 Then e.Handled = True

    End Sub
    ''' <summary>
    ''' Fills the description for the typed code. It runs when Enter is released in the code box.
    ''' </summary>
    Sub consulta_produto()
        Dim conta As Decimal
        Dim sql As String = "SELECT es1_desc descricao
                                    FROM " & stringTipoBanco & ".es1p
                                    WHERE  es1_cod= @codprod"
        Dim codigo As Long
        ' Putting "0" in front lets an empty box parse as 0, and "123" becomes "0123", which
        ' parses as 123. Text that does not parse, such as a number too large for Long, also
        ' leaves codigo at 0.
        Long.TryParse("0" & txt_codprod.Text, codigo)
        conta = 0

        Dim nomeProduto
        Try


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", codigo)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader
            ' conta counts the matching rows. If several rows match, the description box ends up
            ' with the last one read.
            While leitorDataReader.Read

                conta = conta + 1
                nomeProduto = leitorDataReader("descricao")
                txt_descricao.Text = nomeProduto
                txt_descricao.Refresh()
            End While
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
            ' The Finally block still runs before leaving, and the not-found message is skipped
            ' because the count is never checked.
            Exit Sub
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
        Select Case conta
            Case 0
                MsgBox("Produto não localizado", vbCritical, "Não Localizamos")

            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' For example, '5' (53) is found in the digit string and is returned unchanged, while 'a' (97)
    ''' becomes 0.
    ''' </summary>
    Function SoNumeros(ByVal Keyascii As Short) As Short

        If InStr("1234567890", Chr(Keyascii)) = 0 Then
            SoNumeros = 0
        Else
            SoNumeros = Keyascii
        End If
        ' Backspace, Enter and Space pass through even though they are not digits. Letting Enter
        ' through lets the KeyUp handler run the lookup.
        Select Case Keyascii
            ' permite digitar Back Space
            Case 8
                SoNumeros = Keyascii
            Case 13
                SoNumeros = Keyascii
            Case 32
                SoNumeros = Keyascii

        End Select
    End Function

    Private Sub txt_codprod_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_codprod.KeyUp
        ' The code is looked up once it is whole, on Enter.
        If e.KeyCode = Keys.Enter Then consulta_produto()
    End Sub

    Private Sub ExportarCSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportarCSVToolStripMenuItem.Click
        Dim stFile As String = "MovimentacaoEntrada.csv" ' <<== define o nome do arquivo .CSV
        Dim stSeparatorChar As String = ";" ' <<== defin o separador ( , ou ; ou ! etc )
        Dim stHeader As String = ""
        Dim sb As New System.Text.StringBuilder()

        For i = 0 To DataGridView1.Rows.Count - 1
            Dim array(DataGridView1.Columns.Count - 1) As String

            ' The header row is written only while the first grid row is processed, so an empty
            ' grid produces an empty file.
            If (i.Equals(0)) Then
                For c As Integer = 0 To DataGridView1.Columns.Count - 1
                    array(c) = DataGridView1.Columns(c).HeaderText
                Next
                sb.AppendLine(String.Join(stSeparatorChar, array)) ' Prepara o Header do arquivo CVS
            End If

            For c As Integer = 0 To DataGridView1.Columns.Count - 1
                ' The grid's blank new-entry row is skipped, so it adds no line to the file.
                If DataGridView1.Rows(i).IsNewRow = False Then
                    array(c) = DataGridView1(c, i).Value.ToString() ' Pega o valor de cada campo do Grid
                End If

            Next
            If DataGridView1.Rows(i).IsNewRow = False Then
                sb.AppendLine(String.Join(stSeparatorChar, array)) ' Separa as colunas com o ";" e adiciona no arquivo CSV
            End If

        Next
        ' The relative name puts the file in the current working directory and overwrites any
        ' earlier export there.
        System.IO.File.WriteAllText(stFile, sb.ToString())
        ' Opening the file needs a program registered for .csv; without one the file stays written.
        Try
            System.Diagnostics.Process.Start(stFile)
        Catch ex As System.ComponentModel.Win32Exception
        End Try
    End Sub
End Class
