' A startup form that shows fixed labels, waits one second, and then stops the process if another
' copy is already running or if the parameter .INI file is missing next to the executable. When
' the file is missing, a self-closing popup is shown before the process ends. The form also
' creates a "configuracoes" folder and builds a settings path from it, and it declares the Win32
' INI profile functions. The OK button only hides the form.
Imports System.Runtime.InteropServices
Imports MySql.Data.MySqlClient
Imports System.Text
Imports System.IO.FileInfo
Imports System.IO
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Threading
Imports System.Threading.Timer

Public Class FrmSincronizacao

    Public lsTempoConexao As String
    Public LastState As Integer
    Public lsFile As String
    Public gsEmPedido As Boolean
    Public gsSTListaCP As Double
    Public gsSTListaSL As Double
    Const SW_SHOW As Integer = 1
    Public lsSistema, Err_FormLoad As String
    Private file As StreamWriter
    Private nome_arquivo_ini As String = nomeArquivoINI()
    Public gsParametro, gsPathLoja, gsPathNew, gsDataLog, gsComplementoNome As String
    Public lsPkUnExe, lsArquivo, lsPkExe, lsComando As String, lniPausa As Int16
    Public i As Double, lasDirLoja() As String, lsCartao As String, lsArquivoLog As String, lsLinha As String, lsLojaLog As String, lasArquivo() As String

    Public gsSenhaWeb, gsPortaWeb, gsBancoWeb, gsServidorWeb, gsUsuarioWeb, gsBancolocal, gsUsuarioWeb2, gsServidorWeb2, gsBancoWeb2, gsPortaWeb2, gsSenhaWeb2, gsUsuariolocal, gsServidorlocal, gsPortalocal, gsSenhalocal As String
    Public gsTipoServer, gshoraFim, gsHoraInicio, gsTempo, gsVendedor As String

    Public gsUsuarioFTP, gsWebSiteFTP, gsHabilitaFTP, gsPortaFTP, gsSenhaFTP, gsDepura, gsPedNL, gsTelegram As String

    Public lbAtualizaLista As Boolean, gsHoraCorte As String, gsValeLojaAuto As String, gsDiasComprador() As Int16, gsTipoComprador() As Int16, gsCG2Ceagesp As String, gsAddDia As String, gsModoOrigemPed As String, gsListaCeagesp As String, gsSankhyaWS As String, gsServidorSK As String, gsBancoSK As String, gsSessao As String, gsUserID As String, gsCallID As String, gsIgnoraEstoque As String



    ''' <summary>
    ''' Reads one key from an INI section into the StringBuilder, up to nSize characters, and
    ''' returns how many characters were copied; lpDefault is used when the key is absent.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib "Kernel32" _
                              (ByVal lpAppName As String,
                               ByVal lpKeyName As String,
                               ByVal lpDefault As String,
                               ByVal lpReturnedString As System.Text.StringBuilder,
                               ByVal nSize As Int32,
                               ByVal lpFileName As String) As Int32

    Private Declare Auto Function WritePrivateProfileString Lib "Kernel32" _
                          (ByVal lpAppName As String,
                           ByVal lpKeyName As String,
                           ByVal lpString As String,
                           ByVal lpFileName As String) As Int32

    Private Sub FrmSincronizacao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl.Text = "Quitanda Exemplo"
        lblLincenciado.Text = "Licenciado para: Empresa Exemplo S.A."

        ' Sleep passes its String argument to Thread.Sleep, which converts it to milliseconds, so
        ' this pauses for one second.
        Sleep(1000)

        ' End stops the process at once, without running the form's closing events.
        If PrevInstance() Then End
        ' Dir returns "" when the file is not found. The file sits in the executable's folder.
        If Dir(Application.StartupPath & "\" & Application.ProductName & ".INI") = "" Then
            ' PerformClick raises the Click event, so cmdMSGTemp_Click shows the timed popup
            ' before End runs.
            Call cmdMSGTemp.PerformClick()
            End
        End If

        ' IIf adds a backslash only when the folder lacks one, so "C:\App" gives "C:\App\Name.INI"
        ' and "C:\" gives "C:\Name.INI".
        If Dir(My.Application.Info.DirectoryPath & IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\") & My.Application.Info.AssemblyName & ".INI") = "" Then
            ' This calls the handler directly, which shows the same popup as PerformClick does.
            Call cmdMSGTemp_Click(cmdMSGTemp, New System.EventArgs())
            End
        End If

        If Dir(My.Application.Info.DirectoryPath & IIf(Strings.Right(My.Application.Info.DirectoryPath, 1) = "\", "", "\") & My.Application.Info.AssemblyName & ".INI") = "" Then
            MsgBox("Arquivo de parâmetros não encontrado!" & vbCrLf & "Programa será finalizado.", vbCritical, My.Application.Info.AssemblyName)
            End
        End If

    End Sub

    Public Function PrevInstance() As Boolean
        Dim PrcsArray() As System.Diagnostics.Process
        ' The result includes the current process, so one running copy gives an array of length 1.
        PrcsArray = System.Diagnostics.Process.GetProcessesByName(System.Diagnostics.Process.GetCurrentProcess.ProcessName)
        ' UBound is 0 when only this process exists, so True means at least two processes share
        ' the name.
        If UBound(PrcsArray) > 0 Then
            PrevInstance = True
        Else
            PrevInstance = False
        End If
    End Function

    Function Sleep(ByVal tempo As String)
        Threading.Thread.Sleep(tempo)
    End Function

    ''' <summary>
    ''' This runs as a field initializer, when the form is constructed. The folder is created
    ''' under StartupPath, where the returned path points.
    ''' </summary>
    Private Function nomeArquivoINI() As String

        ' The folder is created only when missing. The path returned here is separate from the
        ' .INI files that Load checks.
        If System.IO.Directory.Exists(Application.StartupPath & "\configuracoes\") = False Then
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\configuracoes\")
        End If

        Dim pastaAplicacao As String = Application.StartupPath
        Return pastaAplicacao & "\configuracoes\ConfiguracaoEtiquetasCliente.ini"

    End Function

    Private Sub cmdMSGTemp_Click(sender As Object, e As EventArgs) Handles cmdMSGTemp.Click

        Dim Popup As Object

        Popup = CreateObject("Wscript.Shell")
        ' The second argument makes WScript.Shell close the popup by itself after 4 seconds, and
        ' 16 shows the stop icon, so End in Load follows without waiting for a user click.
        Popup.Popup("Arquivo de parâmetros não encontrado!" & vbCrLf & "Programa será finalizado.", 4, "Alerta", 16)

    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        ' Hide keeps the form instance and its public fields alive, rather than closing the form.
        Me.Hide()
    End Sub
End Class
