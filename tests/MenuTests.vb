Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Log in, the main menu and the suite's other programs.</summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every one. Windows are closed,
    ''' and user 7 is inserted as an active local user (password abc, id_sglinear 0) with no menu
    ''' grant, so each test grants what it needs.
    ''' </summary>
    Public Sub New()
        Ui.Limpar()
        Db.Esvaziar("ellenia.tbt_usuario", "sglinx.usuario", "fentania.menu_usuario", "fentania.endereco", "fentania.inventario", "sglinx.es1p")
        Db.Exec("INSERT INTO ellenia.tbt_usuario (id, nome, senha, id_sglinear, empresa, utiliza_wms, ativo) VALUES (7, 'MARIA SOUZA', 'abc', 0, 1, 1, 1)")
    End Sub

    ''' <summary>
    ''' Closes every window, so no form left by this test can be found by the next test's lookups.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Limpar()
    End Sub

    <Fact>
    Public Sub LocalUserReachesTheMenu()
        Ui.Run(Sub()
                   Logar("7", "abc")
                   Assert.Equal("MARIA SOUZA", Achar(Telas.FrmLogin, "lbl_nome").Text)
                   Assert.False(Telas.FrmLogin.Visible)
                   Assert.True(Telas.FrmMenuPrincipal.Visible)
                   Assert.Equal("7 MARIA SOUZA", Telas.FrmMenuPrincipal.lbl_usuario_logado.Text)
                   Assert.Contains("sglinx", Telas.FrmMenuPrincipal.ToolStripStatusLabel1.Text)
               End Sub)
        Assert.Empty(Mensagens)
    End Sub

    <Fact>
    Public Sub LinkedUserLogsInWithTheShiftedPassword()
        ' gf_Senha_Linear adds 71 to each character: "123" is kept as "xyz".
        Db.Exec("UPDATE ellenia.tbt_usuario SET id_sglinear = 55, senha = NULL")
        ' With the local password null and id_sglinear 55, the login must match this row: '1' is
        ' character 49, and 49 plus 71 gives 120, which is 'x'.
        Db.Exec("INSERT INTO sglinx.usuario (us_cod, us_senha, ativo) VALUES (55, 'xyz', 1)")
        Ui.Run(Sub() Logar("7", "123"))
        Ui.Run(Sub() Assert.True(Telas.FrmMenuPrincipal.Visible))
        Assert.Empty(Mensagens)
    End Sub

    <Fact>
    Public Sub EmptyOrWrongPasswordIsRefused()
        Ui.Run(Sub() Logar("7", ""))
        Ui.Run(Sub() Logar("7", "errada"))
        ' The two refusals are asserted in order: the empty password asks for one, and the wrong
        ' one finds no user. Each box is answered Yes, and the login stays open.
        Assert.Equal({"Atenção favor informar a senha", "Usuario não encontrado"}, Mensagens)
        Ui.Run(Sub() Assert.True(Telas.FrmLogin.Visible))
    End Sub

    <Fact>
    Public Sub GrantsEnableTheirItemsAndTheAlertListCounts()
        ' Grants only the Produtos item, so it is enabled while ungranted items such as the two
        ' checked below stay disabled.
        Db.Exec("INSERT INTO fentania.menu_usuario (idmenu, codusuario) SELECT id, 7 FROM fentania.menu WHERE formulario = 'ProdutosToolStripMenuItem'")
        ' The expected counts follow this data: two rows in area V give 2 virtual items, the row
        ' in area P gives 1 in seleção, and the inventario row with status A gives 1.
        Db.Exec("INSERT INTO fentania.endereco (deposito, rua, predio, nivel, apto, codprod, qt, area, situacao) VALUES (1, 70, 1, 1, 1, 10, 5, 'V', 'O'), (1, 70, 1, 1, 2, 11, 3, 'V', 'O'), (1, 401, 1, 1, 1, 12, 4, 'P', 'O')")
        Db.Exec("INSERT INTO fentania.inventario (codprod, status) VALUES (10, 'A')")
        Db.Exec("INSERT INTO sglinx.es1p (es1_cod, es1_desc) VALUES (10, 'ARROZ'), (11, 'FEIJAO')")
        Ui.Run(Sub()
                   Logar("7", "abc")
                   Dim menu = Telas.FrmMenuPrincipal
                   Assert.True(menu.ProdutosToolStripMenuItem.Enabled)
                   Assert.False(menu.AcessoUsuárioToolStripMenuItem.Enabled)
                   Assert.False(menu.EndereçamentoToolStripMenuItem.Enabled)
                   Dim itens = menu.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text.Trim()).ToList()
                   Assert.Equal({"2 Itens endereçamento virtual", "1 Itens em inventário", "1 Itens em seleção"}, itens)

                   menu.ListView1.Items(0).Selected = True
                   ' A left double-click on the selected first item opens the virtual stock list;
                   ' Single fails unless exactly one such list is open.
                   Disparar(menu.ListView1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
                   Dim lista = Application.OpenForms.OfType(Of Global.ElleNia.FrmSaidaVirtual).Single()
                   Assert.Equal("Estoque Virtual", lista.lbl_titulo.Text)
                   Assert.Equal({"ARROZ", "FEIJAO"}, lista.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Produto").Value))
               End Sub)
    End Sub

    <Fact>
    Public Sub ManutencaoEnderecoStartsTheSuiteProgram()
        Dim chamadas = Path.Combine(Application.StartupPath, "wms", "chamadas.txt")
        ' Deleted first, so the wait below ends only on a file written after this click.
        File.Delete(chamadas)
        Dim menu = Ui.Entrar()
        Ui.Run(Sub() menu.ManutençãoEndereçoToolStripMenuItem.PerformClick())
        ' Polls up to 100 times at 100 ms, about ten seconds, because the click returns before the
        ' started program writes its line. If the file never appears, ReadAllText throws.
        For i = 1 To 100
            If File.Exists(chamadas) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        ' The line holds the program name, the number, then the user's name with its space turned
        ' into an underscore.
        Assert.Equal("WMSMANUTEND 19832306 MARIA_SOUZA", File.ReadAllText(chamadas).Trim())
    End Sub
End Class
