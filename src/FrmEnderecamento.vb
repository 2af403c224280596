Imports System.IO
Imports System.Data.OleDb
Imports System.Configuration
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.Net

''' <summary>
''' Runs one unattended putaway pass each time it is launched. After an update check and
''' command-line handling, it takes the oldest pending receipt row from the MySQL entry table and
''' reads the product's storage attributes from a SQL Server database over OLE DB. It then picks or
''' creates a storage address, records the allocation and builds a label that is copied to a printer
''' path named in an INI file; pending reprint requests are printed before new work. The methods
''' pass data through form fields rather than parameters: idcoleta, vseqcoleta, codprod, TipoArea,
''' numempresa, idendereco, lsEndereco and the S/N flags are set by one step and read by the next,
''' so verificaregistro must run before enderecar, and alocar_produto before frnEtiqueta. Each MySQL
''' step opens a new connection into the shared conexaoMySql, comandoMySQl and leitorDataReader
''' fields, and progress goes both to text logs in the startup folder and to the log_enderecamento
''' table.
''' </summary>
Public Class FrmEnderecamento
    ''' <summary>
    ''' Used only by teste, which sets the connection string before opening it.
    ''' </summary>
    Public cnSankhya As OleDb.OleDbConnection
    Dim file As System.IO.StreamWriter
    ''' <summary>
    ''' Evaluated when the form is constructed, so the configuracoes folder is created even before
    ''' Load runs.
    ''' </summary>
    Dim nome_arquivo_ini As String = nomeArquivoINI()


    ''' <summary>
    ''' Quantity already held at the chosen address: each address query overwrites it with the row's
    ''' qt, and enderecar resets it to 0 before searching.
    ''' </summary>
    Public qtantes As String = 0

    ''' <summary>
    ''' Read at construction: if the application configuration has no ConexaoMySql entry, building
    ''' the form fails, and every MySQL step in the form builds its connection from this string.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString

    Dim tipo As String
    Dim numvale As String
    Dim idcoleta As String
    Dim numremessa As String
    Dim digito As String
    Dim codprod As String
    Dim quantidade As String
    Dim numempresa As String
    ''' <summary>
    ''' Copy of TipoArea that frnEtiqueta prints in place of the address when exibir is "A".
    ''' </summary>
    Dim lsArea As String

    'Variaveis MySql select
    Private conexaoMySql As MySqlConnection
    Private comandoMySQl As MySqlCommand
    Private leitorDataReader As MySqlDataReader



    ''' <summary>
    ''' These flags hold the text "S" or "N", not Booleans. var_encontrado_endereco is rewritten by
    ''' every address query loop, and its value decides in enderecar and alocar_rua_virtual whether
    ''' to allocate or move on to the next fallback.
    ''' </summary>
    Dim var_encontrado_produto = "N"
    Dim var_encontrado_endereco = "N"
    Dim var_novo_endereco = "N"
    Dim alocado As Boolean = False
    ''' <summary>
    ''' "S" (product attribute AD_WMSSELECAO) sends enderecar to selection-area addresses in rua 101
    ''' or 401 and, when none is free, makes it create one there.
    ''' </summary>
    Public EntraSelecao = "N"

    Dim idendereco = 0
    ''' <summary>
    ''' verifica_reimpressao sets this to "S". frnEtiqueta then prints at once and stamps
    ''' dh_reimpressao, instead of leaving the label for fn_btn_sim.
    ''' </summary>
    Dim Reimpressao = "N"
    ''' <summary>
    ''' Area code from product attribute AD_WMSAREA. It selects which address query enderecar builds
    ''' and is printed on the label when exibir is "A"; it keeps "P" when the attributes are not
    ''' read.
    ''' </summary>
    Public TipoArea = "P"
    ''' <summary>
    ''' "E" prints the formatted address on the label and "A" prints the area. The value is also
    ''' stored in each enderecamento row.
    ''' </summary>
    Public exibir = "E"
    Dim TipoArmazenagem = ""
    Dim Embalagem = ""
    ''' <summary>
    ''' Filled by verificaregistro's subquery. It is 0 when the product has no AP address in
    ''' deposito 4 outside area P; a nonzero value sends the last fallback in enderecar to that
    ''' address before the virtual area.
    ''' </summary>
    Dim idPicking = ""
    Dim idPulmao = ""

    Dim numrua
    Dim qtentrada
    Dim codoperador
    Dim nomeoperador
    Dim vDescricaoProduto
    Dim gsEnderecoLog
    ''' <summary>
    ''' Formatted address built by alocar_produto, e.g. "04.0012.0003.01.0005", and printed under
    ''' the Dep/Rua/Predio/Nivel/Apto header.
    ''' </summary>
    Dim lsEndereco
    ''' <summary>
    ''' Destination for imprimir, read from INI section IMPRESSORAS, key etiqueta.
    ''' </summary>
    Dim caminhoimpressora
    Dim exibir_etiqueta_text

    Dim vDescricaoParceiro
    Dim vControle
    ''' <summary>
    ''' Data Source used by Abre_ConexaoSK, read from INI section SERVIDOR, key SK.
    ''' </summary>
    Dim ipBancoSankhya
    ''' <summary>
    ''' Computed once at construction; Load passes it to verificaregistro, which uses it as the
    ''' etiquetalog key for its progress rows.
    ''' </summary>
    Dim IPLOCAL = BuscaIP()


    'myTransaction
    Private myTrans As MySqlTransaction


    ''' <summary>
    ''' Used for the version check in Load; the download step declares its own local WebClient with
    ''' the same name.
    ''' </summary>
    Private Cliente As New WebClient
    ''' <summary>
    ''' Eight-digit year-month-day stamp set in Load. Log, error and allocation files take it as a
    ''' suffix, so each day gets new files.
    ''' </summary>
    Private NomeArquivo As String

    ''' <summary>
    ''' Sequence of the current receipt line. Together with idcoleta it identifies the entry row in
    ''' every update, names the print folder and forms part of the barcode.
    ''' </summary>
    Dim vseqcoleta As String
    Dim vimprimir As String

    Dim lsComando

    Public varParam() As String

    'tabelas
    Dim tabela_entrada = "entrada_ws2"
    ''' <summary>
    ''' Queries take these table names through String.Format, so only these fields need changing to
    ''' point the form at other entry, address and allocation tables. log_etiqueta2, movend,
    ''' log_enderecamento and the lookup tables are written literally in the SQL.
    ''' </summary>
    Dim tabela_endereco = "endereco2"
    Dim tabela_enderecamento = "enderecamento2"
    Dim tabela_padrao = ""

    'função enderecar tipo=a demais padrão
    Dim tipo_enderecamento = "A"

    '  function enderecar tipo=P processar enderecos pendentes
    Dim tipo_processado = "N"

    'variavel de retorno de sucesso
    Dim retorno As Boolean

    ''' <summary>
    ''' Abre_ConexaoSK replaces this with a new connection on each call, so every LerNomeSK lookup
    ''' runs on a fresh OLE DB connection.
    ''' </summary>
    Public DbConnection As OleDbConnection

    Dim gsBancoSK
    Dim gsSankhyaServerDB
    Dim gsSankhyaServerDB2


#Region "Manuseio do Arquivo INI"
    ''' <summary>
    ''' Win32 INI reader: copies the value of lpKeyName in section lpAppName into lpReturnedString.
    ''' When the key or the file is missing it copies lpDefault instead, and the value is cut to fit
    ''' nSize characters including the terminator.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib "Kernel32" _
                (ByVal lpAppName As String,
                ByVal lpKeyName As String,
                ByVal lpDefault As String,
                ByVal lpReturnedString As StringBuilder,
                ByVal nSize As Integer,
                ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Win32 INI writer; it creates the file and the section when they do not exist.
    ''' </summary>
    Private Declare Auto Function WritePrivateProfileString Lib "Kernel32" _
     (ByVal lpAppName As String,
      ByVal lpKeyName As String,
      ByVal lpString As String,
      ByVal lpFileName As String) As Int32
#End Region

    ''' <summary>
    ''' The whole run happens inside Load. A failing step closes or disposes the form, so each
    ''' launch handles at most one pending entry plus any reprints.
    ''' </summary>
    Private Sub FrmEnderecamento_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim sVersao As String

        Try
            ' The answer must equal My.Application.Info.Version.ToString() exactly; any other
            ' text, even with extra whitespace, leads to the download and the update notice.
            sVersao = Cliente.DownloadString("https://updates.example/api/sync/VersaoSistema")
        Catch ex As Exception
        End Try

        ' No answer from the version server is no news of an update.
        If sVersao <> "" AndAlso Not sVersao = My.Application.Info.Version.ToString() Then
            Dim Cliente = New WebClient()
            Try

                ' A download or rename error only produces a message box. The notice and the
                ' updater launch below still run.
                Cliente.DownloadFile("https://updates.example/exe/", "Ellenia.z")
                My.Computer.FileSystem.RenameFile(Application.StartupPath & "\ellenia.z", "ellenia2.exe")


            Catch ex As Exception
                MsgBox(ex.Message + " - " + ex.Source)
            End Try

            MsgBox("A versão do seus Sistema não é a Atual." & vbCrLf &
                   "Sua versão é: " & My.Application.Info.Version.ToString & vbCrLf &
                   "Atual é: " & sVersao & vbCrLf &
                   "User o icone Atualiza fentaNia, para atualizar sua versão." & vbCrLf &
                   "Obrigado...", MsgBoxStyle.Exclamation, " Atualização")

            ' If atualizador.exe exists next to the executable, it is started minimized and this
            ' form is disposed, which ends the run. Otherwise processing continues on the current
            ' build.
            Dim sArquivo As String
            sArquivo = Application.StartupPath & "\atualizador.exe "
            If Dir(sArquivo) = vbNullString Then
            Else

                Shell(sArquivo, vbMinimizedFocus)
                Me.Dispose()
                Exit Sub

            End If

        End If

        '------------------------------

        varParam = Split(Command(), " ")
        ' args(0) is the executable path, so args(1) is the first real argument. "A" prints the
        ' alignment command and closes; "P" reprocesses entries left at processado 'P' with local
        ' '88'.
        Dim args() As String = Environment.GetCommandLineArgs

        ' This must come before the "A" branch: imprimir copies to caminhoimpressora, which is
        ' only set here.
        arquivo_ini()
        ' With no argument, args(1) throws IndexOutOfRangeException and the empty Catch lets
        ' normal processing continue.
        Try
            If args(1) = "A" Then
                imprimir("~JC")
                ' Under Mono a form closed while it loads breaks the Show that opened it, so the close
                ' waits for the load to end; alignment is all that the A start does.
                Me.BeginInvoke(New MethodInvoker(AddressOf Close))
                Exit Sub

            End If

        Catch ex As Exception
        End Try

        Select Case If(args.Length > 1, args(1), "")
            Case "A"
                Debug.WriteLine("Alinhamento Impressora TSC")
                imprimir("~JC")
                Me.Dispose()
            Case "P"
                'rotina processar endereços pendentes
                Debug.WriteLine("Processar endereços Pendentes")
                ' This has to be set before verificaregistro runs, because that query filters on
                ' processado = tipo_processado; the other cases only write debug output.
                tipo_processado = "P"

            Case 9 To 10
                Debug.WriteLine("Equal to 9 or 10")
            Case Else
                Debug.WriteLine("Not between 1 and 10, inclusive")
        End Select

        lblProjectName.Text = "Endereçamento Produto"
        lbl_usuario_logado.Text = "2.0.6.9 beta"
        Me.lblProjectName.Parent = Me.PBCabecalho
        Me.lbl_usuario_logado.Parent = Me.PBCabecalho
        Me.lbl_usuario_logado.Parent = Me.PBCabecalho

        TextBox1.Text = "Abertura"

        NomeArquivo = Format(Now(), "yyyyMMdd")

        Static topAcessRandomNumGen As New Random()
        ' The same random tag appears on the start line and on the 'no operation' line, so the two
        ' lines from one run can be paired in a log file that many runs share.
        Dim nrandom As Integer = topAcessRandomNumGen.Next(minValue:=0, maxValue:=999999999)
        ' The form works minimized; everything below runs without user input.
        Me.WindowState = FormWindowState.Minimized
        Gravar_log("Log" & NomeArquivo, "Inicio Operação (" & nrandom & ")")

        Try

            ' Reprint requests are handled first, so they are printed even when no new entry is
            ' waiting.
            verifica_reimpressao()

            ' The result is True only when a pending row was read; a Nothing result also compares
            ' unequal to True.
            If verificaregistro(IPLOCAL) = True Then

                ' INI section EXIBIR, key etiqueta, set to "S" makes the generated label text
                ' visible on the form.
                If exibir_etiqueta_text = "S" Then
                    txt_etiqueta_zpl.Visible = True
                Else
                    txt_etiqueta_zpl.Visible = False
                End If

                enderecar()
            Else
                Try
                    Gravar_log("Log" & NomeArquivo, "Nenhuma Operação Encontrada (" & nrandom & ")")
                    ' With nothing to do, Timer1 drives the Label18 countdown in funcoes_timer,
                    ' which disposes the form when it reaches zero.
                    Timer1.Enabled = True
                Catch ex As Exception

                End Try

            End If
        Catch ex As Exception
            ' Writes to "alerta 0001.txt" in the startup folder, because Gravar_log appends ".txt"
            ' to the name it is given.
            Gravar_log("alerta 0001", ex.ToString)

            TextBox1.Text = "alerta 0001"
            TextBox1.Refresh()
            Me.Close()
        End Try
    End Sub

    Public Sub executar()

    End Sub




    ''' <summary>
    ''' Runs enderecar again on whatever the fields hold from the last verificaregistro; no new
    ''' entry row is read.
    ''' </summary>
    Private Sub Btn_etiqueta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_etiqueta.Click
        enderecar()
    End Sub

    'Sub select busca produto reimpressao
    Sub verifica_reimpressao()

        Dim coleta
        ' The loop's own reader: LerNomeSK and frnEtiqueta replace the form's connection and reader.
        Dim conexaoMySql As MySqlConnection, leitorDataReader As MySqlDataReader
        Dim criterio As String
        ' Joins allocation rows with entry rows flagged reimpressao 'S' that have no
        ' dh_reimpressao yet. fnUpdateReimpressao fills that column, so each request is printed
        ' once.
        criterio = String.Format("SELECT en.codprod, en.descricao, en.embalagem, 
                                            en.deposito, en.rua, en.predio, 
                                            en.nivel, en.apto, en.qt, idendereco, 
                                            ws.idcoleta, ws.seqcoleta, en.endereco 
                                    FROM fentania.{0} en, {1} ws
                                        WHERE en.numcoleta = ws.idcoleta AND en.numsequencia = ws.seqcoleta
                                        and ws.reimpressao = 'S' AND dh_reimpressao is NULL", tabela_enderecamento, tabela_entrada)
        Dim campo As Decimal = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            TextBox1.Text = 2
            While leitorDataReader.Read()
                coleta = leitorDataReader("IDCOLETA")
                codprod = leitorDataReader("CODPROD")
                vDescricaoProduto = leitorDataReader("descricao")
                lsEndereco = leitorDataReader("endereco")
                vseqcoleta = leitorDataReader("seqcoleta")
                ' The product attributes are read again for every row because frnEtiqueta prints
                ' from the shared fields, not from the query row. Each LerNomeSK call opens its
                ' own OLE DB connection.
                Embalagem = LerNomeSK("TGFPRO", "CODPROD = " & codprod, "AD_UNIDADELOGISTICA", "S")
                TipoArea = LerNomeSK("TGFPRO", "CODPROD = " & codprod, "AD_WMSAREA", "S")
                TipoArmazenagem = LerNomeSK("TGFPRO", "CODPROD = " & codprod, "AD_WMSTIPOARMAZENAGEM", "S")
                EntraSelecao = LerNomeSK("TGFPRO", "CODPROD = " & codprod, "AD_WMSSELECAO", "S")
                vDescricaoProduto = LerNomeSK("TGFPRO", "CODPROD = " & codprod, "DESCRPROD", "S")
                ' The inner lookup gets the partner code from BH_RECMOV for this sequence and
                ' product; "N" makes it 0 when missing. The outer lookup turns that code into
                ' NOMEPARC, or "" when nothing is found.
                vDescricaoParceiro = LerNomeSK("TGFPAR", "CODPARC = " & LerNomeSK("BH_RECMOV", "NUMOV = " & vseqcoleta & " and CODPROD = " & codprod, "CODPARC", "N"), "NOMEPARC", "S")
                Reimpressao = "S"
                ' Barcode text is idcoleta followed by seqcoleta, e.g. 1234 and 5 give "12345".
                txtetiqueta.Text = coleta & leitorDataReader("seqcoleta")

                idcoleta = coleta
                ' Because Reimpressao is "S", frnEtiqueta prints this label at once and stamps the
                ' request.
                frnEtiqueta()
                TextBox1.Refresh()
            End While
            Gravar_log("Log" & NomeArquivo, "Registro(s) encontrado idcoleta: " & " " & txtetiqueta.Text)
        Catch ex As Exception

            MsgBox("002 Catch" + ex.ToString)

            TextBox1.Text = 4
            TextBox1.Refresh()
            Gravar_log("ErroSelect" & idcoleta, ex.ToString)
            Me.Close()
        Finally

            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Every value falls back to its default when the key or the file is missing, so a first run
    ''' still has a full configuration. tipo_enderecamento "A" makes enderecar read the product
    ''' attributes before searching.
    ''' </summary>
    Sub arquivo_ini()
        Dim arquivo As String = nomeArquivoINI()
        caminhoimpressora = LeArquivoINI(arquivo, "IMPRESSORAS", "etiqueta", "\\localhost\te200")
        exibir_etiqueta_text = LeArquivoINI(arquivo, "EXIBIR", "etiqueta", "S")
        ipBancoSankhya = LeArquivoINI(arquivo, "SERVIDOR", "SK", "203.0.113.10")
        tipo_enderecamento = LeArquivoINI(arquivo, "PADRAOWMS", "TIPOENDERECAMENTO", "A")

        ' The file is checked after the reads, so the first run already uses the defaults and only
        ' then writes the file.
        If System.IO.File.Exists(arquivo) = False Then
            MsgBox("Será carregado os valores padrão do sistema.")
            ' Only the printer, mysql and SK keys are written. EXIBIR and PADRAOWMS stay absent
            ' from the file and keep reading their defaults.
            gravaArquivoini()
        End If
    End Sub

    ''' <summary>
    ''' Called from the field initializer and before every INI access. It creates the configuracoes
    ''' folder on demand so the Win32 writer has a folder to write into.
    ''' </summary>
    Private Function nomeArquivoINI() As String
        If System.IO.Directory.Exists(Application.StartupPath & "\configuracoes\") Then

        Else
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\configuracoes\")
        End If

        Dim raiz As String = Application.StartupPath

        Return raiz & "\configuracoes\ConfiguracaoEtiquetasCliente.ini"
    End Function
    'rotina para gravar no arquivoINI

    Private Sub gravaArquivoini()
        Dim ArquivoIni As String = nomeArquivoINI()

        'gravação configuração de impressora e servidor
        WritePrivateProfileString("IMPRESSORAS", "etiqueta", "\\localhost\te200", ArquivoIni)
        WritePrivateProfileString("SERVIDOR", "mysql", "\\localhost\te200", ArquivoIni)

        WritePrivateProfileString("SERVIDOR", "SK", "203.0.113.10", ArquivoIni)
    End Sub
    'rotina para ler arquivoini
    Private Function LeArquivoINI(ByVal file_name As String,
                             ByVal section_name As String,
                             ByVal key_name As String,
                             ByVal default_value As String) As String

        Dim result As New System.Text.StringBuilder(500)
        ' Values longer than 499 characters are cut to fit the 500-character buffer.
        GetPrivateProfileString(section_name, key_name, default_value, result, 500, file_name)

        Return result.ToString()
    End Function


    ''' <summary>
    ''' Loads the single oldest pending entry (ORDER BY id LIMIT 1) into the fields that enderecar
    ''' reads. The parameter is used only as the key for the progress log rows.
    ''' </summary>
    Function verificaregistro(iplocal)

        Dim coleta
        Dim retorno


        criar_log_evolucao(iplocal, "Inicio Processo")


        Dim adicional As String
        adicional = ""
        ' In P mode only rows with local '88' are taken. enderecar stores 'P' with local '88' when
        ' its rua-88 step fails, so this mode retries exactly those entries.
        If tipo_processado = "P" Then
            adicional = "and local = '88'"
        End If

        Dim criterio As String
        ' idpicking is the first AP address in deposito 4, outside area P, that holds this
        ' product, or 0 through ifnull. enderecar sends the pallet there when nothing else fits.
        criterio = String.Format("Select idcoleta, seqcoleta, codprod, qt, peso, codoperador, nomeoperador,   
                                        ifnull((SELECT idendereco 
                                                                    FROM   fentania.{0} 
                                                                    WHERE  codprod = fentania.{1}.codprod 
                                                                           AND deposito = 4
                                                                           AND tipoender = 'AP' 
                                                                           AND area <> 'P' 
                                                                    LIMIT  1),0) idpicking, imprimir
                                        from fentania.{2} where processado = '{3}' {4} order by id limit 1" _
                                 , tabela_endereco, tabela_entrada, tabela_entrada, tipo_processado, adicional)

        Dim contador As Decimal = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            TextBox1.Text = 2
            ' With LIMIT 1 the loop runs at most once, so contador ends at 0 or 1, and retorno
            ' stays Nothing when no row comes back.
            While leitorDataReader.Read()
                coleta = leitorDataReader("IDCOLETA")
                txtcodprod.Text = leitorDataReader("CODPROD")
                idPicking = leitorDataReader("idpicking")
                codoperador = leitorDataReader("codoperador")
                nomeoperador = leitorDataReader("nomeoperador")
                qtentrada = leitorDataReader("qt")
                vseqcoleta = leitorDataReader("seqcoleta")
                vimprimir = leitorDataReader("imprimir")
                TextBox1.Text = 3

                ' This text becomes cd_barra in enderecar, the key for all of its progress rows.
                txtetiqueta.Text = coleta & leitorDataReader("seqcoleta")

                idcoleta = coleta
                TextBox1.Refresh()

                criar_log_evolucao(iplocal, "Registro de entrada encontrado: " & coleta)

                retorno = True
                contador = contador + 1
            End While
            Gravar_log("Log" & NomeArquivo, "Registro encontrado idcoleta: (" & coleta & ") registro(s): " & contador)

        Catch ex As Exception

            MsgBox("002 Catch")

            TextBox1.Text = 4
            TextBox1.Refresh()
            criar_log_evolucao(iplocal, "Erro Select busca de idcoleta: " & idcoleta & " " & ex.ToString)
            Gravar_log("ErroSelect" & idcoleta, ex.ToString)

            Me.Close()
            ' Returning False sends Load to its no-record branch instead of calling enderecar.
            retorno = False
        Finally

            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try


        Return retorno

    End Function

    ''' <summary>
    ''' Guards against double allocation, reads the product attributes, searches the address type
    ''' that matches the product's area, and allocates. When nothing is found it falls back in
    ''' order: a new selection address, rua 88, the picking address, then a virtual address. It ends
    ''' by printing and closing through fn_btn_sim.
    ''' </summary>
    Sub enderecar()

        Dim cd_barra = txtetiqueta.Text
        Dim codprodTela As String = txtcodprod.Text
        Dim rua1, predio1, nivel1, apto1, deposito1


        criar_log_evolucao(cd_barra, "Inicio Processo")
        'buscar se o registro já foi enderecado

        Dim criterio As String
        ' Counts the enderecamento rows already stored for this idcoleta and sequence; any count
        ' above zero skips allocation.
        criterio = String.Format("Select count(*) contador from fentania.{0} where numcoleta = {1} and numsequencia = {2}", tabela_enderecamento, idcoleta, vseqcoleta)
        Dim contador As Decimal = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            TextBox1.Text = 2
            While leitorDataReader.Read()
                contador = leitorDataReader("contador")
                TextBox1.Text = 3
                TextBox1.Refresh()
                criar_log_evolucao(cd_barra, "Registro de endereçamento: " & contador & "idColeta:" & idcoleta & vseqcoleta)
            End While

            ' An entry that is already addressed is flagged processado 'E' with local 'Já
            ' endereçada', so the 'N' filter in verificaregistro will not pick it again.
            If contador > 0 Then
                file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Log" & NomeArquivo & ".txt", True)
                file.WriteLine(Now & " - Etiquetas já endereçadas" & " " & "idcoleta: " & idcoleta)
                fnUpdateidcoleta_erro(idcoleta, vseqcoleta, "E", "Já endereçada")
                file.Close()

            End If

        Catch ex As Exception

            TextBox1.Text = 4
            TextBox1.Refresh()
            criar_log_evolucao(cd_barra, "Erro Select busca de enderecamento: " & idcoleta & " " & ex.ToString)
            Gravar_log("ErroSelect" & idcoleta, ex.ToString)

            Me.Close()
        Finally

            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try


        ' contador is a Decimal and "0" is converted to a number for the comparison, so only a
        ' count of zero enters the allocation path.
        If contador = "0" Then

            Try
                codprod = txtcodprod.Text
                ' Math.Round rounds halves to even: 2.5 gives 2 and 3.5 gives 4.
                quantidade = Math.Round(qtentrada)


                ' When tipo_enderecamento is not "A" (INI section PADRAOWMS, key
                ' TIPOENDERECAMENTO), none of these attributes are read and the fields keep their
                ' earlier or default values, e.g. TipoArea "P".
                If tipo_enderecamento = "A" Then
                    Embalagem = LerNomeSK("TGFPRO", "CODPROD = " & codprodTela, "AD_UNIDADELOGISTICA", "S")
                    TipoArea = LerNomeSK("TGFPRO", "CODPROD = " & codprodTela, "AD_WMSAREA", "S")
                    TipoArmazenagem = LerNomeSK("TGFPRO", "CODPROD = " & codprodTela, "AD_WMSTIPOARMAZENAGEM", "S")
                    EntraSelecao = LerNomeSK("TGFPRO", "CODPROD = " & codprodTela, "AD_WMSSELECAO", "S")
                    vDescricaoProduto = LerNomeSK("TGFPRO", "CODPROD = " & codprodTela, "DESCRPROD", "S")
                    vDescricaoParceiro = LerNomeSK("TGFPAR", "CODPARC = " & LerNomeSK("BH_RECMOV", "NUMOV = " & vseqcoleta & " and CODPROD = " & codprod, "CODPARC", "N"), "NOMEPARC", "S")
                    ' CONTROLE "NL" selects empresa 1; any other value, including "0" when no row
                    ' is found, selects 4.
                    vControle = LerNomeSK("BH_RECMOV", "NUMOV = " & vseqcoleta & " and CODPROD = " & codprod, "CONTROLE", "N")
                End If

                If vControle = "NL" Then
                    numempresa = 1
                Else
                    numempresa = 4
                End If

                lbl_produto.Text = vDescricaoProduto
                lbl_produto.Refresh()
                lbl_quantidade.Text = "Quantidade: " & quantidade
                lbl_quantidade.Refresh()

                ' This assigns 4 whatever CONTROLE returned, so the area query, the address search
                ' and the allocation below all run with numempresa 4.
                numempresa = 4
                TextBox1.Text = 5
                TextBox1.Refresh()

                Funcoes.consulta_area(codprod, numempresa)

                var_encontrado_produto = "S"

                lsArea = TipoArea
                criar_log_evolucao(cd_barra, "Dados Area: " & TipoArea & " - picking" & idPicking & " - empresa:" & numempresa & " - ProdEncontrado: " & var_encontrado_produto)
            Catch ex As Exception
                TextBox1.Text = 10006
                TextBox1.Refresh()

                If myTrans IsNot Nothing Then myTrans.Rollback()

            Finally

                leitorDataReader.Close()
                conexaoMySql.Close()
            End Try


            ' Reset so a search that finds nothing does not carry over the quantity of an earlier
            ' address.
            qtantes = 0


            ' var_encontrado_produto becomes "S" only after the attribute reads succeed. If they
            ' throw, it keeps its earlier value ("N" at first) and the search is skipped.
            If var_encontrado_produto = "S" Then
                file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Log" & NomeArquivo & ".txt", True)
                file.WriteLine(Now & " - Coleta Encontrada: " & idcoleta)

                file.Close()

                If EntraSelecao = "S" Then

                    ' numempresa "1" selects rua 101 and anything else rua 401; in both cases the
                    ' label shows the address.
                    If numempresa = "1" Then
                        numrua = "101"
                        exibir = "E"
                    Else


                        numrua = "401"
                        exibir = "E"

                    End If

                    criar_log_evolucao(cd_barra, "Buscando endereço Area Seleção")

                    ' The first half lists selection addresses in that rua that already hold stock
                    ' of this product. The second half adds one free area-P address in the rua,
                    ' with id -1 when idendereco is null. The reader loop keeps the last row it
                    ' reads.
                    criterio = String.Format("SELECT rua, predio, nivel, apto, qt, idendereco id, deposito FROM fentania.{0} WHERE AREA = 'P' AND qt > 0 AND codprod = @codprod and rua = @numrua
                                                 UNION all
                                           Select rua, predio, nivel, apto, qt,  ifnull(idendereco,-1) id, deposito from fentania.{1} where area = 'P' and rua = @numrua and situacao = 'L' LIMIT 1", tabela_endereco, tabela_endereco)

                Else
                    ' Areas C, A, B, B1, B2 and C51 to C54 search storage addresses by area. The
                    ' P01 to P22 group searches by deposit, and any other area looks for an
                    ' address that already holds the product.
                    If TipoArea = "C" _
                        Or TipoArea = "A" _
                        Or TipoArea = "B" _
                        Or TipoArea = "B1" _
                        Or TipoArea = "B2" _
                        Or TipoArea = "C51" _
                        Or TipoArea = "C52" _
                        Or TipoArea = "C53" _
                        Or TipoArea = "C54" Then

                        If TipoArea = "C" _
                        Or TipoArea = "C51" _
                        Or TipoArea = "C52" _
                        Or TipoArea = "C53" _
                        Or TipoArea = "C54" Then

                            Dim lsArea2
                            lsArea2 = "V"

                            ' C areas accept a free AE address in area V or in the product's own
                            ' area, lowest rua, predio, nivel and apto first. "OR -1 = -1" is
                            ' always true, so codarmazenagem does not narrow the search.
                            criterio = String.Format("SELECT rua, 
                                                   predio, 
                                                   nivel, 
                                                   apto, 
                                                   qt, codprod, COUNT(*) enderecos, ifnull(idendereco,-1) id, deposito 
                                            FROM   fentania.{0}
                                            WHERE  (AREA = '" & lsArea2 & "' or AREA = @area)
                                                   AND situacao = 'L'
                                                   AND tipoender = 'AE'
                                                   and (codarmazenagem = @armazenagem OR -1 = -1)
                                                   group by rua, predio, nivel, apto, deposito
                                                   ORDER BY rua, predio, nivel, apto, deposito
                                            LIMIT 
                                            1", tabela_endereco)

                        End If

                        If TipoArea = "B" _
                            Or TipoArea = "B1" _
                            Or TipoArea = "B2" Then
                            ' B areas take an AP address of this area and deposit that is empty
                            ' (codprod 0) or already holds this product, whether occupied or free.
                            ' "OR 999 = 999" makes the codarmazenagem test always true.
                            criterio = String.Format("SELECT rua, 
                                                   predio, 
                                                   nivel, 
                                                   apto, 
                                                   qt, codprod, COUNT(*) enderecos, ifnull(idendereco,-1) id, deposito 
                                            FROM   fentania.{0} 
                                            WHERE  AREA <> 'P' 
                                                   and area = @area
                                                   and deposito = @numempresa
                                                   and (codarmazenagem = @armazenagem OR 999 = 999)
                                                   and tipoender = 'AP'
                                                   and (codprod = @codprod or codprod = 0)
                                                   and (situacao = 'O' or Situacao = 'L')
                                                   group by rua, predio, nivel, apto, deposito
                                                   ORDER BY rua, predio, nivel, apto, deposito
                                            LIMIT 
                                            1", tabela_endereco)

                        End If

                        If TipoArea = "A" Then

                            ' Area A takes the first free AE address of area A in the deposit, in
                            ' address order.
                            criterio = String.Format("SELECT rua, 
                                                   predio, 
                                                   nivel, 
                                                   apto, 
                                                   qt, codprod, COUNT(*) enderecos, ifnull(idendereco,-1) id, deposito 
                                            FROM   fentania.{0} 
                                            WHERE  AREA <> 'P' 
                                                   AND tipoender = 'AE'
                                                   and area = @area
                                                   AND situacao = 'L'
                                                   and deposito = @numempresa
                                                   and (codarmazenagem = @armazenagem or -1 = -1)
                                                   group by rua, predio, nivel, apto, deposito
                                                   ORDER BY rua, predio, nivel, apto, deposito
                                            LIMIT 
                                            1", tabela_endereco)


                        End If
                    Else
                        If TipoArea = "P01" _
                            Or TipoArea = "P10" Or TipoArea = "P20" Or TipoArea = "P21" Or TipoArea = "P22" Then
                            Dim lsArea2 As String = "V"

                            ' For this group "OR -1 = -1" removes the area test, so any AE address
                            ' outside area P in the deposit qualifies, with no ordering and no
                            ' check on situacao.
                            criterio = String.Format("SELECT rua, 
                                                   predio, 
                                                   nivel, 
                                                   apto, 
                                                   qt, codprod, COUNT(*) enderecos, ifnull(idendereco,-1) id, deposito 
                                            FROM   fentania.{0}  
                                            WHERE  AREA <> 'P' 
                                                   AND tipoender = 'AE'
                                                   and (area = '" & lsArea2 & "' OR -1 = -1)
                                                   and deposito = @numempresa
                                            LIMIT 
                                            1", tabela_endereco)

                        Else
                            ' Any other area takes an AP address in the deposit that already holds
                            ' this product.
                            criterio = String.Format("SELECT rua, 
                                                   predio, 
                                                   nivel, 
                                                   apto, 
                                                   qt, codprod, COUNT(*) enderecos, ifnull(idendereco,-1) id, deposito 
                                            FROM   fentania.{0} 
                                            WHERE   codprod = @codprod
                                                   AND tipoender = 'AP'
                                                   and (codarmazenagem = @armazenagem OR -1 = -1)
                                                   and deposito = @numempresa
                                            LIMIT 
                                            1", tabela_endereco)

                        End If

                    End If

                End If

                Try
                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
                    ' All five parameters are bound whichever query was built above, so each query
                    ' can use any of them.
                    comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
                    comandoMySQl.Parameters.AddWithValue("@numrua", numrua)
                    comandoMySQl.Parameters.AddWithValue("@area", TipoArea)
                    comandoMySQl.Parameters.AddWithValue("@armazenagem", TipoArmazenagem)
                    comandoMySQl.Parameters.AddWithValue("@numempresa", numempresa)
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()

                    ' Each row overwrites the previous values, so with several rows the last one
                    ' decides. An id of 0 or -1 leaves var_encontrado_endereco at "N".
                    While leitorDataReader.Read()
                        rua1 = leitorDataReader("rua")
                        predio1 = leitorDataReader("predio")
                        nivel1 = leitorDataReader("nivel")
                        apto1 = leitorDataReader("apto")
                        deposito1 = leitorDataReader("deposito")
                        qtantes = leitorDataReader("qt").ToString
                        idendereco = leitorDataReader("id").ToString
                        If idendereco > "0" Then
                            var_encontrado_endereco = "S"
                        Else
                            var_encontrado_endereco = "N"
                        End If

                    End While
                    TextBox1.Text = 7
                    TextBox1.Refresh()
                    criar_log_evolucao(cd_barra, "Endereco encontrado: " & var_encontrado_endereco &
                                       "Deposito " & deposito1 &
                                       "Rua " & rua1 &
                                       "predio " & predio1 &
                                       "nivel " & nivel1 &
                                       "apto " & apto1)

                Catch ex As Exception

                    TextBox1.Text = 8
                    TextBox1.Refresh()
                    Gravar_log("Erro8", ex.ToString & "" & criterio)
                    ' A query error marks the entry processado 'P' with local "8", the TextBox1
                    ' code. That keeps it out of both the normal 'N' selection and the P-mode '88'
                    ' selection.
                    fnUpdateidcoleta_erro(idcoleta, vseqcoleta, "P", TextBox1.Text)

                Finally

                    leitorDataReader.Close()
                    conexaoMySql.Close()
                End Try

            End If

            If var_encontrado_endereco = "S" Then

                criar_log_evolucao(cd_barra, "Alocando endereco: " & var_encontrado_endereco &
                                       " - Deposito " & deposito1 &
                                       " - Rua " & rua1 &
                                       " - predio " & predio1 &
                                       " - nivel " & nivel1 &
                                       " - apto " & apto1)
                Dim retorno_x

                retorno_x = alocar_produto(rua1, predio1, nivel1, apto1, codprod, quantidade, idendereco, deposito1, numempresa)

                ' The label and the processed flag follow only when alocar_produto reports that
                ' the enderecamento insert ran.
                If retorno_x = True Then
                    Dim etiqueta As String

                    etiqueta = txt_etiqueta_zpl.Text


                    frnEtiqueta()
                    ' processado 'S' removes the entry from verificaregistro's queue.
                    fnUpdateidcoleta(idcoleta, vseqcoleta)

                End If

            Else

                If EntraSelecao = "S" Then

                    ' Creates a free selection address in rua numrua with area P, codprod '0', and
                    ' apto one above the highest already there (highest 14 gives 15). The
                    ' recursive enderecar then finds it through the second half of the selection
                    ' query.
                    Dim strEnd = String.Format("INSERT INTO fentania.{0} 
                                    (DEPOSITO,
                                    CODPROD,
                                    RUA,
                                    PREDIO,
                                    NIVEL,
                                    APTO,
                                    TIPOENDER,
                                    TIPOPAL,
                                    CODESTRUTURA,
                                    CODARMAZENAGEM,
                                    SITUACAO,
                                    BLOQUEIO, area)
                                    SELECT @numempresa, '0', @numrua,1,0, MAX(apto)+1, 'AP',1,1, @armazenagem, 'L', 'N','P' FROM fentania.{0} WHERE rua = @numrua and area = 'P'", tabela_endereco)


                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(strEnd, conexaoMySql)
                    comandoMySQl.Parameters.AddWithValue("@numempresa", numempresa)
                    comandoMySQl.Parameters.AddWithValue("@numrua", numrua)
                    comandoMySQl.Parameters.AddWithValue("@armazenagem", TipoArmazenagem)
                    conexaoMySql.Close()

                    conexaoMySql.Open()

                    leitorDataReader = comandoMySQl.ExecuteReader()

                    enderecar()
                    ' Exit Sub skips this call's fn_btn_sim, because the inner enderecar call does
                    ' the printing and closing.
                    Exit Sub

                End If

                Try

                    ' Next fallback: the first free address in rua 88 of the current deposit.
                    criterio = String.Format("select * from fentania.{0}  where rua = 88 and situacao = 'L' and deposito = {1} limit 1", tabela_endereco, numempresa)

                    conexaoMySql = New MySqlConnection(stringConexao)
                    comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
                    conexaoMySql.Open()
                    leitorDataReader = comandoMySQl.ExecuteReader()

                    While leitorDataReader.Read()
                        rua1 = leitorDataReader("rua")
                        predio1 = leitorDataReader("predio")
                        nivel1 = leitorDataReader("nivel")
                        apto1 = leitorDataReader("apto")
                        deposito1 = leitorDataReader("deposito")
                        qtantes = leitorDataReader("qt").ToString
                        idendereco = leitorDataReader("idendereco").ToString
                        If idendereco > "0" Then
                            var_encontrado_endereco = "S"
                        Else
                            var_encontrado_endereco = "N"
                        End If
                    End While
                    criar_log_evolucao(cd_barra, "Enviando Produto para picking: " & var_encontrado_endereco &
                                       "Deposito " & deposito1 &
                                       "Rua " & rua1 &
                                       "predio " & predio1 &
                                       "nivel " & nivel1 &
                                       "apto " & apto1)
                    ' Rua 88 is used only when it has a free address; the picking or a virtual one follows.
                    If var_encontrado_endereco = "S" AndAlso alocar_produto(rua1, predio1, nivel1, apto1, codprod, quantidade, idendereco, deposito1, numempresa) = True Then
                        frnEtiqueta()
                    End If
                Catch ex As Exception
                    TextBox1.Text = 88
                    TextBox1.Refresh()
                    Gravar_log("Erro88", ex.ToString & "" & criterio)
                    ' A failure here marks the entry 'P' with local '88', which is exactly what
                    ' the P start selects to retry.
                    fnUpdateidcoleta_erro(idcoleta, vseqcoleta, "P", TextBox1.Text)
                Finally
                    leitorDataReader.Close()
                    conexaoMySql.Close()
                End Try

                ' var_encontrado_endereco is still "N" when rua 88 had no free address.
                If var_encontrado_endereco = "N" Then
                    If Not idPicking = 0 Then
                        Try

                            ' The 0 is literal text placed before idPicking, e.g. idPicking 57
                            ' gives "idendereco = 057", which MySQL reads as the number 57.
                            criterio = String.Format("select * from fentania.{0}  where idendereco = 0{1}", tabela_endereco, idPicking)

                            conexaoMySql = New MySqlConnection(stringConexao)
                            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
                            conexaoMySql.Open()
                            leitorDataReader = comandoMySQl.ExecuteReader()

                            While leitorDataReader.Read()
                                rua1 = leitorDataReader("rua")
                                predio1 = leitorDataReader("predio")
                                nivel1 = leitorDataReader("nivel")
                                apto1 = leitorDataReader("apto")
                                deposito1 = leitorDataReader("deposito")
                                qtantes = leitorDataReader("qt").ToString
                                idendereco = leitorDataReader("idendereco").ToString
                                If idendereco > "0" Then
                                    var_encontrado_endereco = "S"
                                Else
                                    var_encontrado_endereco = "N"
                                End If
                            End While
                            criar_log_evolucao(cd_barra, "Enviando Produto para picking: " & var_encontrado_endereco &
                                               "Deposito " & deposito1 &
                                               "Rua " & rua1 &
                                               "predio " & predio1 &
                                               "nivel " & nivel1 &
                                               "apto " & apto1)
                            Dim retorno_x = alocar_produto(rua1, predio1, nivel1, apto1, codprod, quantidade, idendereco, deposito1, numempresa)

                            If retorno_x = True Then
                                frnEtiqueta()
                            End If
                        Catch ex As Exception
                            TextBox1.Text = 89
                            TextBox1.Refresh()
                            Gravar_log("Erro89", ex.ToString & "" & criterio)
                            fnUpdateidcoleta_erro(idcoleta, vseqcoleta, "P", TextBox1.Text)
                        Finally
                            leitorDataReader.Close()
                            conexaoMySql.Close()
                        End Try

                    Else
                        ' Without a picking address the pallet goes to a virtual area-V address.
                        alocar_rua_virtual(codprod, quantidade)
                    End If
                End If
            End If


        Else
            ' Reached when the entry already had allocation rows; it was flagged 'E' above.
            file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Log" & NomeArquivo & ".txt", True)
            file.WriteLine(Now & " - " & "Coleta Já endereçada: " & idcoleta)
            file.Close()
        End If
        ' Prints whatever label frnEtiqueta left in txt_etiqueta_zpl, then closes after Load
        ' finishes.
        fn_btn_sim()


    End Sub

    ''' <summary>
    ''' Marks the entry done with processado 'S' and dh_processamento from the database clock.
    ''' idcoleta and sequencia are placed into the SQL as bare numbers, so both must be numeric
    ''' text.
    ''' </summary>
    Function fnUpdateidcoleta(idcoleta As String, sequencia As String)

        Dim strSql = String.Format("update fentania.{0} set processado = 'S', dh_processamento = sysdate() where idcoleta = {1} and seqcoleta = {2}", tabela_entrada, idcoleta, sequencia)

        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(strSql, conexaoMySql)
        conexaoMySql.Close()

        conexaoMySql.Open()

        leitorDataReader = comandoMySQl.ExecuteReader()

    End Function
    ''' <summary>
    ''' Stamps dh_reimpressao so verifica_reimpressao skips this request on later runs.
    ''' </summary>
    Function fnUpdateReimpressao(idcoleta As String, sequencia As String)
        Dim strSql = String.Format("update fentania.{0} set dh_reimpressao = sysdate() where idcoleta = {1} and seqcoleta = {2}", tabela_entrada, idcoleta, sequencia)

        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(strSql, conexaoMySql)
        conexaoMySql.Close()

        conexaoMySql.Open()

        leitorDataReader = comandoMySQl.ExecuteReader()

    End Function
    ''' <summary>
    ''' Status values in use: 'E' for already addressed, 'P' for a search failure with local holding
    ''' the TextBox1 code (8, 88, 89), and 'N.I 1' or 'N.I 2' for labels not stored. Any value other
    ''' than 'N' takes the row out of the normal queue.
    ''' </summary>
    Function fnUpdateidcoleta_erro(idcoleta As String, sequencia As String, status As String, local As String)

        Dim strSql = String.Format("update fentania.{0} set processado = @status, local = @local where idcoleta = {1} and seqcoleta = {2}", tabela_entrada, idcoleta, sequencia)

        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(strSql, conexaoMySql)
        comandoMySQl.Parameters.AddWithValue("@status", status)
        comandoMySQl.Parameters.AddWithValue("@local", local)
        conexaoMySql.Close()

        conexaoMySql.Open()

        leitorDataReader = comandoMySQl.ExecuteReader()

    End Function
    Private Sub btn_sim_Click(sender As Object, e As EventArgs) Handles btn_sim.Click
        fn_btn_sim()
    End Sub
    ''' <summary>
    ''' Prints the current label text; the close waits for Load to end.
    ''' </summary>
    Sub fn_btn_sim()
        imprimir(txt_etiqueta_zpl.Text)
        ' Waits for the load to end, as in the A start.
        Me.BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    Private Sub btn_nao_Click(sender As Object, e As EventArgs) Handles btn_nao.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' S prints and closes; N closes without printing.
    ''' </summary>
    Private Sub FrmEnderecamento_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.S Then
            fn_btn_sim()
            Me.Close()
        End If

        If e.KeyCode = Keys.N Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Keeps a copy of each generated label together with codprod and the version text shown on the
    ''' form. An insert failure is only logged.
    ''' </summary>
    Function fn_gravar_etiqueta(idcoleta As String, sequencia As String, etiqueta As String)
        Try
            Dim strSql = "insert into fentania.log_etiqueta2 (numcoleta, seqcoleta, dh_registro, etiqueta, codprod, versao)values(@numcoleta, @seqcoleta, sysdate(), @etiqueta, @codprod, @versao)"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(strSql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@numcoleta", idcoleta)
            comandoMySQl.Parameters.AddWithValue("@seqcoleta", sequencia)
            comandoMySQl.Parameters.AddWithValue("@etiqueta", etiqueta)
            comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
            comandoMySQl.Parameters.AddWithValue("@versao", lbl_usuario_logado.Text)
            conexaoMySql.Close()

            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
        Catch ex As Exception
            Gravar_log("erro_gravar_etiqueta", String.Format("Não foi possivel gravar etiqueta gerada, idcoleta: {0}, sequencia: {1}", idcoleta, sequencia))
        End Try
    End Function

    ''' <summary>
    ''' The parameter hides the NomeArquivo field, so callers pass the whole base name, e.g. "Log"
    ''' &amp; NomeArquivo or "Erro8", and ".txt" is added in the startup folder.
    ''' </summary>
    Function Gravar_log(NomeArquivo As String, Informacao As String)
        Dim dat As String
        ' The timestamp comes from the MySQL server clock in dd/MM/yyyy HH:mm:ss form. Each log
        ' line therefore costs a query, and LerNome has no error handler, so a database error
        ' propagates out of the log call.
        dat = LerNome("dual", " 1 = 1 ", "DATE_FORMAT (concat(sysdate()),'%d/%m/%Y %H:%i:%s')", "S")
        file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\" & NomeArquivo & ".txt", True)
        file.WriteLine(dat & " - " & Informacao)
        file.Close()

    End Function

    ''' <summary>
    ''' Finds an area-V address that already holds the product. If there is none, it creates one
    ''' with criar_endereco and calls itself again; the recursion ends once the insert yields a row
    ''' that the select returns.
    ''' </summary>
    Sub alocar_rua_virtual(codprod As String, quantidade As Decimal)

        Dim rua
        Dim predio
        Dim nivel
        Dim apto
        Dim deposito
        Dim criterio
        Try

            criterio = String.Format("select rua, predio, nivel, apto, apto, deposito, idendereco, qt from fentania.{0} where area = 'V' and codprod = @codprod limit 1", tabela_endereco)
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read()
                rua = leitorDataReader("rua")
                predio = leitorDataReader("predio")
                nivel = leitorDataReader("nivel")
                apto = leitorDataReader("apto")
                deposito = leitorDataReader("deposito")
                qtantes = leitorDataReader("qt").ToString
                idendereco = leitorDataReader("idendereco").ToString
                If idendereco > "0" Then
                    var_encontrado_endereco = "S"
                Else
                    var_encontrado_endereco = "N"
                End If
            End While
            TextBox1.Text = 7
            TextBox1.Refresh()
            If var_encontrado_endereco = "S" Then
                ' numempresa here is the form field set in enderecar.
                If alocar_produto(rua, predio, nivel, apto, codprod, quantidade, idendereco, deposito, numempresa) = True Then
                    frnEtiqueta()

                End If

            Else
                criar_endereco("V", codprod, quantidade, numempresa)
                alocar_rua_virtual(codprod, quantidade)

            End If
        Catch ex As Exception

            TextBox1.Text = 17
            TextBox1.Refresh()
            Gravar_log("Erro8", ex.ToString & "" & criterio)

        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts an occupied area-V address in rua 70 holding the product, with apto one above the
    ''' highest in that rua. No stock is set here; alocar_produto adds the quantity afterwards.
    ''' </summary>
    Sub criar_endereco(area As String, codprod As String, quantidade As String, empresa As String)

        Dim criterio As String
        criterio = String.Format("INSERT INTO fentania.{0}
                                    (DEPOSITO,
                                    CODPROD,
                                    RUA,
                                    PREDIO,
                                    NIVEL,
                                    APTO,
                                    TIPOENDER,
                                    TIPOPAL,
                                    CODESTRUTURA,
                                    CODARMAZENAGEM,
                                    SITUACAO,
                                    BLOQUEIO, area)
                                    SELECT @empresa, @codprod, 70,1,0, MAX(apto)+1, 'AP',1,1, @armazenagem, 'O', 'N','V' FROM fentania.{0} WHERE rua = 70 and area = 'V'", tabela_endereco)


        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
        comandoMySQl.Parameters.AddWithValue("@empresa", empresa)
        comandoMySQl.Parameters.AddWithValue("@codprod", codprod)
        comandoMySQl.Parameters.AddWithValue("@armazenagem", TipoArmazenagem)
        conexaoMySql.Close()

        conexaoMySql.Open()

        leitorDataReader = comandoMySQl.ExecuteReader()

    End Sub


    ''' <summary>
    ''' Makes three writes per allocation: add the quantity to the address row, insert the
    ''' enderecamento record, and insert a movend 'EP' movement. Returns gravou: True when the
    ''' enderecamento insert ran, False when the address update failed, and Nothing when the insert
    ''' failed.
    ''' </summary>
    Function alocar_produto(ByVal rua1 As String, ByVal predio1 As String, ByVal nivel1 As String, ByVal apto1 As String, ByVal codprod1 As String, ByVal quantidade1 As String, ByVal idendereco As String, ByVal deposito1 As String, ByVal numempresa1 As String)

        Dim criterio As String
        Dim enderecosaida As String
        Dim gravou
        Dim lsdtval

        Try
            'Ajuste para não ocorrer erro  na atuzalição quando tem registro validade com apto zero
            If nivel1 > 0 Then
                lsdtval = " dtval = sysdate(),"
            End If

            ' quantidade1 is spliced into the SQL text, so it must be numeric. qt and qtbloqueada
            ' both rise by it, rounded to whole units, e.g. qt 10 plus "5" gives 15, and the
            ' address becomes occupied ('O') under this coleta.
            criterio = String.Format("update fentania.{0} set codprod = @codprod, 
                    qt =  round(ifnull(qt,0)+", tabela_endereco) & quantidade1 & ",0), " & lsdtval & "
                    qtbloqueada = round(ifnull(qtbloqueada,0)+" & quantidade1 & ",0),
                    situacao     = 'O', numcoleta = @numcoleta, dtultalter = sysdate(), codfilial = @codfilial 
                    where idendereco    = @idendereco"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", If(codprod1, ""))
            comandoMySQl.Parameters.AddWithValue("@numcoleta", If(idcoleta, ""))
            comandoMySQl.Parameters.AddWithValue("@codfilial", If(numempresa1, ""))
            comandoMySQl.Parameters.AddWithValue("@idendereco", If(idendereco, ""))
            conexaoMySql.Close()

            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()


            ' deposito "4", rua "12", predio "3", nivel "1" and apto "5" give
            ' "04.0012.0003.01.0005". Values longer than their pad width are kept whole.
            enderecosaida = deposito1.PadLeft(2, "0") & "." & rua1.PadLeft(4, "0") & "." & predio1.PadLeft(4, "0") & "." & nivel1.PadLeft(2, "0") & "." & apto1.PadLeft(4, "0")
            lsEndereco = enderecosaida
            ' This line goes to a file named only by the day stamp, not to the Log file.
            Gravar_log(NomeArquivo, "endereco Alocado: " & enderecosaida & "Coleta: " & idcoleta)
        Catch ex As Exception

            ' Records the pallet with address "-1" before logging the failure.
            alocar_sem_endereco(codprod, quantidade)

            file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Erro" & NomeArquivo & ".txt", True)
            file.WriteLine("Erro update endereco: " & enderecosaida & "Coleta: " & idcoleta & " - " & Now)
            file.Close()

            TextBox1.Text = 9
            TextBox1.Refresh()
            Gravar_log("Erro9", ex.ToString)
            ' The pallet is already recorded without an address: no allocation or movement follows.
            Return False

        End Try
        'Fim Alocar Endereço

        'botão endereçar 
        Try
            ' The IP address and machine name stored with the record identify the workstation that
            ' made the allocation.
            Dim iplocal = BuscaIP()
            criterio = String.Format("insert into fentania.{0} (codprod, rua, predio, nivel, apto, qt, numcoleta, endereco, data, descricao, embalagem, idendereco,deposito, codfilial, etiquetalog, versao, exibir, nomemaquina, ip, numsequencia) 
                    values (@codprod,
                    @rua,
                    @predio,
                    @nivel,
                    @apto,
                    @qt,
                    @numcoleta,
                    @endereco, 
                    sysdate(),
                    @descricao, @embalagem, @idendereco, @deposito, @codfilial, @etiquetalog, @versao, @exibir, @nomemaquina, @ip, @numsequencia)", tabela_enderecamento)

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", If(codprod1, ""))
            comandoMySQl.Parameters.AddWithValue("@rua", If(rua1, ""))
            comandoMySQl.Parameters.AddWithValue("@predio", If(predio1, ""))
            comandoMySQl.Parameters.AddWithValue("@nivel", If(nivel1, ""))
            comandoMySQl.Parameters.AddWithValue("@apto", If(apto1, ""))
            comandoMySQl.Parameters.AddWithValue("@qt", If(quantidade1, ""))
            comandoMySQl.Parameters.AddWithValue("@numcoleta", If(idcoleta, ""))
            comandoMySQl.Parameters.AddWithValue("@endereco", If(enderecosaida, ""))
            comandoMySQl.Parameters.AddWithValue("@descricao", vDescricaoProduto & "")
            comandoMySQl.Parameters.AddWithValue("@embalagem", Embalagem & "")
            comandoMySQl.Parameters.AddWithValue("@idendereco", If(idendereco, ""))
            comandoMySQl.Parameters.AddWithValue("@deposito", If(deposito1, ""))
            comandoMySQl.Parameters.AddWithValue("@codfilial", If(numempresa1, ""))
            ' etiquetalog is idcoleta joined with the sequence, the same text as the txtetiqueta
            ' barcode field.
            comandoMySQl.Parameters.AddWithValue("@etiquetalog", idcoleta & vseqcoleta)
            comandoMySQl.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
            comandoMySQl.Parameters.AddWithValue("@exibir", exibir & "")
            comandoMySQl.Parameters.AddWithValue("@nomemaquina", System.Environment.MachineName)
            comandoMySQl.Parameters.AddWithValue("@ip", iplocal & "")
            comandoMySQl.Parameters.AddWithValue("@numsequencia", If(vseqcoleta, ""))
            conexaoMySql.Close()

            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

            alocado = True
            gravou = True


        Catch ex As Exception

            TextBox1.Text = 10
            TextBox1.Refresh()
            Gravar_log("Erro10", ex.ToString & " " & criterio)
            alocar_sem_endereco(codprod, quantidade)
            If myTrans IsNot Nothing Then myTrans.Rollback()
            Me.Dispose()

        End Try

        'movimentação movend
        Try


            ' 'EP' movement with the hour and minute taken from the database clock; apto1 is bound
            ' to both numero and apto.
            criterio = "insert into fentania.movend (deposito, codprod, rua, predio, nivel, numero, apto, qt, data, codoper, codfilial, versao, hora, minuto, idendereco, nomeusuario, etiquetalog) 
                    values (@deposito,
                    @codprod,
                    @rua,
                    @predio,
                    @nivel,
                    @numero,
                    @apto,
                    @qt,
                    sysdate(), 'EP', @codfilial, @versao, extract(hour from SYSDATE()), extract(minute from SYSDATE()), @idendereco, 'Recebimento', @etiquetalog)"


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@deposito", If(deposito1, ""))
            comandoMySQl.Parameters.AddWithValue("@codprod", If(codprod1, ""))
            comandoMySQl.Parameters.AddWithValue("@rua", If(rua1, ""))
            comandoMySQl.Parameters.AddWithValue("@predio", If(predio1, ""))
            comandoMySQl.Parameters.AddWithValue("@nivel", If(nivel1, ""))
            comandoMySQl.Parameters.AddWithValue("@numero", If(apto1, ""))
            comandoMySQl.Parameters.AddWithValue("@apto", If(apto1, ""))
            comandoMySQl.Parameters.AddWithValue("@qt", If(quantidade1, ""))
            comandoMySQl.Parameters.AddWithValue("@codfilial", If(numempresa1, ""))
            comandoMySQl.Parameters.AddWithValue("@versao", My.Application.Info.Version.ToString)
            comandoMySQl.Parameters.AddWithValue("@idendereco", If(idendereco, ""))
            comandoMySQl.Parameters.AddWithValue("@etiquetalog", idcoleta & vseqcoleta)
            conexaoMySql.Close()

            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            alocado = True
        Catch ex As Exception

            TextBox1.Text = 11

            TextBox1.Refresh()

            Gravar_log("Erro11", ex.ToString)
            alocar_sem_endereco(codprod, quantidade)
            If myTrans IsNot Nothing Then myTrans.Rollback()
            Me.Close()

        End Try

        ' gravou stays Nothing when the enderecamento insert failed. Callers compare the result
        ' with True, so that counts as failure.
        Return gravou
    End Function

    ''' <summary>
    ''' Builds the label commands. For a single copy it stores the label in txt_etiqueta_zpl and
    ''' log_etiqueta2, and prints immediately only for reprints; normal printing is done later by
    ''' fn_btn_sim.
    ''' </summary>
    Sub frnEtiqueta()


        Dim exibir = Me.exibir

        gsEnderecoLog = idcoleta
        ' An empty idcoleta means no entry was loaded: the entry is flagged 'N.I 2' and a message
        ' replaces the label.
        If gsEnderecoLog <> "" Then


            Dim sZpl As String
            Dim dat As String
            ' The printed date comes from the MySQL server clock.
            dat = LerNome("dual", " 1 = 1 ", "DATE_FORMAT (concat(sysdate()),'%d/%m/%Y %H:%i:%s')", "S")

            ' ^XA opens the label and ^XZ at the end closes it. Each ^FO x,y places the following
            ' field, and ^CF changes the default font height.
            sZpl = sZpl & "^XA" & vbCrLf
            sZpl = sZpl & "^MTT" & vbCrLf
            sZpl = sZpl & "^MNY" & vbCrLf
            sZpl = sZpl & "^CI28" & vbCrLf
            sZpl = sZpl & "^CF0,150" & vbCrLf
            ' A fixed bitmap placed at 15,330 as a ^GFA graphic field.
            sZpl = sZpl & "^FO15,330^GFA,639,639,9,,::Q03FFC,Q077F,P03DFF,P077FC,P06FFC,P0DFF8,P0IF,J01FF101IF,K0FFD81FFE,J0JFC3FF8,I01FEFFE3FF,I07F3KFE,I0FBKF01FE,001EKF30IF8,0039JFE37IFC,00LFEKFE,00DRF,00BRF8,01SF8,03SFC,07SFC,:0LFEFFBJFE,087JFE7F8JFE," & vbCrLf
            sZpl = sZpl & "007JFE1F83IFE,00FF0FFE0780IFE,00FC07FE01807IF,00F803FE01807IF,00F801FE01807IF,00F800FE01807IF,:00F8007E01807IF,:00F8003E01807IF,:00F8001E01807IF,:00F8I0E01807IF,00F8I0E01807FFE,0078I0601807FFE,0078040601807FFE,0078040201807FFE," & vbCrLf
            sZpl = sZpl & "007806I01807FFC,003806I01807FFC,003807I01807FFC,003C078001807FF8,001C078001807FF8,001C07C001807FF8,001E07C001803FF,I0E07E001803FF,I0F07E0018I0E,I0707F001C001E,I0787F001C001E,I0387F801E003C,I03C7F803E0038,I01C7FC03F0078,I01E7FE03FC07," & vbCrLf
            sZpl = sZpl & "J0F7FF07FF8F,J07NFE,J07NFC,J03NFC,J01NF8,K0NF,K07LFC,K01LF8,L03C007C,,:^FS" & vbCrLf

            sZpl = sZpl & "^CF0,70" & vbCrLf
            sZpl = sZpl & "^FO10,25^FDProduto: " & codprod & "^FS" & vbCrLf
            sZpl = sZpl & "^CF0,33" & vbCrLf

            sZpl = sZpl & "^FO440,25^FDData: " & dat & " ^FS" & vbCrLf


            sZpl = sZpl & "^CF0,70" & vbCrLf


            ' Accented letters are replaced with plain ones before printing.
            Dim Temp As Object = pf_RemoverAcentos(vDescricaoProduto)
            Dim lsParte1 = ""
            Dim lsParte2 = ""
            ' Descriptions over 25 characters are wrapped at spaces into lines of about 25
            ' characters, and only the first two lines are printed. E.g. "PARAFUSO SEXTAVADO ACO
            ' INOX 10MM" (32 characters) gives "PARAFUSO SEXTAVADO ACO " and "INOX 10MM ".
            If Len(Temp) > 25 Then ' SE A DESCRICAO TIVER MAIS DO QUE 25 CARACTERES
                Dim Ary As Object = Split(Temp, " ")       ' CRIA UM VETOR PARA ARMAZENAR AS DESCRICOES UMA EM CADA POSICAO ATRAVES DO METODO SPLIT
                ' The upper bound is Int(length / 25) + 1, e.g. 32 characters give indices 0 to 2.
                Dim TxReplic As Object = New Object(Int(Len(Temp) / 25) + 1) {} ' VARIAVEL QUE INFORMA O NUMERO DE POSICOES QUE DEVERA TER TXREPLIC
                Dim i As Integer = 0
                For X As Integer = 0 To UBound(Ary)    ' PERCORRE TODO VETOR DO STRING ORIGINAL
                    ' A word moves to the next line when the current line plus the word and a
                    ' space would reach 25 characters. The test uses the line before the word is
                    ' added, so one word longer than 25 still gets a line of its own.
                    If Len(TxReplic(i) & Ary(X) & " ") >= 25 Then
                        i = i + 1
                    End If     ' INCREMENTA O I PARA REESCREVER EM ALGUMA POSIÇÃO DO TXREPLIC
                    TxReplic(i) = TxReplic(i) & Ary(X) & " " ' VARIAVEL TXREP RECEBE LETRA OU PONTUAÇÃO +1 ESPAÇO ( GERANRA A STRING )
                Next
                lsParte1 = TxReplic(0)
                lsParte2 = TxReplic(1)
            Else
                lsParte1 = Temp
                lsParte2 = ""
            End If

            'ETIQUETA ZEBRA
            sZpl = sZpl & "^CF0,60" & vbCrLf
            sZpl = sZpl & "^FO10,95^FD" & lsParte1 & "^FS" & vbCrLf

            sZpl = sZpl & "^FO60,155^FD" & lsParte2 & "^FS" & vbCrLf

            'verifica tipo de etiqueta padrão 1 ou 3
            Dim idClassificacao As Object = LerNome("comprasext.pedido", "numero = " & idcoleta, "id_classificacao", "N")
            Dim nLeituraEtq = "1"
            ' A config value of "1" or "2" picks the barcode layout. Any other value, including ""
            ' when the row is missing, prints no classification and no barcode.
            nLeituraEtq = LerNome("ellenia.tbt_config", "nome = 'TIPO_LEITURA_ETQ_LOGISTICA'", "valor", "S")
            Dim nNomeClassificação = LerNome("ellenia.tbt_classificacao", "ellenia.tbt_classificacao.id = " & idClassificacao, "ellenia.tbt_classificacao.nome", "S")


            If idClassificacao = 0 Then '"Verificar ETIQUETA
                idClassificacao = 3
            End If
            ' Classes 1 and 3 print plain text. Classes 2 and 4 add ^LRY reversed boxes, so the
            ' address and classification print inverted. Other ids print neither.
            If idClassificacao = 1 Or idClassificacao = 3 Then '"Verificar ETIQUETA
                If exibir = "E" Then
                    sZpl = sZpl & "^CF0,25" & vbCrLf
                    sZpl = sZpl & "^FO30,210^FD  Dep            Rua               Predio           Nivel           Apto^FS" & vbCrLf
                    sZpl = sZpl & "^CF0,75" & vbCrLf
                    sZpl = sZpl & "^FO30,230^FD" & lsEndereco & "^FS" & vbCrLf
                ElseIf exibir = "A" Then
                    sZpl = sZpl & "^CF0,25" & vbCrLf
                    sZpl = sZpl & "^FO30,210^FD Area^FS" & vbCrLf
                    sZpl = sZpl & "^CF0,75" & vbCrLf
                    sZpl = sZpl & "^FO30,230^FD" & lsArea & "^FS" & vbCrLf
                End If
                If nLeituraEtq = "1" Then
                    sZpl = sZpl & "^CF0,60" & vbCrLf
                    sZpl = sZpl & "^FO430,350^FDClas.:" & nNomeClassificação & "^FS" & vbCrLf
                ElseIf nLeituraEtq = "2" Then
                    sZpl = sZpl & "^CF0,60" & vbCrLf
                    sZpl = sZpl & "^FO85,350^FD" & nNomeClassificação & "^FS" & vbCrLf
                End If
            ElseIf idClassificacao = 2 Or idClassificacao = 4 Then
                If nLeituraEtq = "1" Then
                    sZpl = sZpl & "^LRY" & vbCrLf
                    sZpl = sZpl & "^FO20,205" & vbCrLf
                    sZpl = sZpl & "^GB780,120,120,300^FS" & vbCrLf
                ElseIf nLeituraEtq = "2" Then
                    sZpl = sZpl & "^LRY" & vbCrLf
                    sZpl = sZpl & "^FO20,205" & vbCrLf
                    sZpl = sZpl & "^GB720,90,90,300^FS" & vbCrLf
                End If
                If exibir = "E" Then
                    sZpl = sZpl & "^CF0,25" & vbCrLf
                    sZpl = sZpl & "^FO30,210^FD  Dep            Rua               Predio           Nivel           Apto^FS" & vbCrLf
                    sZpl = sZpl & "^CF0,75" & vbCrLf
                    sZpl = sZpl & "^FO30,235^FD" & lsEndereco & "^FS" & vbCrLf
                ElseIf exibir = "A" Then
                    sZpl = sZpl & "^CF0,25" & vbCrLf
                    sZpl = sZpl & "^FO30,210^FD Area^FS" & vbCrLf
                    sZpl = sZpl & "^CF0,75" & vbCrLf
                    sZpl = sZpl & "^FO30,235^FD" & lsArea & "^FS" & vbCrLf
                End If
                sZpl = sZpl & "^CF0,60"
                If nLeituraEtq = "1" Then
                    sZpl = sZpl & "^FO425,325" & vbCrLf
                    sZpl = sZpl & "^GB380,60,80,260^FS" & vbCrLf
                    sZpl = sZpl & "^FO430,350^FDClas.:" & nNomeClassificação & "^FS" & vbCrLf
                ElseIf nLeituraEtq = "2" Then
                    sZpl = sZpl & "^FO20,295" & vbCrLf
                    sZpl = sZpl & "^GB560,110,110,260^FS" & vbCrLf
                    sZpl = sZpl & "^FO85,350^FD" & nNomeClassificação & "^FS" & vbCrLf
                End If
            End If

            ' NUNOTA of the note with CODTIPOPER 2098 whose NUMPEDIDO2 matches idcoleta. It is 0
            ' when there is none, which pads to "0000000".
            Dim lsIdCodigoBarra = LerNomeSK("TGFCAB INNER JOIN TGFITE ON (TGFCAB.NUNOTA = TGFITE.NUNOTA)", " TGFCAB.CODTIPOPER = 2098 AND TGFITE.NUMPEDIDO2 LIKE '" & idcoleta & "'", "TGFITE.NUNOTA", "N")
            ' id of the entry row for this coleta and product whose last five seqcoleta characters
            ' equal vseqcoleta.
            Dim lsIdColeta = LerNome("fentania.entrada_ws", "idcoleta = " & idcoleta & " and codprod = " & codprod & " and right(seqcoleta,5) = " & vseqcoleta, "id", "N")

            Dim lsBarra As String

            If nLeituraEtq = "1" Then
                ' ^BY2 sets the bar width, and ^BC draws a linear barcode 70 dots high with its
                ' text printed below.
                sZpl = sZpl & "^FO105,330^BY2" & vbCrLf
                sZpl = sZpl & "^BCN,70,Y,N,,U" & vbCrLf
                Dim lsverifica As Boolean = False
                ' 21 digits: "4", the note padded to 7, the sequence to 8 and the entry id to 5.
                ' E.g. 12, "7" and 3 give "400000120000000700003", whose check digit is 7. Longer
                ' parts are not cut, which makes the code longer than 21 and the check digit "0".
                lsBarra = "4" & lsIdCodigoBarra.PadLeft(7, "0") & vseqcoleta.PadLeft(8, "0") & lsIdColeta.PadLeft(5, "0")

                sZpl = sZpl & "^FD" & lsBarra & fs_Calc_DVPALLET(lsBarra) & "^FS" & vbCrLf
            ElseIf nLeituraEtq = "2" Then
                Dim lsverifica As Boolean = False
                Try

                    lsBarra = "4" & lsIdCodigoBarra.PadLeft(7, "0") & vseqcoleta.PadLeft(8, "0") & lsIdColeta.PadLeft(5, "0")
                Catch ex As Exception
                    file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Log" & NomeArquivo & ".txt", True)
                    file.WriteLine("erro ao compor lsBarra: " & lsBarra & "Coleta: " & idcoleta & " - " & Now)
                    file.Close()
                End Try


                ' Layout 2 prints the code as rotated text at 750,190 and as a ^BQN QR code at
                ' 590,290.
                sZpl = sZpl & "^FO750,190^ADR,6,10" & vbCrLf
                sZpl = sZpl & "^FD" & lsBarra & fs_Calc_DVPALLET(lsBarra) & "^FS" & vbCrLf
                sZpl = sZpl & "^CF0,30" & vbCrLf
                sZpl = sZpl & "^FO590,290" & vbCrLf
                sZpl = sZpl & "^BQN,7,7" & vbCrLf
                sZpl = sZpl & "^FD  " & lsBarra & fs_Calc_DVPALLET(lsBarra) & "^FS" & vbCrLf
            End If

            sZpl = sZpl & "^CF0,40" & vbCrLf
            ' The partner name and the operator name are cut to 25 characters; the operator name
            ' prints rotated along the right edge.
            sZpl = sZpl & "^FO20,420^FD" & Mid(vDescricaoParceiro, 1, 25) & "^FS" & vbCrLf

            sZpl = sZpl & "^FO775,190^ADR,6,10" & vbCrLf
            sZpl = sZpl & "^FD" & Mid(nomeoperador, 1, 25) & "^FS" & vbCrLf

            ' A copy count below 1, including non-numeric text, is set to 1.
            If Val(txtCopias.Text) < 1 Then
                txtCopias.Text = 1
            End If

            ' ^PQ sets how many copies the printer produces.
            sZpl = sZpl & "^PQ" & Val(txtCopias.Text) & ",0,0,Y" & vbCrLf
            sZpl = sZpl & "^XZ" & vbCrLf

            ' Only a single copy stores the label and, for reprints, prints it. With more copies
            ' the form shows a message and flags the entry 'N.I 1'.
            If Val(txtCopias.Text) = 1 Then
                fn_gravar_etiqueta(idcoleta, vseqcoleta, sZpl)
                txt_etiqueta_zpl.Text = sZpl

                If Reimpressao = "S" Then
                    imprimir(sZpl)
                    fnUpdateReimpressao(idcoleta, vseqcoleta)
                End If

            Else
                MsgBox(Val(txtCopias.Text) & " Etiquetas enviadas para a Impressora.")
                fnUpdateidcoleta_erro(idcoleta, vseqcoleta, "N.I 1", "Impressão")
            End If

        Else
            fnUpdateidcoleta_erro(idcoleta, vseqcoleta, "N.I 2", "Impressão")
            MsgBox("Produto não possui endereço." & vbCrLf & "Favor verificar o endereço logistico." & vbCrLf & "Etiqueta não será impressa.")
        End If


    End Sub

    ''' <summary>
    ''' Writes the label into impressao\carregamentos\&lt;idcoleta+sequence&gt;\ as a text file,
    ''' then copies it over caminhoimpressora. Whatever that path names, a printer share by default,
    ''' receives the raw label commands.
    ''' </summary>
    Function imprimir(comando As String)

        Dim idnomeArquivo As String = idcoleta + vseqcoleta
        If System.IO.Directory.Exists(Application.StartupPath & "\impressao\carregamentos\" & idnomeArquivo) Then

        Else
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\impressao\carregamentos\" & idnomeArquivo)

        End If


        Dim arquivo_txt As String = Application.StartupPath & "\impressao\carregamentos\" & idnomeArquivo & "\" & idnomeArquivo & ".txt"

        Dim stopwatch = System.Diagnostics.Stopwatch.StartNew()


        ' File.Delete does not throw for a missing file. Because the writer below appends, this
        ' delete is what keeps only the current label in the file.
        System.IO.File.Delete(arquivo_txt)

        Using writer As New System.IO.StreamWriter(
                    arquivo_txt, True)

            writer.WriteLine(comando)

        End Using

        System.IO.File.Copy(arquivo_txt, caminhoimpressora, True)

        stopwatch.Stop()

        Application.DoEvents()

        comando = ""

    End Function

    ''' <summary>
    ''' Returns, as text, the last address the resolver lists for the local host name, which may be
    ''' IPv4 or IPv6, or "" when the list is empty.
    ''' </summary>
    Function BuscaIP()
        Dim strHostName As String
        Dim IPHE As System.Net.IPHostEntry

        Dim HostIPAdd As System.Net.IPAddress
        strHostName = System.Net.Dns.GetHostName()

        IPHE = System.Net.Dns.GetHostEntry(strHostName)

        Dim lipaddress = ""
        For Each HostIPAdd In IPHE.AddressList
            lipaddress = HostIPAdd.ToString


        Next
        Return lipaddress
    End Function

    ''' <summary>
    ''' Fallback record: an enderecamento row with zero coordinates and endereco "-1", so the pallet
    ''' is logged without a storage address. The function returns True in every case, including a
    ''' failed insert.
    ''' </summary>
    Function alocar_sem_endereco(codprod1 As String, quantidade1 As String)

        Dim enderecosaida = "-1"
        file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Log" & NomeArquivo & ".txt", True)
        file.WriteLine("Endereco não encontrado: " & enderecosaida & "Coleta: " & idcoleta & " - " & Now)
        file.Close()

        Dim lscriterio
        Try

            lscriterio = String.Format("insert into fentania.{0} (codprod, rua, predio, nivel, apto, qt, numcoleta, endereco, data) 
                    values (@codprod,'0','0','0','0',@qt,@numcoleta,@endereco, sysdate())", tabela_enderecamento)

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(lscriterio, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", If(codprod1, ""))
            comandoMySQl.Parameters.AddWithValue("@qt", If(quantidade1, ""))
            comandoMySQl.Parameters.AddWithValue("@numcoleta", If(idcoleta, ""))
            comandoMySQl.Parameters.AddWithValue("@endereco", enderecosaida)
            conexaoMySql.Close()

            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            alocado = True

        Catch ex As Exception

            TextBox1.Text = 12
            TextBox1.Refresh()

            Gravar_log("Erro12", ex.ToString)
            If myTrans IsNot Nothing Then myTrans.Rollback()

        End Try

        Return True

    End Function
    ''' <summary>
    ''' Progress trail in log_enderecamento keyed by etiquetalog, which is the IP address in
    ''' verificaregistro and the barcode text in enderecar. A failure opens a message box with the
    ''' exception, and the unattended run waits until someone dismisses it.
    ''' </summary>
    Sub criar_log_evolucao(etiquetalog As String, tipo As String)
        Dim criterio
        Try
            criterio = "INSERT INTO fentania.log_enderecamento
                                    (etiquetalog,
                                    dhregistro,
                                    tipo) values (@etiquetalog,sysdate(),@tipo)
                                    "

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(criterio, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@etiquetalog", If(etiquetalog, ""))
            comandoMySQl.Parameters.AddWithValue("@tipo", If(tipo, ""))
            conexaoMySql.Close()

            conexaoMySql.Open()

            leitorDataReader = comandoMySQl.ExecuteReader()

        Catch ex As Exception
            TextBox1.Text = 18 & " " & criterio
            MsgBox("erro " & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Single-value lookup in the OLE DB database: SELECT field FROM table WHERE criterion,
    ''' returning the first column of the last row. Empty results become 0 for "N", "_//_" for "D"
    ''' and "" otherwise.
    ''' </summary>
    Public Function LerNomeSK(ByVal sNomeTabela As String, ByVal sCriterio As String, ByVal sCampoRetorno As String, ByVal sTipo As String, Optional ByVal sAlias As String = "") As String
        Dim conta As Short

        Dim cDataAdapter As New OleDb.OleDbDataAdapter
        Dim cDataSet As New DataSet
        Dim cDataTable As DataTable
        Dim sRetorno As String
        Dim sSQL As String


        ' Returns "" when the first "=" is the last character, e.g. "CODPROD=". "CODPROD = " with
        ' a trailing space does not pass this test.
        If InStr(sCriterio, "=") = Len(sCriterio) Then
            LerNomeSK = ""
            Exit Function
        End If
        sRetorno = ""
        ' The table name is lowercased. The criterion is used as given, so it must be valid SQL
        ' with any text literals already quoted.
        sSQL = "SELECT " & sCampoRetorno & " FROM " & StrConv(sNomeTabela, vbLowerCase) & " Where " & sCriterio
        ' From this point, errors do not reach the caller: execution moves to the next statement,
        ' and the default for sTipo is returned when nothing was read.
        On Error Resume Next
        ' Opens a new connection on every call.
        Abre_ConexaoSK()
        cDataAdapter.SelectCommand = New OleDb.OleDbCommand(sSQL, DbConnection)

        cDataAdapter.Fill(cDataSet)
        cDataTable = cDataSet.Tables(0)
        For conta = 0 To cDataTable.Rows.Count - 1
            sRetorno = cDataTable.Rows(conta).Item(0)
        Next
        cDataTable.Clear()

        If sTipo Is Nothing Then sTipo = ""
        If sRetorno = "" Or sRetorno Is Nothing Then
            If sTipo = "N" Then
                sRetorno = 0
            ElseIf sTipo = "D" Then
                sRetorno = "_//_"
            Else
                sRetorno = ""
            End If
        End If

        LerNomeSK = sRetorno
    End Function

    ''' <summary>
    ''' Builds a SQLOLEDB connection string with Data Source from INI section SERVIDOR, key SK, and
    ''' a 30-second timeout. The attempt and its result are written to the day's log, and success is
    ''' returned as a Boolean.
    ''' </summary>
    Function Abre_ConexaoSK() As Boolean
        Dim BdDataTable As New DataTable
        Dim DataTable As New DataTable
        Dim sConexao As String = "Provider=SQLOLEDB.1;" _
                               & "Persist Security Info=False;" _
                               & "User ID=<user>;PWD=<password>;" _
                               & "Initial Catalog=SANKHYA_PROD;" _
                               & "Data Source=" & ipBancoSankhya _
                               & ";Connect Timeout=30"

        Gravar_log("Log" & NomeArquivo, "Conectando banco SK")
        Try
            DbConnection = New OleDbConnection(sConexao)

            If DbConnection.State = ConnectionState.Closed Then
                DbConnection.Open()
            End If
            Gravar_log("Log" & NomeArquivo, "Conectando banco SK com sucesso")

            Return True
        Catch ex As Exception
            Gravar_log("Log" & NomeArquivo, "Erro conexao SK" & ex.ToString)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Replaces each letter of the first string with the letter at the same index in the second.
    ''' Both strings hold 46 characters, so the pairs line up; characters not in the list pass
    ''' through unchanged.
    ''' </summary>
    Shared Function pf_RemoverAcentos(ByVal Texto As String) As String

        Dim TextoComAcento As String = "ÄÅÁÂÀÃäáâàãÉÊËÈéêëèÍÎÏÌíîïìÖÓÔÒÕöóôòõÜÚÛüúûùÇç"

        Dim TextoSemAcento As String = "AAAAAAaaaaaEEEEeeeeIIIIiiiiOOOOOoooooUUUuuuuCc"

        For X As Integer = 0 To TextoComAcento.Length - 1
            Texto = Texto.Replace(TextoComAcento(X).ToString, TextoSemAcento(X).ToString)
        Next
        Return Texto

    End Function

    ''' <summary>
    ''' Same contract as LerNomeSK, but on MySQL through the shared form fields. It has no error
    ''' handler, so a query failure propagates to callers such as Gravar_log and frnEtiqueta.
    ''' </summary>
    Function LerNome(ByVal sNomeTabela As String, ByVal sCriterio As String, ByVal sCampoRetorno As String, ByVal sTipo As String, Optional ByVal sAlias As String = "") As String
        Dim sRetorno As String
        Dim sSQL As String


        If InStr(sCriterio, "=") = Len(sCriterio) Then
            LerNome = ""
            Exit Function
        End If
        sRetorno = ""
        sSQL = "SELECT " & sCampoRetorno & " FROM " & StrConv(sNomeTabela, vbLowerCase) & " Where " & sCriterio

        conexaoMySql = New MySqlConnection(stringConexao)
        comandoMySQl = New MySqlCommand(sSQL, conexaoMySql)
        conexaoMySql.Open()
        leitorDataReader = comandoMySQl.ExecuteReader()

        While leitorDataReader.Read()
            sRetorno = leitorDataReader(0)
        End While
        leitorDataReader.Close()
        If sTipo Is Nothing Then sTipo = ""
        If sRetorno = "" Or sRetorno Is Nothing Then
            If sTipo = "N" Then
                sRetorno = 0
            ElseIf sTipo = "D" Then
                sRetorno = "_//_"
            Else
                sRetorno = ""
            End If
        End If

        LerNome = sRetorno

    End Function

    ''' <summary>
    ''' Mod-10 check digit over exactly 21 digits. Digits in odd positions (1st, 3rd, up to the
    ''' 21st) weigh 3, digits in even positions weigh 1, and the result is what lifts the sum to the
    ''' next multiple of 10. Any other input returns "0".
    ''' </summary>
    Public Function fs_Calc_DVPALLET(ByVal strCod As String) As String

        Dim iPeso As Integer
        Dim iPart As Integer
        Dim iTot As Integer
        Dim iResDiv As Integer
        Dim iRes As Integer
        Dim i As Integer

        If Len(strCod) <> 21 Or IsNumeric(strCod) = False Or strCod = "" Or strCod Is Nothing Then
            fs_Calc_DVPALLET = 0
            Exit Function
        End If

        'PASSO 1
        Dim par As Integer = 0
        Dim impar As Integer = 0

        ' For "400000120000000700003", the even positions sum to 9 and the odd positions to 8. 8 ×
        ' 3 + 9 = 33, so the digit is 7; a sum of 40 gives 0.
        For i = 2 To 20 Step 2
            par = CInt(Mid(strCod, i, 1))
            iPeso = iPeso + par
        Next

        For i = 1 To 21 Step 2
            impar = CInt(Mid(strCod, i, 1))
            iPart = iPart + impar
        Next

        'PASSO 2
        iPart = iPart * 3

        iTot = iPeso + iPart
        iResDiv = iTot

        Do Until iResDiv Mod 10 = 0
            iResDiv = iResDiv + 1
            iRes = iRes + 1
        Loop

        fs_Calc_DVPALLET = iRes

    End Function

    ''' <summary>
    ''' Subtracts one second from Label18's time text on each tick and disposes the form at
    ''' 00:00:00. Text that does not parse as a time is left unchanged.
    ''' </summary>
    Sub funcoes_timer()
        If Label18.Text = "00:00:00" Then

            Me.Dispose()
        End If
        Try
            Label18.Text = FormatDateTime(DateAdd(DateInterval.Second, -1, DateTime.Parse(Label18.Text)), DateFormat.LongTime)
        Catch ex As Exception

        End Try


    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        funcoes_timer()
    End Sub
    ''' <summary>
    ''' Opens cnSankhya with gsBancoSK and gsSankhyaServerDB when it is not already open, and logs
    ''' when it is still closed after Open.
    ''' </summary>
    Public Sub teste()
        Dim BdDataTable As New DataTable
        Dim DataTable As New DataTable

        'Abre a conexão com o Banco de Dados do Sankhya

        If cnSankhya.State <> ConnectionState.Open Then

            cnSankhya.ConnectionString = "Provider=SQLOLEDB.1;" _
                                       & "Persist Security Info=False;" _
                                       & "User ID=<user>;PWD=<password>;" _
                                       & "Initial Catalog=" & gsBancoSK _
                                       & ";Data Source=" & gsSankhyaServerDB _
                                       & ";Connect Timeout=30"

            cnSankhya.Open()


            If cnSankhya.State = ConnectionState.Closed Then

                Gravar_log("Con", "Não foi possível estabelecer conexão com o Banco de Dados Sankhya no servidor de dados:SANKHYA_PROD. Reiniciando Aplicação...")

                Exit Sub
            End If
        End If

        On Error GoTo Erro_conexao
        Exit Sub

' When reached with this error number, the handler switches Data Source to gsSankhyaServerDB2, and
' Resume retries the statement that failed. Any other error continues at the next statement.
Erro_conexao:
        If Err.Number = -2147467259 Then
            cnSankhya.ConnectionString = "Provider=SQLOLEDB.1;" _
                                       & "Persist Security Info=False;" _
                                       & "User ID=<user>;PWD=<password>;" _
                                       & "Initial Catalog=" & gsBancoSK _
                                       & ";Data Source=" & gsSankhyaServerDB2 _
                                       & ";Connect Timeout=30"

            Gravar_log("Con", "Alterando conexão servidor de [" & gsSankhyaServerDB & "] para [" & gsSankhyaServerDB2 & "]  Banco de Dados Sankhya no servidor de dados:" & gsBancoSK & ". Reiniciando Aplicação...")

            Resume
        Else
            Resume Next
        End If

    End Sub

End Class
