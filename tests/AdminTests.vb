''' <summary>User grants and mobile operators.</summary>
Public Class AdminTests
    Inherits TesteComMenu

    ''' <summary>
    ''' Each test gets a new instance, so every test starts with fentania.usuario emptied; the
    ''' mobile-operator test relies on this to count exactly its own rows.
    ''' </summary>
    Public Sub New()
        Db.Esvaziar("fentania.usuario")
    End Sub

    <Fact>
    Public Sub AcessoUsuarioRewritesTheGrantsAndTheMenuFollows()
        Dim abertas As Long
        Db.Exec("DELETE FROM fentania.menu_usuario WHERE idmenu IN (SELECT id FROM fentania.menu WHERE formulario IN ('ProdutosToolStripMenuItem', 'PainelToolStripMenuItem'))")
        Ui.Run(Sub()
                   ' A first key that is no digit is taken without an error.
                   menu.AcessoUsuárioToolStripMenuItem.PerformClick()
                   Telas.FrmLiberarAcesso.txt_operador.Text = "a"
                   Disparar(Telas.FrmLiberarAcesso.txt_operador, "OnKeyUp", New KeyEventArgs(Keys.A))
                   menu.AcessoUsuárioToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmLiberarAcesso
                   ' Operator 8 is loaded before operator 7, so the grid checked below must show
                   ' the last operator loaded, not the first.
                   tela.txt_operador.Text = "8"
                   Clicar(tela.btn_carregar)
                   tela.txt_operador.Text = "7"
                   ' The key-up with D7 looks up operator 7 and shows its name in TextBox2 before
                   ' anything is loaded.
                   Disparar(tela.txt_operador, "OnKeyUp", New KeyEventArgs(Keys.D7))
                   Assert.Equal("MARIA SOUZA", tela.TextBox2.Text)
                   Clicar(tela.btn_carregar)
                   Dim linhas = tela.DataGridView1.Rows.Cast(Of DataGridViewRow)
                   Dim produtos = linhas.Single(Function(r) r.Cells("descricao").Value.ToString.EndsWith("Consultas > Produtos"))
                   Dim painel = linhas.Single(Function(r) r.Cells("descricao").Value.ToString.EndsWith("Painel"))
                   Assert.Null(produtos.Cells(0).Value)
                   Assert.Null(painel.Cells(0).Value)
                   ' With N rows in the grid, exactly N − 2 must be ticked, so the two grants
                   ' deleted above are the only gaps.
                   Assert.Equal(linhas.Count - 2, linhas.Where(Function(r) r.Cells(0).Value = True).Count)
                   Dim acesso = linhas.Single(Function(r) r.Cells("descricao").Value.ToString.EndsWith("Acesso Usuário"))
                   Assert.Equal(True, acesso.Cells(0).Value)
                   acesso.Cells(0).Value = False
                   produtos.Cells(0).Value = True
                   ' The baseline is taken just before the save, so the check at the end measures
                   ' only what saving itself opened.
                   abertas = Db.Abertas()
                   Clicar(tela.btn_gravar)
                   Assert.True(menu.ProdutosToolStripMenuItem.Enabled)
                   Assert.False(menu.AcessoUsuárioToolStripMenuItem.Enabled)
               End Sub)
        ' One Produtos row and no Acesso Usuário or Painel rows for user 7 show that saving writes
        ' what the grid shows: ticks are added and unticked grants are dropped.
        Assert.Equal(1L, Db.Valor("SELECT count(*) FROM fentania.menu_usuario u JOIN fentania.menu m ON m.id = u.idmenu WHERE u.codusuario = 7 AND m.formulario = 'ProdutosToolStripMenuItem'"))
        Assert.Equal(0L, Db.Valor("SELECT count(*) FROM fentania.menu_usuario u JOIN fentania.menu m ON m.id = u.idmenu WHERE u.codusuario = 7 AND m.formulario IN ('AcessoUsuárioToolStripMenuItem', 'PainelToolStripMenuItem')"))
        Assert.Equal("Processo executado!" & vbNewLine & vbNewLine & "Operador: 7", Mensagens.Last())
        ' Saving leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    <Fact>
    Public Sub UsuarioMobileCreatesAndEditsAnOperator()
        ' The baseline is taken before any work, so every connection this test makes through the
        ' program is covered by the final check.
        Dim abertas = Db.Abertas()
        Db.Exec("INSERT INTO fentania.usuario (nome, matricula, senha) VALUES ('ANA', '100', '1111'), ('JOAO', '200', '2222')")
        Ui.Run(Sub()
                   menu.UsuárioMobileToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmUsuarioMobile
                   Clicar(tela.btn_carregar)
                   Assert.Equal(2, tela.DataGridView1.RowCount)

                   Clicar(tela.btn_novo)
                   Assert.Matches("^[1-9][0-9]{3}$", tela.txt_senha.Text)
                   tela.txt_novo_operador.Text = "PEDRO"
                   tela.txt_matricula.Text = "300"
                   Clicar(tela.btn_gravar)
                   Assert.Equal(3, tela.DataGridView1.RowCount)

                   tela.DataGridView1.CurrentCell = tela.DataGridView1.Rows(1).Cells("nome")
                   tela.DataGridView1.ContextMenuStrip.Items("EditarToolStripMenuItem").PerformClick()
                   Assert.Equal("JOAO", tela.txt_novo_operador.Text)
                   tela.txt_novo_operador.Text = "JOAO PAULO"
                   Clicar(tela.btn_gravar)
               End Sub)
        Assert.StartsWith("ANA 100 1111|JOAO PAULO 200 2222|PEDRO 300 ",
                          Db.Valor("SELECT group_concat(concat(nome, ' ', matricula, ' ', senha) ORDER BY id SEPARATOR '|') FROM fentania.usuario"))
        ' Exactly two messages, one per save, show that the edit replaced JOAO's row rather than
        ' adding a fourth.
        Assert.Equal(New String() {"Gravado com Sucesso", "Gravado com Sucesso"}, Mensagens)
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub
End Class
