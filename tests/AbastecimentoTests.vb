''' <summary>Abastecer Picking, with FrmAbastecerItem and FrmCriarEndereco.</summary>
Public Class AbastecimentoTests
    Inherits TesteComMenu

    Public Sub New()
        Db.Esvaziar("sglinx.es1p", "fentania.endereco", "ellenia.nl_separacao1", "ellenia.nl_pesopadrao", "fentania.movend", "fentania.ordemservico", "fentania.abastecimento_item")
        Db.Exec("INSERT INTO sglinx.es1p (es1_cod, es1_desc, es1_embalagem) VALUES (40, 'ALFACE', 'CX'), (41, 'TOMATE', 'CX'), (42, 'PEPINO', 'CX')")
        Db.Exec("INSERT INTO ellenia.nl_separacao1 (nunota, codemp, codparc, nomeparc, codprod, qtdneg, dtneg) VALUES " &
                "(600, 1, 9, 'MERCADO SOL', 40, 12, '2026-03-10 07:00:00'), (601, 1, 8, 'ARMAZEM LUA', 40, 18, '2026-03-10 08:00:00'), " &
                "(601, 1, 8, 'ARMAZEM LUA', 41, 5, '2026-03-10 08:00:00'), (602, 1, 8, 'ARMAZEM LUA', 42, 2, '2026-03-10 09:00:00'), " &
                "(603, 1, 8, 'ARMAZEM LUA', 40, 99, '2026-03-11 08:00:00')")
        ' Product 40: picking with 5, reserves of 10 (older) and 20; product 42: picking with 3, enough for its order.
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, qt, area, tipoender, situacao, dtval) VALUES " &
                "(1, 1, 10, 1, 0, 1, 40, 5, 'A', 'AP', 'O', NULL), (2, 1, 20, 1, 1, 1, 40, 10, 'A', 'AE', 'O', '2026-01-01'), " &
                "(3, 1, 20, 1, 2, 1, 40, 20, 'A', 'AE', 'O', '2026-02-01'), (4, 1, 10, 1, 0, 2, 42, 3, 'A', 'AP', 'O', NULL)")
    End Sub

    Private Function Listar() As Global.ElleNia.FrmAbastecimentoPedidos
        menu.AbastecerPickingToolStripMenuItem.PerformClick()
        Dim tela = Telas.FrmAbastecimentoPedidos
        tela.dtinicial.Value = New Date(2026, 3, 10)
        tela.txt_empresa.Text = "1"
        Clicar(tela.btn_listar)
        Return tela
    End Function

    Private Shared Function Linhas(grade As DataGridView) As String()
        Return grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToArray()
    End Function

    <Fact>
    Public Sub ListsTheDaysNeedsAndSuppliesFromTwoReserves()
        Dim abertas = Db.Abertas()
        Dim saldoMostrado As String = Nothing
        Ui.AoAbrirModal = Sub(f) saldoMostrado = Achar(f, "txt_saldo_picking").Text & " " & Achar(f, "txt_necessidade").Text
        Ui.Run(Sub()
                   Dim tela = Listar()
                   Assert.Equal({"40 ALFACE 30 5 25", "42 PEPINO 2 3 0"}, Linhas(tela.DataGridView1))
                   Assert.Equal({"41 TOMATE 5"}, Linhas(tela.DataGridView2))
                   Disparar(tela.DataGridView1, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                   Assert.Equal("5 25", saldoMostrado)
                   Clicar(tela.btn_abastecer)
                   Assert.Equal({"40 ALFACE 30 0 30", "42 PEPINO 2 1 1"}, Linhas(tela.DataGridView1))
               End Sub)
        Dim numtrans = Db.Valor("SELECT max(numtransacao) FROM fentania.abastecimento_item")
        Assert.Equal("Abastecimento " & numtrans & " executado com sucesso", Mensagens.Last())
        ' The older reserve is emptied and freed, the other gives the 15 still missing, the picking gets 25 and gives 30.
        Assert.Equal("1:40:0:O 2:0:0:L 3:40:5:O 4:42:1:O", Db.Valor("SELECT group_concat(concat_ws(':', idendereco, codprod, qt, situacao) ORDER BY idendereco SEPARATOR ' ') FROM fentania.endereco"))
        Assert.Equal("2:40:SA:10 3:40:SA:15 1:40:SP:30 4:42:SP:2".Split(" "c).OrderBy(Function(x) x),
                     Db.Valor("SELECT group_concat(concat_ws(':', codendereco, codprod, codoper, qt) SEPARATOR ' ') FROM fentania.movend").ToString.Split(" "c).OrderBy(Function(x) x))
        Assert.Equal("2>1:10:ALFACE 3>1:15:ALFACE", Db.Valor("SELECT group_concat(concat(idendereco, '>', idenderecod, ':', qt + 0, ':', descricao) ORDER BY idendereco SEPARATOR ' ') FROM fentania.ordemservico WHERE numabastecimento = @p0 AND codprod = 40", numtrans))
        Assert.Equal("40:30:1:2026-03-10 42:2:4:2026-03-10", Db.Valor("SELECT group_concat(concat_ws(':', codprod, quantidade, idendereco, data_lista) ORDER BY codprod SEPARATOR ' ') FROM fentania.abastecimento_item WHERE numtransacao = @p0", numtrans))
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    ''' <summary>The second reserve is weighed against the 15 still missing, also when it holds exactly the whole need (25).</summary>
    <Theory>
    <InlineData(40)>
    <InlineData(25)>
    Public Sub AReserveLargerThanWhatIsStillMissingGivesJustThat(reserva As Integer)
        Db.Exec("UPDATE fentania.endereco SET qt = @p0 WHERE idendereco = 3", reserva)
        Ui.Run(Sub() Clicar(Listar().btn_abastecer))
        Assert.Equal("2:0:0:L 3:40:" & (reserva - 15) & ":O", Db.Valor("SELECT group_concat(concat_ws(':', idendereco, codprod, qt, situacao) ORDER BY idendereco SEPARATOR ' ') FROM fentania.endereco WHERE tipoender = 'AE'"))
        Assert.Equal("2:SA:10 3:SA:15", Db.Valor("SELECT group_concat(concat_ws(':', codendereco, codoper, qt) ORDER BY codendereco SEPARATOR ' ') FROM fentania.movend WHERE codoper = 'SA'"))
        Assert.Equal("2:10 3:15", Db.Valor("SELECT group_concat(concat(idendereco, ':', qt + 0) ORDER BY idendereco SEPARATOR ' ') FROM fentania.ordemservico"))
    End Sub

    <Fact>
    Public Sub AReserveOfExactlyTheNeedIsEmptied()
        Db.Exec("UPDATE fentania.endereco SET qt = 25 WHERE idendereco = 2")
        Ui.Run(Sub() Clicar(Listar().btn_abastecer))
        Assert.Equal("1:40:0:O 2:0:0:L 3:40:20:O", Db.Valor("SELECT group_concat(concat_ws(':', idendereco, codprod, qt, situacao) ORDER BY idendereco SEPARATOR ' ') FROM fentania.endereco WHERE codprod <> 42"))
        Assert.Equal("2:SA:25", Db.Valor("SELECT group_concat(concat_ws(':', codendereco, codoper, qt)) FROM fentania.movend WHERE codoper = 'SA'"))
    End Sub

    <Fact>
    Public Sub APickingGoneSinceTheListIsLeftOut()
        Ui.Run(Sub()
                   Dim tela = Listar()
                   Db.Exec("DELETE FROM fentania.endereco WHERE idendereco = 1")
                   Clicar(tela.btn_abastecer)
               End Sub)
        Assert.Contains("Produto sem Picking, Operação Cancelada", Mensagens)
        Assert.Equal("42", Db.Valor("SELECT group_concat(codprod) FROM fentania.abastecimento_item").ToString)
        Assert.Equal("10 20", Db.Valor("SELECT group_concat(qt ORDER BY idendereco SEPARATOR ' ') FROM fentania.endereco WHERE tipoender = 'AE'"))
    End Sub

    <Fact>
    Public Sub CriarEnderecoMakesThePickingOfAProductWithout()
        Dim abertas = Db.Abertas()
        Db.Exec("INSERT INTO ellenia.nl_pesopadrao (codigo, empresa, fentania_area, wmstipoarmazenagem) VALUES (41, 1, 'A', 1)")
        ' The nearest lower code (40, street 10) places the picking, not the first row read (39, street 30).
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, qt, area, tipoender, situacao, codarmazenagem) VALUES (-1, 1, 30, 7, 0, 1, 39, 0, 'A', 'AP', 'O', 1)")
        Ui.AoAbrirModal = Sub(f)
                              Assert.Equal("10 1 0 3", String.Join(" ", {"txt_rua", "txt_predio", "txt_nivel", "txt_apto"}.Select(Function(n) Achar(f, n).Text)))
                              Clicar(Achar(f, "btn_criar_picking"))
                          End Sub
        Ui.Run(Sub()
                   Dim tela = Listar()
                   Disparar(tela.DataGridView2, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
                   Assert.Equal(0, tela.DataGridView2.RowCount)
                   Assert.True(tela.Enabled)
                   Clicar(tela.btn_listar)
                   Assert.Contains("41 TOMATE 5 0 5", Linhas(tela.DataGridView1))
               End Sub)
        Assert.Equal({"Deseja realmente Criar este endereco?", "Criado Endereço com Sucesso"}, Mensagens)
        Assert.Equal("1 10 1 0 3 AP A O", Db.Valor("SELECT concat_ws(' ', deposito, rua, predio, nivel, apto, tipoender, area, situacao) FROM fentania.endereco WHERE codprod = 41"))
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub
End Class
