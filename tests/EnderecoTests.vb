Imports System.IO

''' <summary>Opening addresses, and picking and reserve labels.</summary>
Public Class EnderecoTests
    Inherits TesteComMenu

    Public Sub New()
        Db.Esvaziar("fentania.endereco2", "fentania.endereco", "fentania.tipoestrutura", "fentania.tipopal", "fentania.tipoarmazenagem", "fentania.tipoarea2", "sglinx.es1p")
        File.Delete("impressora.zpl")
    End Sub

    <Fact>
    Public Sub AberturaCreatesTheRangeOnOneSideAndSkipsWhatExists()
        Db.Exec("INSERT INTO fentania.tipoestrutura (codigo, descricao) VALUES (1, 'PORTA PALETE')")
        Db.Exec("INSERT INTO fentania.tipopal (codigo, descricao) VALUES (2, 'PBR')")
        Db.Exec("INSERT INTO fentania.tipoarmazenagem (codigo, descricao) VALUES (3, 'SECO')")
        Db.Exec("INSERT INTO fentania.tipoarea2 (area, descricao) VALUES ('A', 'PULMAO')")
        ' An occupied address, 5-2-1-1 with product 77, lies inside the range to be created, so
        ' the test can check that it is kept as it was.
        Db.Exec("INSERT INTO fentania.endereco2 (deposito, rua, predio, nivel, apto, codprod, tipoender, area, situacao) VALUES (1, 5, 2, 1, 1, 77, 'AE', 'A', 'O')")
        Ui.Run(Sub()
                   menu.AberturaDeEndereçoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmAberturaEndereco
                   For Each combo In {tela.cb_estrutura, tela.cb_palete, tela.cb_armazenagem, tela.cb_area}
                       combo.SelectedIndex = 1
                   Next
                   tela.nu_deposito.Value = 1
                   tela.nu_rua_inicio.Value = 5 : tela.nu_rua_final.Value = 5
                   ' Predios 1 to 4 on the even side give predios 2 and 4. Levels 0 and 1 give two
                   ' addresses for each predio.
                   tela.nu_predio_inicio.Value = 1 : tela.nu_predio_fim.Value = 4
                   tela.nu_nivel_inicio.Value = 0 : tela.nu_nivel_fim.Value = 1
                   tela.nu_ap_inicio.Value = 1 : tela.nu_ap_fim.Value = 1
                   tela.rb_lado_par.Checked = True
                   ' Even with AP chosen, level 1 comes out as AE and only level 0 as AP, as the
                   ' expected string shows.
                   tela.rb_AP.Checked = True
                   Clicar(tela.btn_criar)
               End Sub)
        Assert.Equal({"Endereço(s) Gerado(s) com Sucesso"}, Mensagens)
        ' Predios 2 and 4, levels 0 (picking) and 1 (reserve); the occupied 5-2-1-1 stays as it was.
        Assert.Equal("2.0.AP.L.0 2.1.AE.O.77 4.0.AP.L.0 4.1.AE.L.0",
                     Db.Valor("SELECT group_concat(concat_ws('.', predio, nivel, tipoender, situacao, codprod) ORDER BY predio, nivel SEPARATOR ' ') FROM fentania.endereco2"))
        Assert.Equal("1 2 3 A", Db.Valor("SELECT concat_ws(' ', codestrutura, tipopal, codarmazenagem, area) FROM fentania.endereco2 WHERE predio = 4 AND nivel = 0"))
    End Sub

    <Fact>
    Public Sub AberturaFecharClosesTheWindow()
        Ui.Run(Sub()
                   menu.AberturaDeEndereçoToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmAberturaEndereco
                   Clicar(tela.btn_fechar)
                   ' Fechar must dispose of the window, not merely hide it.
                   Assert.True(tela.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub EtiquetaPickingListsByRangeOrProductAndPrintsEachRow()
        Dim abertas = Db.Abertas()
        Db.Exec("INSERT INTO sglinx.es1p (es1_cod, es1_desc) VALUES (60, 'MAMAO'), (61, 'MELAO')")
        ' Addresses 11, 12 and 13 are picking (level 0) addresses on street 3, predios 1 to 3;
        ' address 14 is a level 1 reserve on predio 2.
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, tipoender, area) VALUES " &
                "(11, 1, 3, 1, 0, 1, 60, 'AP', 'B'), (12, 1, 3, 2, 0, 1, 61, 'AP', 'B'), (13, 1, 3, 3, 0, 1, 60, 'AP', 'B'), (14, 1, 3, 2, 1, 1, 0, 'AE', 'A')")
        Ui.Run(Sub()
                   menu.EtiquetaPickingToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmEtiquetaPulmao
                   Dim linhas = Function(g As DataGridView) String.Join(" ", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Codigo").Value & "@" & r.Cells("Predio").Value))
                   tela.NU_deposito.Value = 1
                   tela.NU_rua_inicial.Value = 3 : tela.NU_rua_final.Value = 3
                   tela.NU_predio_inicial.Value = 1 : tela.NU_predio_final.Value = 3
                   tela.NU_apto_inicial.Value = 1 : tela.NU_apto_final.Value = 1
                   ' The odd side of predios 1 to 3 lists predios 1 and 3, both with product 60,
                   ' which gives "60@1 60@3".
                   tela.rb_lado_impar.Checked = True
                   Clicar(tela.btn_inluir_por_endereco)
                   Assert.Equal("60@1 60@3", linhas(tela.dg_impressao))
                   tela.txt_codprod.Text = "61"
                   ' Pressing Enter in the product code box fills in the product's description
                   ' from sglinx.es1p.
                   Disparar(tela.txt_codprod, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                   Assert.Equal("MELAO", tela.txt_descricao_produto.Text)
                   Clicar(tela.Button1)
                   ' After Button1 the grid holds only product 61's picking at predio 2, so the
                   ' earlier rows by range are no longer in it.
                   Assert.Equal("61@2", linhas(tela.dg_impressao))
                   Clicar(tela.btn_imprimir)
               End Sub)
        Dim zpl = File.ReadAllText("impressora.zpl")
        Assert.Contains("MELAO", zpl)
        Assert.Contains("^FD7000000012^FS", zpl)
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub

    <Fact>
    Public Sub EtiquetaPulmaoListsTheReservesOfTheRangeAndPrintsThem()
        Dim abertas = Db.Abertas()
        ' On street 8, predio 1, level 1 holds address 21, level 2 holds address 22, and level 0
        ' holds the picking address 23.
        Db.Exec("INSERT INTO fentania.endereco (idendereco, deposito, rua, predio, nivel, apto, codprod, tipoender, area) VALUES " &
                "(21, 1, 8, 1, 1, 1, 0, 'AE', 'A'), (22, 1, 8, 1, 2, 1, 5, 'AE', 'A'), (23, 1, 8, 1, 0, 1, 60, 'AP', 'B')")
        Ui.Run(Sub()
                   menu.EtiquetaPickingToolStripMenuItem.PerformClick()
                   Dim tela = Telas.FrmEtiquetaPulmao
                   tela.NumericUpDown7.Value = 1
                   tela.nu_rua_ini.Value = 8 : tela.nu_rua_fin.Value = 8
                   tela.nu_predio_ini.Value = 1 : tela.ru_predio_fin.Value = 1
                   tela.nu_apto_ini.Value = 1 : tela.nu_apto_fin.Value = 1
                   ' Limiting the levels to 2 leaves only address 22, so both grids hold one row
                   ' and address 21 is never printed.
                   tela.nu_nivel_ini.Value = 2 : tela.nu_nivel_fin.Value = 2
                   tela.RadioButton5.Checked = True
                   Clicar(tela.Button2)
                   Assert.Equal(1, tela.DataGridView1.RowCount)
                   Assert.Equal(1, tela.dg_impressao.RowCount)
                   Clicar(tela.Button3)
               End Sub)
        Dim zpl = File.ReadAllText("impressora.zpl")
        Assert.Contains("^FDEndereço Pulmão^FS", zpl)
        Assert.Contains("^FD   000022^FS", zpl)
        Assert.DoesNotContain("000021", zpl)
        ' The program leaves no connection of its own open.
        Assert.True(Db.Abertas(abertas) <= abertas)
    End Sub
End Class
