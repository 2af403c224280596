Imports System.IO

''' <summary>Put-away: the next received pallet, reprints, no free address; and the A and P starts.</summary>
Public Class EnderecamentoTests
    Inherits TesteComMenu

    ''' <summary>
    ''' Product 50 is in area A and product 51 is in area C, both with wmsselecao N. Street 30 has
    ''' two free area A reserve addresses, at levels 2 and 1. Street 70 has a virtual address, apto
    ''' 1, already holding product 99.
    ''' </summary>
    Public Sub New()
        Db.Esvaziar("fentania.entrada_ws2", "fentania.endereco2", "fentania.enderecamento2", "fentania.movend", "fentania.dados_logisticos2",
                    "fentania.tipoarea", "fentania.log_etiqueta2", "fentania.log_enderecamento")
        Db.Exec("INSERT INTO fentania.dados_logisticos2 (codprod, codfilial, wmsarea, wmsselecao) VALUES (50, 4, 'A', 'N'), (51, 4, 'C', 'N')")
        Db.Exec("INSERT INTO fentania.tipoarea (area, descricao, exibirnaetiqueta) VALUES ('A', 'PULMAO', 'E'), ('C', 'CAMARA', 'E')")
        Db.Exec("INSERT INTO fentania.endereco2 (deposito, rua, predio, nivel, apto, codprod, qt, tipoender, area, situacao) VALUES " &
                "(4, 30, 1, 2, 1, 0, 0, 'AE', 'A', 'L'), (4, 30, 1, 1, 1, 0, 0, 'AE', 'A', 'L'), (4, 70, 1, 0, 1, 99, 3, 'AP', 'V', 'O')")
        ' The label file is removed so that Etiqueta returns only what this test printed.
        File.Delete("impressora.zpl")
    End Sub

    ''' <summary>Opens W.M.S. › Endereço › Endereçamento, which does its work while it loads.</summary>
    Private Sub Enderecar()
        Ui.Run(Sub() menu.EndereçamentoToolStripMenuItem.PerformClick())
        ' Application.DoEvents runs the window messages still queued from the load, so the load's
        ' work has finished before the test reads the database.
        Ui.Run(Sub() Application.DoEvents())
    End Sub

    Private Shared Function Etiqueta() As String
        ' When nothing was printed this returns an empty string, so a Contains check fails as an
        ' assertion instead of throwing for a missing file.
        Return If(File.Exists("impressora.zpl"), File.ReadAllText("impressora.zpl"), "")
    End Function

    <Fact>
    Public Sub PutsAwayTheNextPalletAndPrintsItsLabel()
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt, codoperador, nomeoperador) VALUES (777, 12345, 50, 40, 3, 'JOSE')")
        Enderecar()
        ' An unreachable version server asks for no update.
        Assert.DoesNotContain(Mensagens, Function(m) m.StartsWith("A versão do seus Sistema"))
        ' Level 1 is taken and level 2 stays free, even though level 2 was inserted first; the
        ' lower level is chosen first.
        Assert.Equal("50 40 O 777", Db.Valor("SELECT concat_ws(' ', codprod, qt, situacao, numcoleta) FROM fentania.endereco2 WHERE rua = 30 AND nivel = 1"))
        Assert.Equal("0 0 L", Db.Valor("SELECT concat_ws(' ', codprod, qt, situacao) FROM fentania.endereco2 WHERE rua = 30 AND nivel = 2"))
        ' The address is made of deposito, rua, predio, nivel and apto, zero-padded to 2, 4, 4, 2
        ' and 4 digits. Here 4, 30, 1, 1 and 1 give 04.0030.0001.01.0001.
        Assert.Equal("04.0030.0001.01.0001 40 12345", Db.Valor("SELECT concat_ws(' ', endereco, qt, numsequencia) FROM fentania.enderecamento2 WHERE numcoleta = 777"))
        ' etiquetalog is idcoleta followed by seqcoleta: 777 and 12345 give 77712345.
        Assert.Equal("EP 40 77712345", Db.Valor("SELECT concat_ws(' ', codoper, qt, etiquetalog) FROM fentania.movend WHERE codprod = 50"))
        Assert.Equal("S", Db.Valor("SELECT processado FROM fentania.entrada_ws2"))
        Assert.True(CLng(Db.Valor("SELECT count(*) FROM fentania.log_enderecamento")) > 0)
        Dim zpl = Etiqueta()
        Assert.Contains("^FDProduto: 50^FS", zpl)
        Assert.Contains("^FD04.0030.0001.01.0001^FS", zpl)
        ' The pallet code "4", 7, 8 and 5 digits, and its check digit.
        Assert.Contains("^FD4000000000012345000001^FS", zpl)
        ' The stored label must equal the printed file once surrounding whitespace is trimmed from
        ' both.
        Assert.Equal(zpl.Trim(), Db.Valor("SELECT etiqueta FROM fentania.log_etiqueta2 WHERE numcoleta = 777").ToString.Trim())
    End Sub

    <Fact>
    Public Sub ASecondPalletOfAreaAGoesToTheNextFreeAddress()
        ' Occupying level 1 beforehand leaves level 2 as the next free area A address on street
        ' 30, so the new pallet of 15 is expected there.
        Db.Exec("UPDATE fentania.endereco2 SET codprod = 50, qt = 40, situacao = 'O' WHERE rua = 30 AND nivel = 1")
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt) VALUES (782, 444, 50, 15)")
        Enderecar()
        Assert.Equal("1:50:40:O 2:50:15:O", Db.Valor("SELECT group_concat(concat_ws(':', nivel, codprod, qt, situacao) ORDER BY nivel SEPARATOR ' ') FROM fentania.endereco2 WHERE rua = 30"))
    End Sub

    <Fact>
    Public Sub ReprintsAPalletAskedFor()
        ' The pallet is already processed and marked for reprint, and it already has an
        ' enderecamento2 row. So the label is printed again for the stored address, and
        ' dh_reimpressao is filled in.
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt, processado, reimpressao) VALUES (778, 222, 50, 10, 'S', 'S')")
        Db.Exec("INSERT INTO fentania.enderecamento2 (codprod, descricao, rua, predio, nivel, apto, qt, numcoleta, numsequencia, endereco) VALUES (50, '', 30, 1, 1, 1, 10, 778, 222, '04.0030.0001.01.0001')")
        Enderecar()
        Assert.Contains("^FD04.0030.0001.01.0001^FS", Etiqueta())
        Assert.False(IsDBNull(Db.Valor("SELECT dh_reimpressao FROM fentania.entrada_ws2")))
        Assert.DoesNotContain(Mensagens, Function(m) m.StartsWith("002"))
    End Sub

    <Fact>
    Public Sub WithNoFreeAddressThePalletGoesToAVirtualOne()
        ' Product 51 is area C, and no area C address exists. The pallet goes to virtual street
        ' 70, in the apto after the occupied apto 1, which gives 04.0070.0001.00.0002.
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt) VALUES (779, 333, 51, 25)")
        Enderecar()
        Assert.Equal("4 70 1 0 2 25 V", Db.Valor("SELECT concat_ws(' ', deposito, rua, predio, nivel, apto, qt, area) FROM fentania.endereco2 WHERE codprod = 51"))
        Assert.Equal("04.0070.0001.00.0002", Db.Valor("SELECT group_concat(endereco) FROM fentania.enderecamento2 WHERE numcoleta = 779"))
        Assert.Contains("^FD04.0070.0001.00.0002^FS", Etiqueta())
    End Sub

    <Fact>
    Public Sub ASelecaoPalletWithNoFreeSlotOpensTheNextOne()
        ' Product 52 has wmsselecao S, and its only slot, street 401 apto 1 in area P, is
        ' occupied. The test expects a new apto 2 at the same deposito, street, predio and level,
        ' holding 8 units.
        Db.Exec("INSERT INTO fentania.dados_logisticos2 (codprod, codfilial, wmsarea, wmsselecao) VALUES (52, 4, 'A', 'S')")
        Db.Exec("INSERT INTO fentania.endereco2 (deposito, rua, predio, nivel, apto, codprod, qt, tipoender, area, situacao) VALUES (4, 401, 1, 0, 1, 98, 5, 'AP', 'P', 'O')")
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt) VALUES (783, 555, 52, 8)")
        Enderecar()
        Assert.Equal("4 401 1 0 2 52 8", Db.Valor("SELECT concat_ws(' ', deposito, rua, predio, nivel, apto, codprod, qt) FROM fentania.endereco2 WHERE codprod = 52"))
    End Sub

    <Fact, Trait("Argumento", "A")>
    Public Sub ArgumentAAlignsThePrinter()
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt) VALUES (777, 12345, 50, 40)")
        Enderecar()
        ' ~JC is the ZPL media-calibration command. With argument A it is the whole label, and the
        ' pallet stays unprocessed.
        Assert.Equal("~JC", Etiqueta().Trim())
        Assert.Equal("N", Db.Valor("SELECT processado FROM fentania.entrada_ws2"))
    End Sub

    <Fact, Trait("Argumento", "P")>
    Public Sub ArgumentPTakesThePendingPallets()
        ' Pallet 780 is N with an empty local, and pallet 781 is P with local 88. Under argument P
        ' only 781 is put away and marked S; 780 stays N.
        Db.Exec("INSERT INTO fentania.entrada_ws2 (idcoleta, seqcoleta, codprod, qt, processado, `local`) VALUES (780, 1, 50, 40, 'N', ''), (781, 2, 50, 12, 'P', '88')")
        Enderecar()
        Assert.Equal("780 N|781 S", Db.Valor("SELECT group_concat(concat(idcoleta, ' ', processado) ORDER BY idcoleta SEPARATOR '|') FROM fentania.entrada_ws2"))
        Assert.Equal("50 12 O 781", Db.Valor("SELECT concat_ws(' ', codprod, qt, situacao, numcoleta) FROM fentania.endereco2 WHERE rua = 30 AND nivel = 1"))
    End Sub
End Class
