' Prepares the exit-selection form. On load it fills the header labels, returns every input to its
' idle state and makes sure a settings INI file exists. If the file is missing, it creates it with
' one default entry through the Windows profile-string functions. The shared form fields for
' address, collection number and area are reset together with the controls. In the product-code
' box, both Enter and Tab hand off to carregar_produto.
Imports System.Text
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    Public Sub arquivo_ini()
        Dim arquivoINI As String
        arquivoINI = nomeArquivoINI()
        ' An existing file is left alone, so values already saved in it are kept.
        If IO.File.Exists(arquivoINI) Then
            Exit Sub
        Else
            MsgBox("Será carregado os valores padrão do sistema.")
            ' The defaults are written only when the file is absent, after the user has been told.
            gravaArquivoini()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The folder is created on demand so that a later write always has a directory to go into. The
    ''' same full path is returned on every call.
    ''' </summary>
    Private Function nomeArquivoINI() As String
        Dim arquivo As String
        Dim para As String
        If Not Directory.Exists(Application.StartupPath & "\configuracoes\") Then
            Directory.CreateDirectory(Application.StartupPath & "\configuracoes\")
        Else
        End If
        para = Application.StartupPath
        arquivo = para + "\configuracoes\ParametrosPassacao.ini"
        Return arquivo
    End Function
    Private Sub gravaArquivoini()
        Dim arquivoINI As String
        Dim para As String
        arquivoINI = nomeArquivoINI()
        para = "Passacao"
        ' Only section Passacao, key ImprimirEtiqueta is written, with the value SIM.
        WritePrivateProfileString(para, "ImprimirEtiqueta", "SIM", arquivoINI)
    End Sub

    Private Function LeArquivoINI(ByVal file_name _
          As String, ByVal section_name As String, _
          ByVal key_name As String, _
          ByVal default_value As String) As String
        ' The buffer holds 500 characters, so longer values come back cut short. A missing key or
        ' file yields default_value.
        Dim str_buffer As New StringBuilder(500)
        GetPrivateProfileString(section_name, key_name, _
                                default_value, str_buffer, _
                                500, file_name)
        Return str_buffer.ToString
    End Function

    Private Sub FrmSaidaSelecao_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Saida Processados"
        lbl_versao.Text = "2.0.0.3"
        ' Making the header picture box the labels' parent draws them on top of its image.
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario
        limpar_campos()
        CAPACIDADEPICKING = 99999999
        arquivo_ini()


    End Sub
    Public Sub limpar_campos()
        lbl_descricao.ResetText()
        txt_codprod.ResetText()
        txt_descricao_produto.ResetText()
        txt_qtsaida.ResetText()
        txt_operador.ResetText()
        txt_idendereco_saida.ResetText()
        txt_saldo.ResetText()
        lbloperador.ResetText()
        lbl_tipo_endereco.ResetText()
        lbl_codbarras.ResetText()
        txt_deposito.ResetText()
        ' These are form-level fields. They are cleared so the previous exit's
        ' address and collection number do not carry into the next one.
        EnderecoCompleto = ""
        txt_deposito.Enabled = False
        txt_qtsaida.Enabled = False
        txt_operador.Enabled = False
        Button2.Enabled = False
        txt_codprod.Enabled = True
        txt_codprod.Enabled = False
        pnl_alerta.Visible = False
        Vnumcoleta = ""
        deposito_d = 0
        rua_d = 0
        predio_d = 0
        nivel_d = 0
        apto_d = 0
        txt_tipo_operacao.ResetText()
        ' The operation-type box is the only input left enabled and focused, so each new exit
        ' starts there.
        txt_tipo_operacao.Enabled = True
        txt_tipo_operacao.Focus()
        btn_virtual.Visible = False
        gb_saida.Visible = False
        rb_selecao.Checked = True

        btn_virtual.Visible = True
        nArea = ""

    End Sub


    Private Sub Txt_codprod_KeyDown(sender As Object, e As KeyEventArgs) Handles txt_codprod.KeyDown
        ' Enter and Tab both load the product, and suppressing the key keeps
        ' it from acting on the text box.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            carregar_produto()
        End If
        If e.KeyCode = Keys.Tab Then
            e.SuppressKeyPress = True
            carregar_produto()
        End If
    End Sub

End Class
