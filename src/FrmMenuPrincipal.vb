' Main menu window shown after login: on load it fills a header from values held by the login
' form, enables or disables menu entries from a per-user permission query, and fills a list view
' with three counts read from MySQL. A timer runs a three-minute countdown in the status bar, and
' each time it reaches zero the counts are queried again. Every query builds a new connection into
' the shared fields and ends with limpar_conexao, which closes, disposes and clears all pools.
' Menu entries either show another form or launch an executable from the wms folder under the
' startup path, and double-clicking a list row opens a screen chosen by that row's image index.
Imports System.Configuration
Imports MySql.Data.MySqlClient

Public Class FrmMenuPrincipal
    ''' <summary>
    ''' The three configuration entries are read when the form is constructed; a missing name makes
    ''' the indexer return Nothing, so reading ConnectionString throws and the form cannot be
    ''' created.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    ''' <summary>
    ''' Connection, command and reader are shared by areavirtual and permissoes; each query
    ''' overwrites them, and limpar_conexao acts on whichever connection was assigned last.
    ''' </summary>
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader
    Dim trd As System.Threading.Thread
    ''' <summary>
    ''' Incremented once per areavirtual run; the load handler sets it back to 0 after its first
    ''' refresh has already raised it to 1.
    ''' </summary>
    Dim contador As Integer

    Private Sub FrmMenuPrincipal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Menu Principal"
        lbl_versao.Text = "2.0.3.8"
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        lbl_area_virtual.Text = ""
        PictureBox1.Visible = True
        ' Centres the picture box on the form's outer size; the divisions produce Doubles that are
        ' converted to Integer for the Point, e.g. an 800x600 form and a 200x100 box give (300,
        ' 250).
        PictureBox1.Location = New Point(((Me.Size.Width / 2) - (PictureBox1.Size.Width / 2)), ((Me.Size.Height / 2) - (PictureBox1.Size.Height / 2)))
        PictureBox1.Refresh()
        ' Shows the 14 characters starting at index 7 of the connection string, so a connection
        ' string shorter than 21 characters makes Substring throw and stops the load.
        ToolStripStatusLabel1.Text = "Conexão: " & stringConexao.Substring(7, 14) & " -  Banco de dados: " & stringTipoBanco

        ' Permissions run before the counts so the menu's enabled state is set before the list is
        ' filled.
        permissoes()
        areavirtual()

        ' The bar runs from 180 to 0 in step with the three-minute label, one step per tick. The
        ' label starts at zero, so the first tick immediately resets it, refreshes the list again
        ' and shows 00:02:59.
        ToolStripProgressBar1.Maximum = 180
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Value = 180
        ToolStripStatusLabel2.Text = "00:00:00"
        Timer1.Enabled = True
        contador = 0
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        temporizador()
    End Sub
    Public Sub temporizador()
        ' Reset happens before the decrement in the same tick: a tick that finds 00:00:00 sets
        ' 00:03:00, bar 180, reruns areavirtual, then leaves 00:02:59 and 179, so the bar never
        ' goes below 0. The reset test compares text, so it depends on the long time format
        ' writing midnight as 00:00:00.
        If ToolStripStatusLabel2.Text = "00:00:00" Then
            ToolStripStatusLabel2.Text = "00:03:00"
            ToolStripProgressBar1.Value = 180
            areavirtual()
        End If
        ' Parses the label as a time of day, subtracts one second and writes it back in the
        ' culture's long time format, so the label itself holds the countdown state.
        ToolStripStatusLabel2.Text = FormatDateTime(DateAdd(DateInterval.Second, -1, DateTime.Parse(ToolStripStatusLabel2.Text)), DateFormat.LongTime)
        ToolStripProgressBar1.Value -= 1
    End Sub
    ''' <summary>
    ''' Turns off these eight entries directly, independent of the rows applied by permissoes.
    ''' </summary>
    Public Sub desabilitar_menu()
        AberturaDeEndereçoToolStripMenuItem.Enabled = False
        ManutençãoEndereçoToolStripMenuItem.Enabled = False
        EndereçamentoToolStripMenuItem.Enabled = False
        EtiquetaPickingToolStripMenuItem.Enabled = False
        EtiquetaPulmãoToolStripMenuItem.Enabled = False
        ProdutosToolStripMenuItem.Enabled = False
        SaidaProcessadosToolStripMenuItem.Enabled = False
        AcessoUsuárioToolStripMenuItem.Enabled = False
    End Sub
    ''' <summary>
    ''' Closing this window also disposes the login form's default instance.
    ''' </summary>
    Private Sub FrmMenuPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
        FrmLogin.Dispose()
    End Sub

    Private Sub AberturaDeEndereçoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AberturaDeEndereçoToolStripMenuItem.Click
        FrmAberturaEndereco.Show()
    End Sub

    Private Sub ManutençãoEndereçoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManutençãoEndereçoToolStripMenuItem.Click
        Dim lsLocalAplicativo As Object
        ' Spaces in the user name become underscores so the name reaches the tool as a single
        ' argument. Shell starts it minimized with focus and returns without waiting.
        lsLocalAplicativo = (Application.StartupPath & "\wms\WMSMANUTEND.exe" & " 19832306 " & Replace(FrmLogin.var_usuario, " ", "_"))
        Shell(lsLocalAplicativo, AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub EtiquetaPickingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EtiquetaPickingToolStripMenuItem.Click
        FrmEtiquetaPulmao.Show()
    End Sub

    Private Sub EndereçamentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EndereçamentoToolStripMenuItem.Click
        FrmEnderecamento.Show()
    End Sub


    Private Sub ProdutosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProdutosToolStripMenuItem.Click
        FrmConsultaProduto.Show()
    End Sub

    Private Sub PainelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PainelToolStripMenuItem.Click
        FrmGrafana.Show()
    End Sub

    Private Sub EtiquetaPulmãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EtiquetaPulmãoToolStripMenuItem.Click
        Dim lsLocalAplicativo As Object
        ' Same launch pattern as the address maintenance entry, with a different executable under
        ' the wms folder.
        lsLocalAplicativo = (Application.StartupPath & "\wms\EtiquetaPulmao.exe" & " 19832306 " & Replace(FrmLogin.var_usuario, " ", "_"))
        Shell(lsLocalAplicativo, AppWinStyle.MinimizedFocus)

    End Sub

    ''' <summary>
    ''' Disposes the login form first and then this form.
    ''' </summary>
    Private Sub SairToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SairToolStripMenuItem.Click
        FrmLogin.Dispose()
        Dispose()
    End Sub

    Private Sub SaidaProcessadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaidaProcessadosToolStripMenuItem.Click
        FrmSaidaSelecao.Show()
    End Sub

    ''' <summary>
    ''' Re-reads the permission rows and applies them to the menu without reloading the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        permissoes()
    End Sub
    ''' <summary>
    ''' Runs three COUNT queries in sequence, each on its own connection, and adds one row per
    ''' positive count to ListView1. The image indexes used, 13 for the rua 70 count, 10 for open
    ''' inventory and 14 for the area P count, are what the double-click handler reads to choose a
    ''' screen. A single variable holds each count in turn.
    ''' </summary>
    Sub areavirtual()
        Dim comandoSql As String
        ' COUNT returns one row, so the read loop leaves exactly that value in the variable.
        comandoSql = "SELECT COUNT(*) itens FROM fentania.endereco WHERE rua = 70 AND qt > 0"
        Dim lnTotRegs As Integer = 0
        Dim varItensEndVirtual As Object
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(comandoSql, conexaoMySql)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                varItensEndVirtual = leitorDataReader.Item("itens")
            End While
        Catch exc As Exception
            MessageBox.Show("Erro  :" & exc.Message)
        Finally
            ' The connection is closed here and again inside limpar_conexao, which also disposes
            ' it.
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            limpar_conexao()
        End Try
        ' Clear drops the previous refresh's rows, and BeginUpdate/EndUpdate wrap all three
        ' additions so the list is redrawn once.
        ListView1.BeginUpdate()
        ListView1.Items.Clear()
        ' Only a count of exactly 1 writes text to lbl_area_virtual; larger counts add the plural
        ' row and leave the label as it was, and zero clears it.
        If varItensEndVirtual > 0 Then
            If varItensEndVirtual = 1 Then
                lbl_area_virtual.Text = "Existe (" & varItensEndVirtual & ") item no endereçamento virtual"

                ListView1.LabelEdit = True
                ' pf_Espaco_Impressao returns one more space than requested, right-aligning counts
                ' of up to three digits in five characters: count 1 gives 3-1=2, hence 3 spaces
                ' plus the leading one; count 25 gives 2 plus 1; four digits give -1, hence no
                ' padding.
                Dim id_total As New ListViewItem(" " & pf_Espaco_Impressao(" ", 3 - varItensEndVirtual.ToString.Length) & varItensEndVirtual.ToString & " Item endereçamento virtual", 13)
                ListView1.Items.Add(id_total)
            Else
                Dim id_total As New ListViewItem(" " & pf_Espaco_Impressao(" ", 3 - varItensEndVirtual.ToString.Length) & varItensEndVirtual.ToString & " Itens endereçamento virtual", 13)
                ListView1.Items.Add(id_total)
            End If
        Else
            lbl_area_virtual.Text = ""
        End If

        ' Second count: inventory rows with STATUS 'A' and a nonzero product code, listed with
        ' image 10.
        comandoSql = "SELECT COUNT(*) itens FROM fentania.inventario WHERE STATUS = 'A' AND codprod <> 0"

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(comandoSql, conexaoMySql)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                varItensEndVirtual = leitorDataReader.Item("itens")
            End While
        Catch exc As Exception
            MessageBox.Show("Erro  :" & exc.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            limpar_conexao()
        End Try
        If varItensEndVirtual > 0 Then
            If varItensEndVirtual > 0 Then
                ListView1.LabelEdit = True
                Dim id_total As New ListViewItem(" " & pf_Espaco_Impressao(" ", 3 - varItensEndVirtual.ToString.Length) & varItensEndVirtual.ToString & " Itens em inventário", 10)
                ' The sub-item text is shown only in list view modes that display columns.
                id_total.SubItems.Add("IItens em inventário: " & varItensEndVirtual.ToString)
                ListView1.Items.Add(id_total)
            End If
        Else
            lbl_area_virtual.Text = ""
        End If

        ' Third count: distinct product codes in area 'P' with positive quantity. The table has no
        ' schema prefix, so it resolves against the connection's default database.
        comandoSql = "SELECT COUNT(DISTINCT(CODPROD)) ITENS FROM ENDERECO WHERE AREA = 'P' AND QT > 0"
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(comandoSql, conexaoMySql)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                varItensEndVirtual = leitorDataReader.Item("itens")
            End While
        Catch exc As Exception
            MessageBox.Show("Erro  :" & exc.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()
            limpar_conexao()
        End Try
        If varItensEndVirtual > 0 Then
            If varItensEndVirtual > 0 Then
                ListView1.LabelEdit = True
                Dim id_total As New ListViewItem(" " & pf_Espaco_Impressao(" ", 3 - varItensEndVirtual.ToString.Length) & varItensEndVirtual.ToString & " Itens em seleção", 14)
                id_total.SubItems.Add(varItensEndVirtual.ToString & " Itens em seleção")
                ListView1.Items.Add(id_total)
            End If
        Else
            lbl_area_virtual.Text = ""
        End If

        If contador = 0 Then
        End If
        ListView1.EndUpdate()
        ' Counts completed refreshes, including the one made during load.
        contador += 1
    End Sub
    ''' <summary>
    ''' The For loop includes both ends, so the character is appended lsTamanho+1 times: (" ", 2)
    ''' gives three spaces, (" ", 0) one, and any negative size gives an empty string.
    ''' </summary>
    Function pf_Espaco_Impressao(lsCaracter As String, lsTamanho As Integer) As String
        pf_Espaco_Impressao = ""
        For i = 0 To lsTamanho
            pf_Espaco_Impressao += lsCaracter
        Next
    End Function
    Sub permissoes()
        Dim comandoSql As String
        ' The left join yields one row for every menu entry, with codusuario as 1 when the user
        ' has a menu_usuario row for it and 0 otherwise, so each listed entry is explicitly
        ' enabled or disabled. The user code is passed as a parameter, not concatenated.
        comandoSql = "SELECT menu.id,menu.descricao,menu.formulario,if(isnull(menu_usuario.codusuario),0,1) AS codusuario   
                        FROM menu left JOIN menu_usuario ON (menu.id = menu_usuario.idmenu) and menu_usuario.codusuario = @codusuario"
        Dim itens As Integer = 0
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(comandoSql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codusuario", FrmLogin.var_cdusur)
            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                ' formulario must match a ToolStripMenuItem's Name; items without a matching row
                ' keep their designer state, and unmatched names change nothing.
                Dim vaFormulario As Object = leitorDataReader.Item("formulario")
                itens = leitorDataReader.Item("codusuario")
                Dim l_acesso As Boolean = False
                If itens = 1 Then l_acesso = True
                prvSetMenuItem(Me.MenuStrip1, vaFormulario, l_acesso)
            End While
        Catch exc As Exception
            MessageBox.Show("Erro  :" & exc.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            ' No separate Close is needed here because limpar_conexao closes the connection before
            ' disposing it.
            limpar_conexao()
        End Try

    End Sub
    ''' <summary>
    ''' Closes and disposes the current shared connection, then empties every MySQL connection pool
    ''' in the process, so the next query opens a fresh physical connection. Requires that a
    ''' connection has already been assigned.
    ''' </summary>
    Public Sub limpar_conexao()
        conexaoMySql.Close()
        conexaoMySql.Dispose()
        MySqlConnection.ClearAllPools()
    End Sub
    '----------------------------------------------------------------------
    ' Name:     prvFindToolStripMenuItem
    ' Desc:     finds ToolStripMenuItem control based on Item name
    '----------------------------------------------------------------------
    Private Function prvFindToolStripMenuItem(ByRef pMenu As ToolStripItemCollection, ByVal pItemName As String) As ToolStripMenuItem
        ' Tries a direct lookup by Name first, then searches depth-first through the drop-down
        ' items of each entry whose type is exactly ToolStripMenuItem, stopping at the first
        ' match. Separators and other item types are skipped, and a miss at every level returns
        ' Nothing.
        Dim l_Found As Boolean = False
        Dim l_Tool As ToolStripMenuItem
        prvFindToolStripMenuItem = pMenu.Item(pItemName)
        If (prvFindToolStripMenuItem Is Nothing) Then
            Dim l_Idx As Integer = 0
            While (Not l_Found And l_Idx < pMenu.Count)
                If pMenu.Item(l_Idx).GetType() Is GetType(ToolStripMenuItem) Then
                    l_Tool = pMenu(l_Idx)
                    prvFindToolStripMenuItem = prvFindToolStripMenuItem(l_Tool.DropDownItems, pItemName)
                    l_Found = Not (prvFindToolStripMenuItem Is Nothing)
                End If
                l_Idx += 1
            End While
        End If
    End Function
    '----------------------------------------------------------------------
    ' Name:     prvSetMenuItem
    ' Desc:     enable/disable ToolStripMenuItem based on menu item name
    '----------------------------------------------------------------------
    Private Function prvSetMenuItem(ByRef pMenu As MenuStrip, ByVal pItemName As String, ByVal pEnabled As Boolean)
        ' Returns True when the item was found and its Enabled state set, False otherwise;
        ' permissoes ignores the result.
        Dim l_Tool As ToolStripMenuItem
        l_Tool = prvFindToolStripMenuItem(pMenu.Items, pItemName)
        If (Not l_Tool Is Nothing) Then
            l_Tool.Enabled = pEnabled
            prvSetMenuItem = True
        Else
            prvSetMenuItem = False
        End If
    End Function
    Private Sub AcessoUsuárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcessoUsuárioToolStripMenuItem.Click
        FrmLiberarAcesso.Show()
    End Sub

    Private Sub AberturaContagemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AberturaContagemToolStripMenuItem.Click
        FrmAberturaInventarioRot.Show()
    End Sub

    Private Sub ImprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripMenuItem.Click
        Dim lsLocalAplicativo As Object
        lsLocalAplicativo = (Application.StartupPath & "\wms\Inventario.exe" & " 19832306 " & Replace(FrmLogin.var_usuario, " ", "_"))
        Shell(lsLocalAplicativo, AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub DigitarInventarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DigitarInventarioToolStripMenuItem.Click
        Dim lsLocalAplicativo As Object
        lsLocalAplicativo = (Application.StartupPath & "\wms\DigitacaoInventario.exe" & " 19832306 " & Replace(FrmLogin.var_usuario, " ", "_"))
        Shell(lsLocalAplicativo, AppWinStyle.MinimizedFocus)
    End Sub

    Private Sub SituaçãoInventárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SituaçãoInventárioToolStripMenuItem.Click
        FrmSituacaoInventario.Show()
    End Sub

    Private Sub AbastecerPickingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbastecerPickingToolStripMenuItem.Click
        FrmAbastecimentoPedidos.Show()
    End Sub

    Private Sub FecharInventárioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FecharInventárioToolStripMenuItem.Click
        FrmFecharInventario.Show()
    End Sub

    ''' <summary>
    ''' When several rows are selected, the last selected row with index 14, 13, 10 or 12 decides
    ''' which screen opens; rows with other indexes and empty clicks open nothing.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        Dim IMG As Object
        Dim varVirtual
        For Each item As ListViewItem In ListView1.Items
            If item.Selected = True Then
                IMG = item.ImageIndex
                If IMG = 14 Then varVirtual = IMG
                If IMG = 13 Then varVirtual = IMG
                If IMG = 10 Then varVirtual = IMG
                If IMG = 12 Then varVirtual = IMG
            End If
        Next
        If varVirtual = 14 Then
            ' Creates a new instance on every double-click, passing the area code, while the other
            ' targets use the form's default instance.
            Dim FrmItensVirtual As New FrmSaidaVirtual("P")
            FrmItensVirtual.Show()
        End If
        If varVirtual = 13 Then
            Dim FrmItensVirtual As New FrmSaidaVirtual("V")
            FrmItensVirtual.Show()
        End If
        If varVirtual = 12 Then
            Dim FrmItensVirtual As New FrmSaidaVirtual("S")
            FrmItensVirtual.Show()
        End If
        If varVirtual = 10 Then
            FrmSituacaoInventario.Show()
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the list on demand without resetting the countdown, so the next automatic refresh
    ''' still happens when the label reaches zero.
    ''' </summary>
    Private Sub AtualizarListaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AtualizarListaToolStripMenuItem.Click
        areavirtual()
    End Sub

    Private Sub MovimentaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MovimentaçãoToolStripMenuItem.Click
        FrmMovimentacaoEntrada.Show()
    End Sub

    Private Sub ProdutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProdutoToolStripMenuItem.Click
        FrmPrametrosProdutos.Show()
    End Sub

    ''' <summary>
    ''' Opens the same parameters form as the Produto entry.
    ''' </summary>
    Private Sub DadosProdutoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DadosProdutoToolStripMenuItem.Click
        FrmPrametrosProdutos.Show()
    End Sub

    Private Sub UsuárioMobileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsuárioMobileToolStripMenuItem.Click
        FrmUsuarioMobile.Show()
    End Sub

    Private Sub SeparaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeparaçãoToolStripMenuItem.Click
        FrmGerarOS.Show()
    End Sub

End Class
