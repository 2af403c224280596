' Looks up warehouse addresses in MySQL, shows them in grids, and prints one label per grid row by
' writing label printer commands to a text file and copying that file to a printer path. Three
' loaders fill dg_impressao: btn_inluir_por_endereco_Click by picking-address ranges ('AP'),
' Button1_Click by product code, and Button2_Click by storage-address ranges ('AE'), which also
' fills DataGridView1. btn_imprimir_Click and Button3_Click then walk dg_impressao and call
' imprimir for each row with 'AP' or 'AE'. The connection and reader fields are shared and
' replaced on every query, and imprimir reuses one file, so labels go out strictly one after
' another.
Imports MySql
Imports System.IO
Imports MySql.Data.MySqlClient


Public Class FrmEtiquetaPulmao
    ''' <summary>
    ''' Connection strings are read from the application configuration when the form is constructed;
    ''' a missing entry name makes ConnectionStrings return Nothing and the property access throws.
    ''' </summary>
    Dim stringConexao As String = Configuration.ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' The TipoBanco entry is used as a schema name and concatenated into the product lookup SQL,
    ''' not used to open a connection.
    ''' </summary>
    Dim stringTipoBanco As String = Configuration.ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    ''' <summary>
    ''' Holds the same PortaEtiqueta value that the Load handler copies into txt_impressora.
    ''' </summary>
    Dim sportaImpressora As String = Configuration.ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    ''' <summary>
    ''' Shared by every query method; each one assigns a new connection, so these fields only hold
    ''' the most recent one.
    ''' </summary>
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader

    ''' <summary>
    ''' Enter and Tab both run the lookup; suppressing the key press keeps the key from also
    ''' reaching the text box.
    ''' </summary>
    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_codprod.KeyDown                                                                            'carregar produto por enter

        If e.KeyCode = Keys.Enter Then

            e.SuppressKeyPress = True

            carregar_produto()
        End If


        If e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True

            carregar_produto()
        End If
    End Sub

    ''' <summary>
    ''' Fills txt_descricao_produto with the description for the code typed in txt_codprod, or
    ''' reports that nothing matched.
    ''' </summary>
    Sub carregar_produto()                                                                                                                                                      'carregar informações do produto

        Dim lsSQL As String
        lsSQL = "SELECT es1_desc descricao
                                    FROM " & stringTipoBanco & ".es1p
                                    WHERE  es1_cod= @codprod"

        ' lnTotVezes counts the rows read; zero after the loop means no match.
        Dim lnTotVezes, lnTotObjeto As Decimal
        lnTotVezes = 0

        Try
            Dim lrsDescricao As Object

            conexaoMySql = New MySqlConnection(stringConexao)                                                                                                                                  'conexão mysql
            comandoMySQl = New MySqlCommand(lsSQL, conexaoMySql)
            ' A literal 0 is prepended to the typed code, so an empty box sends "0" and "123" is
            ' sent as "0123".
            comandoMySQl.Parameters.AddWithValue("@codprod", "0" & txt_codprod.Text)

            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

            ' If several rows match, each overwrites the text box, leaving the last one shown.
            While leitorDataReader.Read()
                lnTotVezes = lnTotVezes + 1
                lrsDescricao = leitorDataReader("descricao")

                txt_descricao_produto.Text = lrsDescricao
                txt_descricao_produto.Refresh()
            End While

        Catch ex As Exception
            ' A database error is reported, and the form stays open.
            MessageBox.Show("Erro  :" & ex.Message)
            ' Exit Sub here still runs the Finally block, and it skips the not-found check, so an
            ' error shows only this message.
            Exit Sub
        Finally
            ' Runs on success and failure alike, closing the reader before its connection, which
            ' the reader needs open until it is closed.
            If leitorDataReader IsNot Nothing Then
                leitorDataReader.Close()
            End If
            If conexaoMySql IsNot Nothing Then
                conexaoMySql.Close()
            End If
        End Try

        ' Reached only when the query ran; zero rows read means the code is not in es1p.
        If lnTotVezes = 0 Then
            MsgBox("Produto não localizado", MsgBoxStyle.Critical, "Não Localizamos")
            Exit Sub
        End If


    End Sub


    ''' <summary>
    ''' Loads picking addresses ('AP') that hold a product, restricted to the street, building and
    ''' apartment ranges and the depot chosen in the numeric boxes, into dg_impressao.
    ''' </summary>
    Private Sub btn_inluir_por_endereco_Click(sender As Object, e As EventArgs) Handles btn_inluir_por_endereco.Click
        Dim ordenacao, clausula_lado As Object
        clausula_lado = ""
        ordenacao = "ORDER BY e.rua, e.predio, e.nivel, e.apto"


        ' The side-of-street radio buttons choose an extra WHERE fragment by building parity:
        ' predio 15 gives 15 % 2 = 1 and passes the odd filter, predio 14 gives 0 and passes the
        ' even one. Both sides leaves the fragment empty.
        If rb_lado_impar.Checked = True Then
            clausula_lado = "AND (e.predio %2) <> 0"
        End If

        If rb_lado_par.Checked = True Then
            clausula_lado = "AND (e.predio %2) = 0"
        End If

        If rb_lado_ambos.Checked = True Then
            clausula_lado = ""
        End If

        Dim strsql As Object

        ' Placeholders {0} to {6} take the range and depot values in the order listed, {7} the
        ' side fragment and {8} the ORDER BY. The condition e.codprod <> 0 drops empty addresses.
        ' CODFAB is the address id left-padded with zeros to six digits, e.g. 42 becomes 000042.
        strsql = String.Format("SELECT distinct e.codprod, CONVERT((select P.es1_desc from sglinx.es1p P where P.es1_cod = e.codprod),CHAR) DESCRICAO, e.rua, e.predio , e.nivel, e.apto,
                concat(lpad(e.idendereco,6,0)) CODFAB, e.area, e.deposito
                FROM fentania.endereco e
                    where e.rua     >= {0}
                    AND e.rua     <= {1}
                    AND e.predio  >= {2}
                    AND e.predio  <= {3}
                    AND e.apto    >= {4}
                    AND e.apto    <= {5}
                    AND e.tipoender = 'AP'
                    AND e.deposito = {6}
                    and e.codprod <> 0
                    {7}
                    {8}", NU_rua_inicial.Value, NU_rua_final.Value, NU_predio_inicial.Value, NU_predio_final.Value, NU_apto_inicial.Value, NU_apto_final.Value, NU_deposito.Value, clausula_lado, ordenacao)


        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Close()
        conexaoMySql.Open()

        ' Create a new data adapter based on the specified query.
        Dim dataAdapter As New MySqlDataAdapter(strsql, conexaoMySql)

        ' Create a new dataset object to fill with data and fill it.
        Dim dt As New DataSet
        ' The table is named "customer" inside the DataSet, and the grid's DataMember must use the
        ' same name to show it.
        dataAdapter.Fill(dt, "customer")
        conexaoMySql.Close()

        dg_impressao.DataSource = dt
        dg_impressao.DataMember = "customer"
        dg_impressao.Refresh()
    End Sub

    ''' <summary>
    ''' Loads picking addresses for the product code in txt_codprod into dg_impressao, without using
    ''' the range boxes or the depot.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click                   'carregar por codigo
        ' TextLength is converted to text and compared with zero, so only an empty box stops here;
        ' a box holding only spaces passes.
        If Trim(txt_codprod.TextLength) = 0 Then
            MsgBox("Favor escolher um produto")
            Exit Sub
        End If

        Dim ordenacao, clausula_lado As Object
        clausula_lado = ""
        ordenacao = "ORDER BY e.rua, e.predio, e.nivel, e.apto"

        If rb_lado_impar.Checked = True Then
            clausula_lado = "AND (e.predio %2) <> 0"
        End If

        If rb_lado_par.Checked = True Then
            clausula_lado = "AND (e.predio %2) = 0"
        End If

        If rb_lado_ambos.Checked = True Then
            clausula_lado = ""
        End If

        Dim strsql As Object
        ' Only the ORDER BY is formatted into the text; the product code goes in through the
        ' @codprod parameter added below.
        strsql = String.Format("SELECT distinct e.codprod, CONVERT((select P.es1_desc from sglinx.es1p P where P.es1_cod = e.codprod),CHAR) DESCRICAO, e.rua, e.predio , e.nivel, e.apto,
                concat(lpad(e.idendereco,6,0)) CODFAB, e.area, e.deposito
                FROM fentania.endereco e
                    where e.tipoender = 'AP'
                    and (e.codprod = @codprod or 1 - 1)
                    {0}", ordenacao)

        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Close()
        conexaoMySql.Open()

        ' Create a new data adapter based on the specified query.
        Dim dataAdapter As New MySqlDataAdapter(strsql, conexaoMySql)
        ' Unlike carregar_produto, the code is passed as typed, without a leading 0.
        dataAdapter.SelectCommand.Parameters.AddWithValue("@codprod", txt_codprod.Text)

        ' Create a new dataset object to fill with data and fill it.
        Dim dt As New DataSet
        dataAdapter.Fill(dt, "customer")
        conexaoMySql.Close()

        dg_impressao.DataSource = dt
        dg_impressao.DataMember = "customer"
        dg_impressao.Refresh()
    End Sub

    ''' <summary>
    ''' Switches between the address-range controls and GroupBox6. The second If runs last and sets
    ''' every control again, so the state left on screen follows RadioButton2: checked disables the
    ''' range groups and the address button and enables GroupBox6, unchecked does the reverse.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton1.Checked = True Then
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox5.Enabled = True
            GroupBox4.Enabled = True
            GroupBox7.Enabled = True
            btn_inluir_por_endereco.Enabled = True
            GroupBox6.Enabled = False
        Else
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox5.Enabled = False
            GroupBox4.Enabled = False
            GroupBox7.Enabled = False
            btn_inluir_por_endereco.Enabled = False
            GroupBox6.Enabled = True
        End If

        If RadioButton2.Checked = False Then
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox5.Enabled = True
            GroupBox4.Enabled = True
            GroupBox7.Enabled = True
            btn_inluir_por_endereco.Enabled = True
            GroupBox6.Enabled = False
        Else
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox5.Enabled = False
            GroupBox4.Enabled = False
            GroupBox7.Enabled = False
            btn_inluir_por_endereco.Enabled = False
            GroupBox6.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the printer list, then shows the configured PortaEtiqueta value in txt_impressora,
    ''' which is where imprimir reads its destination from.
    ''' </summary>
    Private Sub FrmEtiquetaPicking_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        carregar_impressora()

        Dim stringPorta As String = Configuration.ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString

        txt_impressora.Text = stringPorta
    End Sub

    ''' <summary>
    ''' Lists each installed printer in ComboBox1 in the order the system reports them.
    ''' </summary>
    Sub carregar_impressora()                                                                                                                                                       ' carregar impressora
        Dim PrinterName As Integer
        Dim i As Integer
        Dim myPrinter As New System.Drawing.Printing.PrintDocument
        Dim count As Integer = System.Drawing.Printing.PrinterSettings.InstalledPrinters.Count

        Dim objPrinters As System.Drawing.Printing.PrinterSettings.StringCollection = System.Drawing.Printing.PrinterSettings.InstalledPrinters

        For i = 0 To count - 1
            ComboBox1.Items.Add(objPrinters(i))
        Next i

        objPrinters = Nothing

        ' PrinterName keeps its Integer default of 0, so the first printer in the list is
        ' selected.
        ComboBox1.SelectedIndex = PrinterName

    End Sub

    ''' <summary>
    ''' Prints one 'AP' label per row of dg_impressao, reading cells by column name; the grid must
    ''' have columns named deposito, rua, predio, nivel, apto, codigo, area, descricao and Codend,
    ''' since Cells throws for an unknown name.
    ''' </summary>
    Private Sub btn_imprimir_Click(sender As Object, e As EventArgs) Handles btn_imprimir.Click                                                                         'configurar informações de impressão
        Dim ln As Integer
        Dim lrsdeposito As Object
        Dim lrsrua As Object
        Dim lrspredio As Object
        Dim lrsnivel As Object
        Dim lrsapto As Object
        Dim lrscodprod As Object
        Dim lrsarea As Object
        Dim lrsdescricao As Object
        Dim lrscodendereco As Object


        For ln = 0 To dg_impressao.Rows.Count - 1
            lrsdeposito = dg_impressao.Rows(ln).Cells("deposito").Value()
            lrsrua = dg_impressao.Rows(ln).Cells("rua").Value()
            lrspredio = dg_impressao.Rows(ln).Cells("predio").Value()
            lrsnivel = dg_impressao.Rows(ln).Cells("nivel").Value()
            lrsapto = dg_impressao.Rows(ln).Cells("apto").Value()
            lrscodprod = dg_impressao.Rows(ln).Cells("codigo").Value()
            lrsarea = dg_impressao.Rows(ln).Cells("area").Value()
            lrsdescricao = dg_impressao.Rows(ln).Cells("descricao").Value()
            lrscodendereco = dg_impressao.Rows(ln).Cells("Codend").Value()
            imprimir(lrsdeposito, lrsrua, lrspredio, lrsnivel, lrsapto, lrscodprod, lrsarea, lrsdescricao, lrscodendereco, "AP")
        Next

    End Sub

    ''' <summary>
    ''' Returns lsCaracter repeated lsTamanho + 1 times, because the loop runs from 0 through
    ''' lsTamanho inclusive; for lsTamanho below 0 the body never runs and the result is empty.
    ''' Example: (" ", 2) gives three spaces.
    ''' </summary>
    Function pf_Espaco_Impressao(lsCaracter As String, lsTamanho As Integer) As String                                                                                         'criação dos espaços na impressão

        Dim lnTotloops As Integer
        Dim lsRetorno As String = ""

        For lnTotloops = 0 To lsTamanho
            lsRetorno = lsRetorno + lsCaracter
        Next
        Return lsRetorno

    End Function

    ''' <summary>
    ''' Builds one label as printer command text, writes it to a fixed file under the startup folder
    ''' and copies that file to the printer path. 'AE' selects the storage layout with a large QR
    ''' code; any other tipo, including 'AP', selects the layout with the product code box and a
    ''' smaller QR code.
    ''' </summary>
    Sub imprimir(deposito As Object, rua As Object, predio As Object, nivel As Object, apto As Object, codprod As Object, area As Object, descricao As Object, codendereco As Object, tipo As Object)           'impressão
        Dim conteudoArquivoTxt As String
        conteudoArquivoTxt = ""

        If tipo = "AE" Then
            ' ^XA opens the label and ^XZ at the end closes it; ^FO sets a field origin in dots,
            ' ^FD to ^FS holds field data, ^CF sets the default font and height, and ^GB draws a
            ' box or line.
            conteudoArquivoTxt = conteudoArquivoTxt & "^XA" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO5,5^GB256,120,2^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO255,5^GB2,120,2^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,25" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO10,15^FDRua^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,110" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO60,30^FD{0}^FS", rua) & vbCrLf
            ' ^CI28 selects UTF-8 for the text that follows, so accented descriptions print as
            ' characters.
            conteudoArquivoTxt = conteudoArquivoTxt & "^CI28" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,35" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO20,160^FD{0}^FS", descricao) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO20,235^GB750,1,3^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,35" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO30,250^FDDEP.^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO160,250^FDRUA^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO310,250^FDPREDIO^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO490,250^FDNIVEL^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO650,250^FDAPTO^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,70" & vbCrLf

            ' Each value is left-padded with spaces before printing; with pf_Espaco_Impressao's
            ' extra character, rua 7 gives 3 - 1 = 2 and so three spaces, "   7", while a
            ' three-digit rua gets one space. The depot uses a width of 2.
            deposito = pf_Espaco_Impressao(" ", (2 - deposito.ToString().Length)) & deposito
            rua = pf_Espaco_Impressao(" ", (3 - rua.ToString().Length)) & rua
            predio = pf_Espaco_Impressao(" ", (3 - predio.ToString().Length)) & predio
            nivel = pf_Espaco_Impressao(" ", (3 - nivel.ToString().Length)) & nivel
            apto = pf_Espaco_Impressao(" ", (3 - apto.ToString().Length)) & apto
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO25,290^FD{0}^FS", deposito) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO120,290^FD{0}^FS", rua) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO295,290^FD{0}^FS", predio) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO460,290^FD{0}^FS", nivel) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO620,290^FD{0}^FS", apto) & vbCrLf
            ' ^LRY turns on line reverse, so the filled box drawn next at 450,240 inverts the
            ' fields it overlaps.
            conteudoArquivoTxt = conteudoArquivoTxt & "^LRY" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO450,240" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^GB160,80,120,100^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO540,7" & vbCrLf
            ' The QR code's data is the address code preceded by three spaces.
            conteudoArquivoTxt = conteudoArquivoTxt & "^BQN,15,15" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FD   {0}^FS", codendereco) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & " ^XZ" & vbCrLf
        Else
            conteudoArquivoTxt = conteudoArquivoTxt & "^XA" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO5,5^GB770,120,2^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO255,5^GB2,120,2^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,25" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO10,15^FDRua^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,110" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO60,30^FD{0}^FS", rua) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,110" & vbCrLf
            ' A filled box at the top right; the ^FR fields after it print reversed, so "CodProd"
            ' and the product code show light on the dark box.
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO482,6^GB300,30,120^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,25" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO500,15^FR^FDCodProd^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,90" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO550,40^FR^FD{0}^FS", codprod) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,35" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO20,160^FD{0}^FS", descricao) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO20,235^GB750,1,3^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,35" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO30,250^FDDEP.^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO160,250^FDRUA^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO310,250^FDPREDIO^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO490,250^FDNIVEL^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO650,250^FDAPTO^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^CF0,70" & vbCrLf
            deposito = pf_Espaco_Impressao(" ", (2 - deposito.ToString().Length)) & deposito
            rua = pf_Espaco_Impressao(" ", (3 - rua.ToString().Length)) & rua
            predio = pf_Espaco_Impressao(" ", (3 - predio.ToString().Length)) & predio
            nivel = pf_Espaco_Impressao(" ", (3 - nivel.ToString().Length)) & nivel
            apto = pf_Espaco_Impressao(" ", (3 - apto.ToString().Length)) & apto
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO25,290^FD{0}^FS", deposito) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO120,290^FD{0}^FS", rua) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO295,290^FD{0}^FS", predio) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO460,290^FD{0}^FS", nivel) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FO620,290^FD{0}^FS", apto) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^LRY" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO450,240" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^GB160,80,120,100^FS" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^FO310,7" & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & "^BQN,5,5" & vbCrLf
            ' The QR payload is the literal 7000 followed by the address code, e.g. Codend
            ' "000042" gives "7000000042".
            conteudoArquivoTxt = conteudoArquivoTxt & String.Format("^FD7000{0}^FS", codendereco) & vbCrLf
            conteudoArquivoTxt = conteudoArquivoTxt & " ^XZ" & vbCrLf
        End If

        ' Every label goes through the same file path, so each call overwrites the previous
        ' label's file.
        Dim diretorio As String = "calibrar"
        If Not Directory.Exists(Application.StartupPath & "\impressao\carregamentos\" & diretorio) Then
            Directory.CreateDirectory(Application.StartupPath & "\impressao\carregamentos\" & diretorio)
        End If

        Dim Watch As Stopwatch = Stopwatch.StartNew()

        Dim diretorioArquivo As String
        diretorioArquivo = Application.StartupPath & "\impressao\carregamentos\" & diretorio & "\calibar.txt"

        ' File.Delete does not throw when the file is missing, and deleting first makes the
        ' append-mode writer below start an empty file instead of adding to the previous label.
        File.Delete(diretorioArquivo)

        Using writer As StreamWriter = New StreamWriter(diretorioArquivo, True)
            ' WriteLine adds one more line break after the final ^XZ line.
            writer.WriteLine(conteudoArquivoTxt)
        End Using

        Dim Impressora_camb
        ' An empty printer box falls back to a fixed share on this machine rather than the value
        ' loaded from configuration.
        If txt_impressora.TextLength = 0 Then
            Impressora_camb = "\\localhost\mesa"
        Else
            Impressora_camb = txt_impressora.Text
        End If

        ' Copying the file onto the printer path hands the raw command text to whatever that path
        ' names; overwrite is True, and any failure here propagates uncaught to the calling button
        ' handler.
        File.Copy(diretorioArquivo, Impressora_camb, True)

        Watch.Stop()

        ' Lets the form process pending messages between labels, keeping it responsive during long
        ' print loops.
        Application.DoEvents()
        conteudoArquivoTxt = ""
    End Sub

    ''' <summary>
    ''' Loads storage addresses ('AE') within the street, building, apartment and level ranges and
    ''' the depot from the second set of boxes, with every description set to the literal 'Endereço
    ''' Pulmão'. Unlike the picking loader it keeps addresses with codprod 0.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim ordenacao, clausula_lado As Object
        clausula_lado = ""
        ordenacao = "ORDER BY e.rua, e.predio, e.nivel, e.apto"


        ' Same parity filter as the picking loader, taken from this tab's radio buttons.
        If RadioButton6.Checked = True Then
            clausula_lado = "AND (e.predio %2) <> 0"
        End If

        If RadioButton7.Checked = True Then
            clausula_lado = "AND (e.predio %2) = 0"
        End If

        If RadioButton5.Checked = True Then
            clausula_lado = ""
        End If

        Dim strsql As Object

        ' Level bounds use placeholders {9} and {10}, which is why their values come last in the
        ' argument list, after the side fragment and ORDER BY.
        strsql = String.Format("SELECT distinct e.codprod, 'Endereço Pulmão' DESCRICAO, e.rua, e.predio , e.nivel, e.apto,
                concat(lpad(e.idendereco,6,0)) CODFAB, e.area, e.deposito
                FROM fentania.endereco e
                    where e.rua     >= {0}
                    AND e.rua     <= {1}
                    AND e.predio  >= {2}
                    AND e.predio  <= {3}
                    AND e.apto    >= {4}
                    AND e.apto    <= {5}
                    AND e.nivel   >= {9}
                    AND e.nivel   <= {10}
                    AND e.tipoender = 'AE'
                    AND e.deposito = {6}
                    {7}
                    {8}", nu_rua_ini.Value, nu_rua_fin.Value, nu_predio_ini.Value, ru_predio_fin.Value, nu_apto_ini.Value, nu_apto_fin.Value, NumericUpDown7.Value, clausula_lado, ordenacao, nu_nivel_ini.Value, nu_nivel_fin.Value)


        conexaoMySql = New MySqlConnection(stringConexao)
        conexaoMySql.Close()
        conexaoMySql.Open()

        ' Create a new data adapter based on the specified query.
        Dim dataAdapter As New MySqlDataAdapter(strsql, conexaoMySql)

        ' Create a new dataset object to fill with data and fill it.
        Dim dt As New DataSet
        dataAdapter.Fill(dt, "customer")
        conexaoMySql.Close()

        ' The result is shown in DataGridView1 and, from a second fill of the same query, in
        ' dg_impressao, which is the grid Button3_Click prints from.
        DataGridView1.DataSource = dt
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()


        conexaoMySql = New MySqlConnection(stringConexao)                                                                                                                                  'gerador de tabela _desconsiderar
        conexaoMySql.Close()
        conexaoMySql.Open()

        ' Create a new data adapter based on the specified query.
        Dim dataAdapter1 As New MySqlDataAdapter(strsql, conexaoMySql)

        ' Create a new dataset object to fill with data and fill it.
        Dim dt1 As New DataSet
        dataAdapter.Fill(dt1, "customer")
        conexaoMySql.Close()

        dg_impressao.DataSource = dt1
        dg_impressao.DataMember = "customer"
        dg_impressao.Refresh()
    End Sub

    ''' <summary>
    ''' Prints every row of dg_impressao with the 'AE' layout, then clears both grids, so printing
    ''' again needs another load.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim ln As Integer
        Dim lrsdeposito As Object
        Dim lrsrua As Object
        Dim lrspredio As Object
        Dim lrsnivel As Object
        Dim lrsapto As Object
        Dim lrscodprod As Object
        Dim lrsarea As Object
        Dim lrsdescricao As Object
        Dim lrscodendereco As Object


        For ln = 0 To dg_impressao.Rows.Count - 1
            lrsdeposito = dg_impressao.Rows(ln).Cells("deposito").Value()
            lrsrua = dg_impressao.Rows(ln).Cells("rua").Value()
            lrspredio = dg_impressao.Rows(ln).Cells("predio").Value()
            lrsnivel = dg_impressao.Rows(ln).Cells("nivel").Value()
            lrsapto = dg_impressao.Rows(ln).Cells("apto").Value()
            lrscodprod = dg_impressao.Rows(ln).Cells("codigo").Value()
            lrsarea = dg_impressao.Rows(ln).Cells("area").Value()
            lrsdescricao = dg_impressao.Rows(ln).Cells("descricao").Value()
            lrscodendereco = dg_impressao.Rows(ln).Cells("Codend").Value()
            imprimir(lrsdeposito, lrsrua, lrspredio, lrsnivel, lrsapto, lrscodprod, lrsarea, lrsdescricao, lrscodendereco, "AE")
        Next

        ' An exception from imprimir skips these lines, so after a failed label both grids stay
        ' filled.
        DataGridView1.DataSource = Nothing
        dg_impressao.DataSource = Nothing
    End Sub

End Class
