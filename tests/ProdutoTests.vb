Imports System.IO

''' <summary>Product parameters, product query, put-away movements, separation list and dashboard.</summary>
Public Class ProdutoTests
    Inherits TesteComMenu

    ''' <summary>
    ''' The base constructor runs first, so user 7 is already logged in with every item granted
    ''' before these tables are set up. Products 20 BATATA and 30 CEBOLA exist in every test.
    ''' </summary>
    Public Sub New()
        Db.Esvaziar("sglinx.es1p", "fentania.endereco", "fentania.dados_logisticos2", "fentania.tipoarea", "fentania.enderecamento", "ellenia.nl_separacao1")
        Db.Exec("INSERT INTO sglinx.es1p (es1_cod, es1_desc) VALUES (20, 'BATATA'), (30, 'CEBOLA')")
    End Sub

    <Fact>
    Public Sub ParametrosProdutoSavesTheAreaThePutAwayReads()
        ' The area combo shows each row as code, dash, description; FindString("P-") and the
        ' loaded text "P-SELECAO" both rely on that form.
        Db.Exec("INSERT INTO fentania.tipoarea (area, descricao) VALUES ('A', 'PULMAO'), ('P', 'SELECAO')")
        Ui.Run(Sub()
                   menu.ProdutoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmPrametrosProdutos
                   tela.txt_codprod.Text = "20"
                   tela.txt_filial.Text = "4"
                   ' Enter on the branch, sent as a key press of character 13, loads the product's
                   ' description and leaves the area combo on its placeholder.
                   Teclar(tela.txt_filial, ChrW(13))
                   Assert.Equal("BATATA", tela.txt_descricao.Text)
                   Assert.Equal("[SELECIONE ÁREA]", tela.cb_area.Text)
                   tela.cb_area.SelectedIndex = tela.cb_area.FindString("P-")
                   tela.ck_selecao.Checked = True
                   Clicar(tela.btn_gravar)
               End Sub)
        ' One row per product and branch: area P, and the checked seleção box stored as S.
        Assert.Equal("P S", Db.Valor("SELECT concat(wmsarea, ' ', wmsselecao) FROM fentania.dados_logisticos2 WHERE codprod = 20 AND codfilial = 4"))

        ' Dados Produto opens the same screen; the saved values come back and a change updates the row.
        Ui.Run(Sub()
                   menu.DadosProdutoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmPrametrosProdutos
                   ' Only Enter is pressed here, so the lookup uses the code and branch left in
                   ' the fields by the first step, and the saved area and box come back.
                   Teclar(tela.txt_codprod, ChrW(13))
                   Assert.Equal("P-SELECAO", tela.cb_area.Text)
                   Assert.True(tela.ck_selecao.Checked)
                   tela.cb_area.SelectedIndex = tela.cb_area.FindString("A-")
                   tela.ck_selecao.Checked = False
                   Clicar(tela.btn_gravar)
               End Sub)
        ' Aggregated over the whole table, so a second row instead of an update would show as two
        ' values; the cleared box is stored as N.
        Assert.Equal("A N", Db.Valor("SELECT group_concat(concat(wmsarea, ' ', wmsselecao)) FROM fentania.dados_logisticos2"))
        Assert.Equal({"Dados gravados com sucesso", "Dados gravados com sucesso"}, Mensagens)
    End Sub

    <Fact>
    Public Sub ParametrosProdutoRefusesAnUnknownProduct()
        Ui.Run(Sub()
                   menu.ProdutoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmPrametrosProdutos
                   tela.txt_codprod.Text = "99"
                   Teclar(tela.txt_codprod, ChrW(13))
                   Clicar(tela.btn_gravar)
               End Sub)
        ' Code 99 has no es1p row, so Enter reports it. Saving with the branch and area unset is
        ' then refused, and no row is written.
        Assert.Equal({"Produto não encontrado", "Informe o produto, a filial e a área"}, Mensagens)
        Assert.Equal(0L, Db.Valor("SELECT count(*) FROM fentania.dados_logisticos2"))
    End Sub

    <Fact>
    Public Sub ConsultaProdutosTotalsByAreaAndListsTheAddresses()
        ' Taken before the program works; the check at the end allows no more than this count
        ' afterwards.
        Dim abertas = Db.Abertas()
        ' Product 30 holds 10 and 15 in area A, 4 in area P, and one empty free row in area A; the
        ' checks below trace these numbers.
        Db.Exec("INSERT INTO fentania.endereco (deposito, rua, predio, nivel, apto, codprod, qt, area, situacao) VALUES " &
                "(1, 5, 1, 1, 1, 30, 10, 'A', 'O'), (1, 5, 1, 2, 1, 30, 15, 'A', 'O'), (1, 401, 1, 1, 1, 30, 4, 'P', 'O'), (1, 5, 2, 1, 1, 30, 0, 'A', 'L')")
        Dim enderecos As List(Of String) = Nothing
        ' Set before the double-click. When the addresses window opens with ShowDialog, the timer
        ' hands it here and then closes it, so the step is not blocked. Each row is read as its
        ' cell values joined by dots.
        Ui.AoAbrirModal = Sub(f)
                              Dim grade = CType(Achar(f, "DataGridView1"), DataGridView)
                              enderecos = grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(".", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToList()
                          End Sub
        Ui.Run(Sub()
                   menu.ProdutosToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmConsultaProduto
                   tela.txtcodprod.Text = "30"
                   Teclar(tela.txtcodprod, ChrW(13))
                   Assert.Equal("CEBOLA", tela.txtdescricao.Text)
                   tela.RadioButton8.Checked = True
                   Clicar(tela.btn_consultar)
                   ' With RadioButton8 every row counts: 10 + 15 + 4 + 0 = 29, held as a Double.
                   Assert.Equal(29.0, tela.dg_produtos.Rows(0).Cells("Quantidade").Value)
                   tela.RadioButton2.Checked = True
                   Clicar(tela.btn_consultar)
                   Dim linha = tela.dg_produtos.Rows(0)
                   Assert.Equal(1, tela.dg_produtos.RowCount)
                   ' RadioButton2 keeps only area A: 10 + 15 = 25 on 2 pallets, so the free row
                   ' holding 0 adds no pallet.
                   Assert.Equal("25 2", linha.Cells("Quantidade").Value & " " & linha.Cells("Paletes").Value)
                   tela.dg_produtos.CurrentCell = linha.Cells(0)
                   Disparar(tela.dg_produtos, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, 0))
               End Sub)
        ' Only the two stocked rows of area A are listed, read as
        ' deposit.rua.predio.nivel.apto.qt; the empty free row is left out.
        Assert.Equal({"1.5.1.1.1.10", "1.5.1.2.1.15"}, enderecos)
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    <Fact>
    Public Sub MovimentacaoListsByDateAndProductAndExportsCsv()
        ' Two rows, CEBOLA and BATATA, fall on the first day of the range set below; the third
        ' row, a CEBOLA, is two days later and outside the range.
        Db.Exec("INSERT INTO fentania.enderecamento (codprod, descricao, rua, predio, nivel, apto, qt, data, endereco, numcoleta, etiquetalog) VALUES " &
                "(30, 'CEBOLA', 5, 1, 2, 1, 15, '2026-03-10 08:00:00', '01.0005.0001.02.0001', 111, 'E1'), " &
                "(20, 'BATATA', 5, 1, 0, 1, 9, '2026-03-10 09:00:00', '01.0005.0001.00.0001', 112, 'E2'), " &
                "(30, 'CEBOLA', 5, 1, 1, 1, 7, '2026-03-12 09:00:00', '01.0005.0001.01.0001', 113, 'E3')")
        Dim csv = Path.Combine(Application.StartupPath, "MovimentacaoEntrada.csv")
        File.Delete(csv)
        Ui.Run(Sub()
                   menu.MovimentaçãoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmMovimentacaoEntrada
                   tela.dtinicial.Value = New Date(2026, 3, 9)
                   tela.dtfinal.Value = New Date(2026, 3, 10)
                   ' A code being typed is looked up only on Enter.
                   tela.txt_codprod.Text = "3"
                   ' A key up other than Enter on a partial code shows no message.
                   Disparar(tela.txt_codprod, "OnKeyUp", New KeyEventArgs(Keys.D3))
                   Assert.Empty(Mensagens)
                   tela.txt_codprod.Text = "30"
                   Disparar(tela.txt_codprod, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("CEBOLA", tela.txt_descricao.Text)
                   Clicar(tela.btn_listar)
                   ' For code 30 within the range, only the first CEBOLA row is listed, and its
                   ' type is Pulmão.
                   Assert.Equal(1, tela.DataGridView1.RowCount)
                   Assert.Equal("Pulmão", tela.DataGridView1.Rows(0).Cells("Tipo").Value)
                   tela.txt_codprod.Text = ""
                   Clicar(tela.btn_listar)
                   ' With the code cleared, every product within the range is listed: CEBOLA and
                   ' BATATA, but not the later row.
                   Assert.Equal(2, tela.DataGridView1.RowCount)
                   tela.ExportarCSVToolStripMenuItem.PerformClick()
                   Assert.True(tela.Visible)
               End Sub)
        Dim linhas = File.ReadAllLines(csv)
        ' A header of semicolon-separated column names, followed by the two listed rows with
        ' BATATA's first.
        Assert.Equal(3, linhas.Length)
        Assert.StartsWith("id;codprod;descricao;", linhas(0))
        Assert.Contains(";BATATA;", linhas(1))
    End Sub

    <Fact>
    Public Sub SeparacaoListsTheDaysOrders()
        ' Order 500 has two lines (3 + 5) and order 501 one line of 1, both on the same day; order
        ' 502 falls on the next day.
        Db.Exec("INSERT INTO ellenia.nl_separacao1 (nunota, codemp, codparc, nomeparc, codprod, qtdneg, controle, dtneg) VALUES " &
                "(500, 1, 9, 'MERCADO SOL', 20, 3, '', '2026-03-10 07:00:00'), (500, 1, 9, 'MERCADO SOL', 30, 5, '', '2026-03-10 07:00:00'), " &
                "(501, 1, 8, 'ARMAZEM LUA', 20, 1, '', '2026-03-10 10:00:00'), (502, 1, 8, 'ARMAZEM LUA', 20, 2, '', '2026-03-11 07:00:00')")
        Ui.Run(Sub()
                   menu.SeparaçãoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmGerarOS
                   tela.dtinicial.Value = New Date(2026, 3, 10)
                   Clicar(tela.btn_listar)
                   Dim pedidos = Function() tela.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("nunota").Value & " " & r.Cells("itens").Value & " " & r.Cells("qtpedida").Value)
                   ' Each order shows its number, its line count and the sum of its qtdneg, so 500
                   ' gives 2 items and 8. Order 501 is listed first.
                   Assert.Equal({"501 1 1", "500 2 8"}, pedidos())
                   tela.dtinicial.Value = New Date(2026, 3, 11)
                   Clicar(tela.btn_listar)
                   Assert.Equal({"502 1 2"}, pedidos())
               End Sub)
    End Sub

    <Fact>
    Public Sub PainelOpens()
        Ui.Run(Sub()
                   menu.PainelToolStripMenuItem.PerformClick()
                   Assert.True(Telas.FrmGrafana.Visible)
                   Assert.Equal("Painel Dashboard", Telas.FrmGrafana.lbl_titulo.Text)
               End Sub)
        Assert.Empty(Mensagens)
    End Sub
End Class
