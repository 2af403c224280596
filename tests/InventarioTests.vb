''' <summary>Opening a count, its situation and closing it; and the flow through the three.</summary>
Public Class InventarioTests
    Inherits TesteComMenu

    Public Sub New()
        ' Every count, history and stock-movement table is emptied, so Contagem and the later
        ' counts see only this test's rows.
        Db.Esvaziar("fentania.endereco", "fentania.inventario", "fentania.historico_inventario", "fentania.movend", "fentania.movimentacao", "fentania.tipoarea", "sglinx.es1p")
        Db.Exec("INSERT INTO sglinx.es1p (es1_cod, es1_desc) VALUES (80, 'ALHO'), (81, 'GENGIBRE')")
        Db.Exec("INSERT INTO fentania.tipoarea (area, descricao) VALUES ('B', 'BLOCADO'), ('C', 'CAMARA')")
        ' Street 20, area B: the picking of 80 with 10, a reserve of 80 with 30, a reserve of 81 with 12; street 21 is area C.
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, qt, area, tipoender, situacao) VALUES " &
                "(201, 1, 20, 2, 0, 1, 80, 10, 'B', 'AP', 'O'), (202, 1, 20, 2, 1, 1, 80, 30, 'B', 'AE', 'O'), " &
                "(203, 1, 20, 4, 1, 1, 81, 12, 'B', 'AE', 'O'), (204, 1, 21, 1, 1, 1, 80, 7, 'C', 'AE', 'O')")
    End Sub

    ''' <summary>
    ''' Each count row becomes rua:predio:nivel:codprod:contador:status:qt, sorted by position and
    ''' then round.
    ''' </summary>
    Private Shared Function Contagem() As String
        Return Db.Valor("SELECT group_concat(concat_ws(':', rua, predio, nivel, codprod, contador, status, qt + 0) ORDER BY rua, predio, nivel, contador SEPARATOR ' ') FROM fentania.inventario").ToString
    End Function

    Private Sub AbrirPorArea(area As String)
        Ui.Run(Sub()
                   menu.AberturaContagemToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmAberturaInventarioRot
                   Clicar(tela.btn_add_area)
                   ' Adding with no area chosen must leave the area table empty.
                   Assert.Equal(0, tela.dset_area.Tables(0).Rows.Count)
                   ' FindString matches the first item beginning with the area letter followed by
                   ' " - ".
                   tela.cb_localizacao.SelectedIndex = tela.cb_localizacao.FindString(area & " - ")
                   Clicar(tela.btn_add_area)
                   ' The baseline is taken just before Gerar, so the check measures only the
                   ' connections that generating the count opens.
                   Dim abertas = Db.Abertas()
                   Clicar(tela.btn_gerar)
                   ' Opening the count leaves no connection of its own open.
                   Assert.True(Db.Abertas(abertas) <= abertas)
               End Sub)
    End Sub

    ''' <summary>Lists street 20, round 1, of one address type in Situação Inventário.</summary>
    Private Function Situacao(tipo As String) As Global.ElleNia.FrmSituacaoInventario
        menu.SituaçãoInventárioToolStripMenuItem.PerformClick()
        Dim tela = Telas.FrmSituacaoInventario
        ' FindStringExact picks street 20 and round 1 by their exact text, so an entry such as
        ' "200" can never be chosen instead.
        tela.cb_rua.SelectedIndex = tela.cb_rua.FindStringExact("20")
        tela.cb_contagem.SelectedIndex = tela.cb_contagem.FindStringExact("1")
        If tipo = "AE" Then tela.rb_pulmao.Checked = True Else tela.rb_picking.Checked = True
        Clicar(tela.btn_atualizar)
        Return tela
    End Function

    ''' <summary>Types the counts of one street and round in Situação Inventário and closes the ticked addresses.</summary>
    Private Sub Contar(tipo As String, contagens As Dictionary(Of String, Integer))
        Ui.Run(Sub()
                   Dim tela = Situacao(tipo)
                   For Each linha As DataGridViewRow In tela.DataGridView1.Rows
                       Dim predio = linha.Cells("predio").Value.ToString
                       ' Rows whose predio has no typed count are skipped and stay unticked, so
                       ' Fechar leaves them as they are.
                       If Not contagens.ContainsKey(predio) Then Continue For
                       tela.DataGridView1.CurrentCell = linha.Cells("qt")
                       linha.Cells("qt").Value = contagens(predio)
                       Dim abertas = Db.Abertas()
                       ' Setting a cell's Value in code raises no editing events, so OnCellEndEdit
                       ' is called directly to make the form save the typed count.
                       Disparar(tela.DataGridView1, "OnCellEndEdit", New DataGridViewCellEventArgs(linha.Cells("qt").ColumnIndex, linha.Index))
                       ' Saving the count leaves no connection open.
                       Assert.True(Db.Abertas(abertas) <= abertas)
                       ' The selection column is ticked so that the Fechar item acts on this row.
                       linha.Cells(tela.dgvSelecao.Index).Value = True
                   Next
                   tela.FecharItemToolStripMenuItem.PerformClick()
                   tela.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AberturaFillsTheCountByAreaProductOrStreet()
        AbrirPorArea("B")
        ' Each area B address gets two rows: round 1 with status A and qt 0, and round 2 with
        ' status D and the stock. Address 204 on street 21 is area C, so it is left out.
        Assert.Equal("20:2:0:80:1:A:0 20:2:0:80:2:D:10 20:2:1:80:1:A:0 20:2:1:80:2:D:30 20:4:1:81:1:A:0 20:4:1:81:2:D:12", Contagem())
        Assert.Equal("Gerado por area com sucesso", Mensagens.Last())
        Ui.Run(Sub()
                   menu.AtualizarListaToolStripMenuItem.PerformClick()
                   Assert.Contains(menu.ListView1.Items.Cast(Of ListViewItem), Function(i) i.Text.Trim() = "3 Itens em inventário")
                   Dim tela = Telas.FrmAberturaInventarioRot
                   ' The area list is cleared so that the next Gerar works by product alone.
                   tela.dset_area.Tables(0).Rows.Clear()
                   tela.rb_por_codigo.Checked = True
                   tela.txt_codprod.Text = "81"
                   Disparar(tela.txt_codprod, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("GENGIBRE", tela.txt_descricao.Text)
                   Clicar(tela.btn_adicionar_produto)
                   Clicar(tela.btn_gerar)
               End Sub)
        ' Generating by product 81 replaces the whole count, leaving only the two rows of address
        ' 203.
        Assert.Equal("20:4:1:81:1:A:0 20:4:1:81:2:D:12", Contagem())
        Ui.Run(Sub()
                   Dim tela = Telas.FrmAberturaInventarioRot
                   tela.dset_area.Tables(0).Rows.Clear()
                   tela.rb_por_rua.Checked = True
                   tela.txt_rua.Text = "21"
                   Clicar(tela.Button1)
                   Clicar(tela.btn_gerar)
               End Sub)
        ' Generating by street 21 leaves only address 204, with its stock of 7 in round 2.
        Assert.Equal("21:1:1:80:1:A:0 21:1:1:80:2:D:7", Contagem())
    End Sub

    <Fact>
    Public Sub SituacaoSavesATypedCountAndClosesTheTickedAddresses()
        AbrirPorArea("B")
        Contar("AE", New Dictionary(Of String, Integer) From {{"2", 28}})
        ' Only the reserve on predio 2 was typed, so only its round 1 row becomes O with 28. The
        ' picking row and predio 4 keep status A.
        Assert.Equal("20:2:0:80:1:A:0 20:2:0:80:2:D:10 20:2:1:80:1:O:28 20:2:1:80:2:D:30 20:4:1:81:1:A:0 20:4:1:81:2:D:12", Contagem())
        Assert.Equal("Informações gravadas com sucesso", Mensagens.Last())
        ' An uncounted address on the odd side still stops the processing: the grid shows both sides.
        Db.Exec("UPDATE fentania.inventario SET status = 'O' WHERE predio = 4")
        Db.Exec("INSERT INTO fentania.inventario (deposito, rua, predio, nivel, apto, codprod, qt, contador, lado, status, tipoender) VALUES (1, 20, 3, 1, 1, 81, 0, 1, 'IMPAR', 'A', 'AE')")
        Ui.Run(Sub() Clicar(Situacao("AE").btn_processar))
        Assert.Equal("Ainda existe produto sem digitar, favor verificar", Mensagens.Last())
    End Sub

    <Fact>
    Public Sub FecharRefusesWhileAddressesAreUncounted()
        AbrirPorArea("B")
        Ui.Run(Sub()
                   menu.FecharInventárioToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmFecharInventario
                   Clicar(tela.btn_carregar)
                   Assert.False(tela.btn_fechar.Enabled)
                   Assert.StartsWith("Este inventário não pode ser fechado", Mensagens.Last())
                   ' Marking every round 1 row as counted should enable Fechar on the next load.
                   Db.Exec("UPDATE fentania.inventario SET status = 'O' WHERE status = 'A'")
                   Clicar(tela.btn_carregar)
                   Assert.True(tela.btn_fechar.Enabled)
                   ' A count that cannot be written to its address stops the close: the count is kept.
                   Db.Exec("UPDATE fentania.inventario SET qt = NULL WHERE predio = 4 AND contador = 1")
                   Clicar(tela.btn_fechar)
               End Sub)
        Assert.Equal("Erro ao fechar o Inventario, a contagem foi mantida", Mensagens.Last())
        ' All six count rows are still there after the failed close.
        Assert.Equal(6L, Db.Valor("SELECT count(*) FROM fentania.inventario"))
    End Sub

    <Fact>
    Public Sub OpenCountAndCloseUpdatesTheStock()
        AbrirPorArea("B")
        ' Product 80 is counted as 12 at its picking address. Then 25 is typed for its reserve on
        ' predio 2, and 14 for product 81's reserve on predio 4.
        Contar("AP", New Dictionary(Of String, Integer) From {{"2", 12}})
        Contar("AE", New Dictionary(Of String, Integer) From {{"2", 25}, {"4", 14}})
        Ui.Run(Sub()
                   menu.FecharInventárioToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmFecharInventario
                   ' Fechar is disabled until the count is loaded.
                   Assert.False(tela.btn_fechar.Enabled)
                   Clicar(tela.btn_carregar)
                   Dim linhas = tela.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(" ", {"codprod", "Picking", "Pulmao", "Antes", "Diferenca"}.Select(Function(c) r.Cells(c).Value)))
                   ' For product 80, 12 plus 25 is 37, against 10 plus 30 (40) before, a
                   ' difference of −3. For product 81, 14 against 12 is +2. Address 204 in area C
                   ' is not part of the count.
                   Assert.Equal({"80 12 25 40 -3", "81 0 14 12 2"}, linhas)
                   Assert.True(tela.btn_fechar.Enabled)
                   Dim abertas = Db.Abertas()
                   Clicar(tela.btn_fechar)
                   ' Closing leaves no connection of its own open.
                   Assert.True(Db.Abertas(abertas) <= abertas)
               End Sub)
        Assert.Equal("Inventario Atualizado com Sucesso", Mensagens.Last())
        ' Each counted address takes its typed quantity, while address 204 keeps its 7.
        Assert.Equal("201:80:12 202:80:25 203:81:14 204:80:7", Db.Valor("SELECT group_concat(concat_ws(':', idendereco, codprod, qt) ORDER BY idendereco SEPARATOR ' ') FROM fentania.endereco"))
        ' The shortfall is written as SI with −3 and the surplus as EI with 2.
        Assert.Equal("80:SI:-3 81:EI:2", Db.Valor("SELECT group_concat(concat_ws(':', codprod, codoper, qt) ORDER BY codprod SEPARATOR ' ') FROM fentania.movimentacao"))
        Assert.Equal(0L, Db.Valor("SELECT count(*) FROM fentania.inventario"))
        ' Closing empties the count and moves all six rows into historico_inventario.
        Assert.Equal(6L, Db.Valor("SELECT count(*) FROM fentania.historico_inventario"))
        Assert.Contains("201", Db.Valor("SELECT group_concat(codendereco) FROM fentania.movend WHERE codendereco IS NOT NULL").ToString)
    End Sub
End Class
