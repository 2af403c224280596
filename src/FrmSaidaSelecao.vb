' Partial designer half of a Windows Forms form that holds the form's shared state: MySQL
' connection, command, reader and transaction objects, plus counters and location fields. Settings
' are read from the application's connection-string configuration and an INI file when the form is
' constructed. Win32 profile functions give INI read and write access.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Configuration
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Field initializers run on every construction, before the constructor body. If a named entry
    ''' is missing from the configuration, the lookup yields Nothing and reading ConnectionString
    ''' throws, so the form cannot be created.
    ''' </summary>
    Private stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    ''' <summary>
    ''' The database type and label printer port are stored as connection-string entries, not app
    ''' settings.
    ''' </summary>
    Private stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Private sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    Private conexaoMySql As MySqlConnection
    Private comandoMySQl As MySqlCommand
    Private leitorDataReader As MySqlDataReader
    Private lsComando As String
    Private EnderecoCompleto As String
    Private numtransacao As Integer
    Private myTrans As MySqlTransaction
    Private file As StreamWriter
    Private contador As Decimal
    Private tentativas As Decimal
    Private Vnumcoleta As String
    Private nDeposito, nRua, nPredio, nNivel, nApto, nTipoender, nTipopal, nBloqueio, nSituacao, nCodprod, nQt, nDtval,
        nArea As Object
    Private Necessidade, numerotransacao As Decimal
    Private CAPACIDADEPICKING As Decimal
    Private NovoidEndereco As String

#Region "leitura do arquivo Ini"
    ''' <summary>
    ''' The caller supplies a StringBuilder with capacity nSize. The return value is the number of
    ''' characters copied, excluding the terminating null.
    ''' </summary>
    Private Declare Auto Function GetPrivateProfileString Lib "Kernel32" (ByVal lpAppName As String,
                                                                          ByVal lpKeyName As String,
                                                                          ByVal lpDefault As String,
                                                                          ByVal lpReturnedString As System.Text.StringBuilder,
                                                                          ByVal nSize As Integer,
                                                                          ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' A nonzero return means the value was written.
    ''' </summary>
    Private Declare Auto Function WritePrivateProfileString Lib "Kernel32" (ByVal lpAppName As String,
                                                                            ByVal lpKeyName As String,
                                                                            ByVal lpString As String,
                                                                            ByVal lpFileName As String) As Integer
    Private nome_arquivo_ini As String = nomeArquivoINI()
    Private idcoleta = 0
#End Region

    ''' <summary>
    ''' Field initializers, including the configuration and INI lookups, have already run when
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
