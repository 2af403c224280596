Imports System.IO

''' <summary>Saída Passação, one test a type as the screen leads the user, and the stock lists.</summary>
Public Class SaidaTests
    Inherits TesteComMenu

    Public Sub New()
        ' The base constructor has already logged user 7 in with every item granted; each test
        ' starts from these tables holding only the rows inserted here.
        Db.Esvaziar("fentania.endereco", "fentania.movend", "fentania.ordemservico", "fentania.saida_lote", "sglinx.es1p",
                    "ellenia.nl_coletaceasa", "ellenia.nl_cppedcompra", "ellenia.nl_pesopadrao")
        Db.Exec("INSERT INTO sglinx.es1p (es1_cod, es1_desc) VALUES (70, 'UVA ITALIA')")
        ' 101 seleção, 102 picking, 103 free reserve, 104 free return (D), 105 and 106 stocked reserves, 107 rua 70.
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, qt, area, tipoender, situacao, bloqueio, dtval) VALUES " &
                "(101, 1, 401, 1, 1, 1, 70, 20, 'P', 'AP', 'O', 'N', NULL), (102, 1, 10, 2, 0, 1, 70, 5, 'B', 'AP', 'O', 'N', NULL), " &
                "(103, 1, 10, 1, 1, 1, 0, 0, 'A', 'AE', 'L', 'N', NULL), (104, 1, 90, 1, 1, 1, 0, 0, 'D', 'AE', 'L', 'N', NULL), " &
                "(105, 1, 12, 1, 1, 1, 70, 6, 'A', 'AE', 'O', 'N', '2026-01-01'), (106, 1, 12, 1, 2, 1, 70, 9, 'A', 'AE', 'O', 'N', '2026-02-01'), " &
                "(107, 1, 70, 1, 0, 1, 70, 4, 'V', 'AP', 'O', 'N', NULL)")
        ' The label file is deleted, so a test finds it only if its own transfer printed.
        File.Delete("impressora.zpl")
    End Sub

    ''' <summary>Type, deposit, code or label, quantity, operator and Enter, answering Yes to the confirmation and the label.</summary>
    Private Sub Transferir(tipo As String, deposito As String, codigo As String, quantidade As String)
        ' The screen is opened in one step and filled in the next. The confirmation and label
        ' boxes raised by the last Enter are answered Yes by the timer.
        Ui.Run(Sub() menu.SaidaProcessadosToolStripMenuItem.PerformClick())
        Ui.Run(Sub()
                   Dim tela = Telas.FrmSaidaSelecao
                   tela.txt_tipo_operacao.Text = tipo
                   Disparar(tela.txt_tipo_operacao, "OnKeyUp", New KeyEventArgs(Keys.D1))
                   Teclar(tela.txt_tipo_operacao, ChrW(13))
                   ' Types 3, 4, 6 and 7 pass no deposit, so the deposit field is left untouched.
                   If deposito <> "" Then
                       tela.txt_deposito.Text = deposito
                       Teclar(tela.txt_deposito, ChrW(13))
                   End If
                   tela.txt_codprod.Text = codigo
                   ' The code is committed by a key down of Enter, unlike the other fields, which
                   ' take a key press.
                   Disparar(tela.txt_codprod, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   ' Types 3 and 4 pass no quantity, so the moves carry what the label or
                   ' pre-purchase row holds: 10 and 6.
                   If quantidade <> "" Then tela.txt_qtsaida.Text = quantidade
                   Teclar(tela.txt_qtsaida, ChrW(13))
                   tela.txt_operador.Text = "7"
                   Disparar(tela.txt_operador, "OnKeyUp", New KeyEventArgs(Keys.D7))
                   Teclar(tela.txt_operador, ChrW(13))
               End Sub)
    End Sub

    Private Shared Function Quantidades() As String
        ' Lists each address as id:qt in id order; the starting state reads 101:20 102:5 103:0
        ' 104:0 105:6 106:9 107:4.
        Return Db.Valor("SELECT group_concat(concat(idendereco, ':', qt) ORDER BY idendereco SEPARATOR ' ') FROM fentania.endereco").ToString
    End Function

    Private Shared Function Movimentos() As String
        ' Lists each movement as address:product:operation:quantity in insertion order, so sources
        ' and destinations show by their operation codes.
        Return Db.Valor("SELECT group_concat(concat_ws(':', codendereco, codprod, codoper, qt) ORDER BY id SEPARATOR ' ') FROM fentania.movend").ToString
    End Function

    Private Shared Function Ordens() As String
        ' Lists each service order as source>destination:quantity, in id order.
        Return Db.Valor("SELECT group_concat(concat(idendereco, '>', idenderecod, ':', qt + 0) ORDER BY id SEPARATOR ' ') FROM fentania.ordemservico").ToString
    End Function

    ''' <summary>One transaction number for the movements and the service orders of the transfer.</summary>
    Private Shared Sub UmaTransacao()
        ' Every movement of the transfer shares one transaction number, and the service orders
        ' carry that same number.
        Assert.Equal(1L, Db.Valor("SELECT count(DISTINCT numtrans) FROM fentania.movend"))
        Assert.Equal(Db.Valor("SELECT max(numtrans) FROM fentania.movend").ToString, Db.Valor("SELECT max(numtransacao) FROM fentania.ordemservico").ToString)
    End Sub

    <Fact>
    Public Sub PickingTakesFromTheSelecaoToThePicking()
        Dim abertas = Db.Abertas()
        Transferir("1", "1", "70", "8")
        ' Eight units leave seleção 101 (20 - 8 = 12) and reach picking 102 (5 + 8 = 13); every
        ' other address is unchanged.
        Assert.Equal("101:12 102:13 103:0 104:0 105:6 106:9 107:4", Quantidades())
        Assert.Equal("101:70:SS:8 102:70:ES:8", Movimentos())
        Assert.Equal("101>102:8", Ordens())
        UmaTransacao()
        ' The printed label holds destination 102's address, built from deposit 1, rua 10, predio
        ' 2, nivel 0 and apto 1.
        Assert.Contains("01.0010.0002.00.0001", File.ReadAllText("impressora.zpl"))
        Assert.Equal("Executado com Sucesso", Mensagens.Last())
        ' After success, the code field is cleared for the next product.
        Ui.Run(Sub() Assert.Equal("", Telas.FrmSaidaSelecao.txt_codprod.Text))
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    <Fact>
    Public Sub PulmaoTakesToTheFirstFreeReserveOfTheProductsArea()
        Dim abertas = Db.Abertas()
        ' Product 70 is given area A, so the destination must be a free A reserve. 103 is the only
        ' one: 105 and 106 are occupied, and 104 is in area D.
        Db.Exec("INSERT INTO ellenia.nl_pesopadrao (codigo, empresa, fentania_area) VALUES (70, 1, 'A')")
        Transferir("2", "1", "70", "8")
        Assert.Equal("101:12 102:5 103:8 104:0 105:6 106:9 107:4", Quantidades())
        ' The reserve that was taken now holds product 70 and is occupied.
        Assert.Equal("70 O", Db.Valor("SELECT concat(codprod, ' ', situacao) FROM fentania.endereco WHERE idendereco = 103"))
        Assert.Equal("101:70:SS:8 103:70:ES:8", Movimentos())
        Assert.Equal("101>103:8", Ordens())
        UmaTransacao()
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    ''' <summary>With no free return address (D) nothing leaves the source.</summary>
    Private Sub SemEnderecoDeDevolucao(tipo As String, codigo As String)
        ' Occupying 104, the only D address, leaves the return without a destination.
        Db.Exec("UPDATE fentania.endereco SET situacao = 'O' WHERE idendereco = 104")
        Transferir(tipo, "", codigo, "")
        Assert.Equal("Problemas ao localizar o endereço de devolução para este item", Mensagens.Last())
        ' The quantities are still the starting ones, and no movement is written.
        Assert.Equal("101:20 102:5 103:0 104:0 105:6 106:9 107:4", Quantidades())
        Assert.Equal("", Movimentos())
        ' 104 is freed again for the caller's next transfer.
        Db.Exec("UPDATE fentania.endereco SET situacao = 'L' WHERE idendereco = 104")
    End Sub

    <Fact>
    Public Sub EstornoReturnsALabelOnce()
        ' Collection 5001 received 10 units from 01.0401.0001.01.0001, which is the address of
        ' seleção 101.
        Db.Exec("INSERT INTO ellenia.nl_coletaceasa (id, qtdrecebida, endereco, es1_cod) VALUES (5001, 10, '01.0401.0001.01.0001', 70)")
        ' The label is built from pieces that hold product 70 and collection 5001.
        Dim etiqueta = "10000070" & "00005001" & "0101"
        SemEnderecoDeDevolucao("3", etiqueta)
        Transferir("3", "", etiqueta, "")
        ' The received 10 go from 101 to return address 104: 20 - 10 = 10, and 0 + 10 = 10.
        Assert.Equal("101:10 102:5 103:0 104:10 105:6 106:9 107:4", Quantidades())
        Assert.Equal("101:70:SES:10 104:70:EES:10", Movimentos())
        ' The batch row records collection 5001, the 10 units and type 3, and estornowms is set to
        ' S.
        Assert.Equal("5001 10 3", Db.Valor("SELECT concat_ws(' ', numcoleta, quantidade, tipo) FROM fentania.saida_lote"))
        Assert.Equal("S", Db.Valor("SELECT estornowms FROM ellenia.nl_coletaceasa"))
        Assert.Equal("101>104:10", Ordens())
        UmaTransacao()
        ' What the label received is already out: nothing is left to return.
        Transferir("3", "", etiqueta, "")
        ' The second try is refused with balance 0 and changes no quantity.
        Assert.Equal("Saldo Insuficiente para a saida, Saldo Atual:0", Mensagens.Last())
        Assert.Equal("101:10 102:5 103:0 104:10 105:6 106:9 107:4", Quantidades())
    End Sub

    <Fact>
    Public Sub DevolucaoReturnsAPrePurchase()
        ' Pre-purchase 880 is linked to collection 5002, which holds 6 units at the address of
        ' seleção 101.
        Db.Exec("INSERT INTO ellenia.nl_coletaceasa (id, qtdrecebida, endereco, es1_cod, precompra) VALUES (5002, 6, '01.0401.0001.01.0001', 70, 880)")
        Db.Exec("INSERT INTO ellenia.nl_cppedcompra (codprecomprai, id_produto, id_empresa, devolucaowms) VALUES (880, 70, 1, 'N')")
        SemEnderecoDeDevolucao("4", "880")
        ' Pre-purchase 881 points to rua 999, which no address row has, so its label is not found
        ' and the screen stays open.
        Db.Exec("INSERT INTO ellenia.nl_coletaceasa (id, qtdrecebida, endereco, es1_cod, precompra) VALUES (5003, 6, '01.0999.0001.01.0001', 70, 881)")
        Db.Exec("INSERT INTO ellenia.nl_cppedcompra (codprecomprai, id_produto, id_empresa, devolucaowms) VALUES (881, 70, 1, 'N')")
        Transferir("4", "", "881", "")
        Assert.Contains("Etiqueta Não encontrada", Mensagens)
        Ui.Run(Sub() Assert.True(Telas.FrmSaidaSelecao.Visible))
        Transferir("4", "", "880", "")
        ' Six units go from 101 to 104 (20 - 6 = 14). The batch row keeps the pre-purchase number
        ' 880, not the collection id.
        Assert.Equal("101:14 102:5 103:0 104:6 105:6 106:9 107:4", Quantidades())
        Assert.Equal("101:70:SD:6 104:70:ED:6", Movimentos())
        Assert.Equal("880 6 4", Db.Valor("SELECT concat_ws(' ', numcoleta, quantidade, tipo) FROM fentania.saida_lote"))
        ' devolucaowms of the pre-purchase item is set to S.
        Assert.Equal("S", Db.Valor("SELECT devolucaowms FROM ellenia.nl_cppedcompra"))
        UmaTransacao()
    End Sub

    <Fact>
    Public Sub PulmaoParaPickingDrainsTheReservesOrTakesWhatIsMissingFromTheNext()
        Dim abertas = Db.Abertas()
        ' 15 units are asked for picking 102. Reserve 105 gives all its 6 and 106 all its 9 (6 + 9
        ' = 15), so 102 ends at 5 + 15 = 20.
        Transferir("5", "1", "70", "15")
        Assert.Equal("101:20 102:20 103:0 104:0 105:0 106:0 107:4", Quantidades())
        ' One SA movement leaves each reserve, and one EP movement enters the picking for the
        ' total.
        Assert.Equal("105:70:SA:6 106:70:SA:9 102:70:EP:15", Movimentos())
        Assert.Equal("Executado com Sucesso", Mensagens.Last())
        Assert.Equal("105>102 106>102", Db.Valor("SELECT group_concat(concat(idendereco, '>', idenderecod) ORDER BY id SEPARATOR ' ') FROM fentania.ordemservico"))
        UmaTransacao()
        ' Both reserves are refilled to 6 and 9 and the movements are cleared; the service orders
        ' stay.
        Db.Exec("UPDATE fentania.endereco SET codprod = 70, qt = IF(idendereco = 105, 6, 9), situacao = 'O' WHERE idendereco IN (105, 106)")
        Db.Esvaziar("fentania.movend")
        Transferir("5", "1", "70", "10")
        ' Asking for 10: 105 gives 6, 106 gives the missing 4 and keeps 5, and 102 rises from 20
        ' to 30.
        Assert.Equal("101:20 102:30 103:0 104:0 105:0 106:5 107:4", Quantidades())
        Assert.Equal("105:70:SA:6 106:70:SA:4 102:70:EP:10", Movimentos())
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    <Fact>
    Public Sub PulmaoParaSelecaoDrainsTheReservesOrTakesWhatIsMissingFromTheNext()
        Dim abertas = Db.Abertas()
        ' The same draining goes into seleção 101: 20 + 6 + 9 = 35, with SP out and EP in.
        Transferir("6", "", "70", "15")
        Assert.Equal("101:35 102:5 103:0 104:0 105:0 106:0 107:4", Quantidades())
        Assert.Equal("105:70:SP:6 106:70:SP:9 101:70:EP:15", Movimentos())
        UmaTransacao()
        Db.Exec("UPDATE fentania.endereco SET codprod = 70, qt = IF(idendereco = 105, 6, 9), situacao = 'O' WHERE idendereco IN (105, 106)")
        Db.Esvaziar("fentania.movend")
        Transferir("6", "", "70", "10")
        ' Asking for 10 after the refill: 6 come from 105 and 4 from 106, so 101 goes from 35 to
        ' 45.
        Assert.Equal("101:45 102:5 103:0 104:0 105:0 106:5 107:4", Quantidades())
        Assert.Equal("105:70:SP:6 106:70:SP:4 101:70:EP:10", Movimentos())
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    <Fact>
    Public Sub Type7HasNoTransferAndWritesNothing()
        ' Address 108, in area Q, also holds product 70.
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, qt, area, tipoender, situacao, bloqueio) VALUES (108, 1, 20, 1, 1, 1, 70, 5, 'Q', 'AP', 'O', 'N')")
        ' A type 6 transfer first takes 3 units from 105, leaving 3, and 101 rises to 23; its
        ' movements are then cleared.
        Transferir("6", "", "70", "3")
        Db.Esvaziar("fentania.movend")
        Transferir("7", "", "70", "2")
        ' Type 7 is refused with this message even though 105 and 106 are still stocked.
        Assert.Equal("Sem Endereços de Pulmão para este processo", Mensagens.Last())
        ' A product without reserves is not found.
        Transferir("6", "", "71", "")
        Assert.Contains("Etiqueta Não encontrada", Mensagens)
        ' Only the type 6 transfer changed quantities, and the empty movements show that neither
        ' later try wrote anything.
        Assert.Equal("101:23 102:5 103:0 104:0 105:3 106:9 107:4 108:5", Quantidades())
        Assert.Equal("", Movimentos())
    End Sub

    <Fact>
    Public Sub TooMuchIsRefusedAndEscClears()
        Transferir("1", "1", "70", "25")
        ' 25 is more than the 20 in seleção 101, so nothing moves and the code stays in its field.
        Assert.Equal("Saldo Insuficiente para a saida, Saldo Atual:20", Mensagens.Last())
        Assert.Equal("101:20 102:5 103:0 104:0 105:6 106:9 107:4", Quantidades())
        Ui.Run(Sub()
                   Dim tela = Telas.FrmSaidaSelecao
                   Assert.Equal("70", tela.txt_codprod.Text)
                   Dim espaco As New KeyPressEventArgs(" "c)
                   Disparar(tela.txt_qtsaida, "OnKeyPress", espaco)
                   ' A space typed into the quantity field is swallowed.
                   Assert.True(espaco.Handled)
                   Disparar(tela, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                   Assert.Equal("", tela.txt_codprod.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub F8AndTheMenuListTheVirtualAndSelecaoStock()
        Dim abertas = Db.Abertas()
        Dim virtual As String = Nothing
        ' F8 opens the list with ShowDialog, so its title and row count are read before the timer
        ' closes it; only 107 is in area V.
        Ui.AoAbrirModal = Sub(f) virtual = CType(f, Global.ElleNia.FrmSaidaVirtual).lbl_titulo.Text & " " & CType(f, Global.ElleNia.FrmSaidaVirtual).DataGridView1.RowCount
        Ui.Run(Sub() menu.SaidaProcessadosToolStripMenuItem.PerformClick())
        Ui.Run(Sub() Disparar(Telas.FrmSaidaSelecao, "OnKeyDown", New KeyEventArgs(Keys.F8)))
        Assert.Equal("Estoque Virtual 1", virtual)
        Ui.Run(Sub()
                   ' Built with "P", the list shows the stock of area P: 101 with 20 units.
                   Dim lista As New Global.ElleNia.FrmSaidaVirtual("P")
                   lista.Show()
                   Assert.Equal({"UVA ITALIA 20"}, lista.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Produto").Value & " " & r.Cells("Quantidade").Value))
                   Db.Exec("UPDATE fentania.endereco SET qt = 7 WHERE idendereco = 101")
                   Clicar(lista.Button2)
                   ' Button2 reloads from the table, so the 7 written in the meantime appears, as
                   ' a Double.
                   Assert.Equal(7.0, lista.DataGridView1.Rows(0).Cells("Quantidade").Value)
               End Sub)
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub
End Class
