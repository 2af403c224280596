Imports MySql.Data.MySqlClient
Imports System.Configuration

Public Class FrmLogin
    ''' <summary>
    ''' Untyped public fields. On a successful match logar sets var_cdusur, var_usuario and
    ''' var_logado. None of the other fields are assigned anywhere in this class.
    ''' </summary>
    Public var_logado
    Public var_licenciado
    Public var_cdusur
    Public var_usuario
    Public var_tipo_usuario
    Public var_quantidade
    Public var_cupom
    Public usu
    Public psw
    Public departamento
    ''' <summary>
    ''' Both settings are read when the form is constructed. The "TipoBanco" entry is never used to
    ''' connect; logar splices its text into the second query as the schema that holds the usuario
    ''' table.
    ''' </summary>
    Private stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Private stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    ''' <summary>
    ''' These are shared by textBoxUsuario_KeyUp and logar. Each query creates a new connection and
    ''' command and overwrites these fields.
    ''' </summary>
    Private conexaoMySql As MySqlConnection
    Private comandoMySQl As MySqlCommand
    Private leitorDataReader As MySqlDataReader
    Dim bEncontrouProduto As Boolean
    ''' <summary>
    ''' The Enter and Leave handlers of both boxes turn the focused box Beige and set it back to
    ''' White when focus leaves.
    ''' </summary>
    Private Sub textBoxUsuario_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles textBoxUsuario.Leave
        textBoxUsuario.BackColor = Color.White

    End Sub

    Private Sub textBoxSenha_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles textBoxSenha.Enter
        textBoxSenha.BackColor = Color.Beige
    End Sub

    Private Sub textBoxSenha_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles textBoxSenha.Leave
        textBoxSenha.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Runs on every key release in the user box. It looks up the name for the typed id and shows
    ''' it in lbl_nome, or clears the label when no row matches.
    ''' </summary>
    Private Sub textBoxUsuario_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles textBoxUsuario.KeyUp
        Dim strSql As String
        Dim contador As Decimal
        Dim nome

        strSql = "SELECT nome
                                    FROM ellenia.tbt_usuario
                                    WHERE  ellenia.tbt_usuario.id = @id"
        contador = 0
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(strSql, conexaoMySql)
            ' The leading "0" means an empty box sends "0" instead of an empty value. For example,
            ' typing 12 sends "012".
            comandoMySQl.Parameters.AddWithValue("@id", "0" & textBoxUsuario.Text)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            ' If several rows came back, the label would end up showing the last name read.
            While leitorDataReader.Read()
                contador = contador + 1
                nome = leitorDataReader("nome")
                lbl_nome.Text = nome
                lbl_nome.Refresh()
            End While
            If contador = 0 Then
                lbl_nome.Text = ""
                lbl_nome.Refresh()

            End If

        Catch ex As Exception
            ' Any failure in the lookup, such as a connection error, closes the login form.
            Me.Close()
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()

            conexaoMySql.Close()
        End Try
    End Sub

    Private Sub textBoxUsuario_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles textBoxUsuario.Enter
        textBoxUsuario.BackColor = Color.Beige
    End Sub

    ''' <summary>
    ''' Dispose releases the form and its controls, not just hides it.
    ''' </summary>
    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancelar.Click
        Me.Dispose()
    End Sub

    Private Sub textBoxSenha_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles textBoxSenha.KeyPress

        ' Enter in the password box goes straight to logar. Unlike btnLogar_Click, nothing here
        ' checks for an empty user box; logar only checks the password.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            logar()

        End If
    End Sub

    ''' <summary>
    ''' Lets through only digits and control keys, such as backspace and Enter.
    ''' </summary>
    Private Sub textBoxUsuario_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles textBoxUsuario.KeyPress

        'não pode digitar letra

        If Not (Char.IsDigit(e.KeyChar)) _
                AndAlso (Not Char.IsControl(e.KeyChar)) Then ' deixa usar delete e backspace
            e.Handled = True

        End If
        ' Enter is a control character, so it passes the check above. Here it is swallowed and
        ' moves focus to the password box.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            textBoxSenha.Focus()
        End If

    End Sub

    Private Sub FrmLogin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Each label is made a child of pictureBox1, so Transparent shows the picture behind it
        ' rather than the form background.
        Me.lbl_usuario.Parent = Me
        Me.lbl_usuario.BackColor = Color.Transparent
        Me.lbl_usuario.Parent = Me.pictureBox1
        Me.lbl_usuario.BackColor = Color.Transparent

        Me.lbl_senha.Parent = Me
        Me.lbl_senha.BackColor = Color.Transparent
        Me.lbl_senha.Parent = Me.pictureBox1
        Me.lbl_senha.BackColor = Color.Transparent

        Me.lbl_login_versao_sistema.Parent = Me
        Me.lbl_login_versao_sistema.BackColor = Color.Transparent
        Me.lbl_login_versao_sistema.Parent = Me.pictureBox1
        Me.lbl_login_versao_sistema.BackColor = Color.Transparent
        Me.lbl_login_versao_sistema.Text = "Versão: " & My.Application.Info.Version.ToString
        Me.lbl_nome.ResetText()

    End Sub

    Private Sub btnLogar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogar.Click
        If (textBoxUsuario.Text) = "" Then
            MessageBox.Show("favor entrar com seu usuario")
            Exit Sub
        End If

        logar()

    End Sub
    ''' <summary>
    ''' Logs in in two steps. First it reads id_sglinear for the typed id among users with
    ''' utiliza_wms = 1. That value then picks which password query runs.
    ''' </summary>
    Private Sub logar()

        Cursor = Cursors.WaitCursor


        Dim strSql As String
        Dim strsql2, tipoBanco
        Dim senhaConsulta As String
        If textBoxSenha.Text.Trim.Length = 0 Then
            MsgBox("Atenção favor informar a senha", vbCritical, "Falta sua senha")
            Cursor = Cursors.Default
            Exit Sub
        End If

        'trata quando for usuario do linear busca do linear.
        strSql = "select ellenia.tbt_usuario.id_sglinear, ellenia.tbt_usuario.id,ellenia.tbt_usuario.nome,ellenia.tbt_usuario.empresa from ellenia.tbt_usuario where ellenia.tbt_usuario.id = upper(@id) and ellenia.tbt_usuario.utiliza_wms = 1"

        ' Stays Nothing when no row is read or the first query fails.
        Dim id_sglinear_wms

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(strSql, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@id", textBoxUsuario.Text)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            While leitorDataReader.Read()
                id_sglinear_wms = leitorDataReader("id_sglinear")
            End While
        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()

            conexaoMySql.Dispose()
            ' Empties every pooled connection, not only this one, after each query.
            MySql.Data.MySqlClient.MySqlConnection.ClearAllPools()
        End Try

        tipoBanco = stringTipoBanco
        ' A Nothing value compares equal to 0, so an unknown user goes to Case Else.
        Select Case id_sglinear_wms


            ' For a nonzero id_sglinear, the password is checked against us_senha in the
            ' tipoBanco.usuario row whose us_cod equals id_sglinear. That row must also have ativo
            ' = 1. The typed password is transformed by gf_Senha_Linear before the comparison.
            Case Is <> 0
                strsql2 = "Select ElleNia.tbt_usuario.id ,ellenia.tbt_usuario.nome
                    FROM 
	                    " & tipoBanco & ".usuario 
	                    INNER JOIN ellenia.tbt_usuario ON (" & tipoBanco & ".usuario.us_cod =ellenia.tbt_usuario.id_sglinear )
                    WHERE 
	                    ellenia.tbt_usuario.id = @id 
	                    AND " & tipoBanco & ".usuario.us_senha = @senha
	                    and " & tipoBanco & ".usuario.ativo = 1 and ellenia.tbt_usuario.utiliza_wms =1 "
                senhaConsulta = gf_Senha_Linear(textBoxSenha.Text)
            ' Otherwise the typed password is compared as-is with tbt_usuario.senha, and the user
            ' must be active and have utiliza_wms = 1.
            Case Else
                strsql2 = "select ellenia.tbt_usuario.id,ellenia.tbt_usuario.nome,ellenia.tbt_usuario.empresa from ellenia.tbt_usuario where ellenia.tbt_usuario.id = @id and ellenia.tbt_usuario.senha = @senha and ellenia.tbt_usuario.utiliza_wms =1 and ellenia.tbt_usuario.ativo=1"
                senhaConsulta = textBoxSenha.Text

        End Select

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(strsql2, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@id", textBoxUsuario.Text)
            comandoMySQl.Parameters.AddWithValue("@senha", senhaConsulta)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            ' Each matching row stores the id and name and marks the session as logged in with
            ' "S".
            While leitorDataReader.Read()
                var_cdusur = leitorDataReader("ID")
                var_usuario = leitorDataReader("NOME")
                var_logado = "S"
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()

            conexaoMySql.Close()


            MySql.Data.MySqlClient.MySqlConnection.ClearAllPools()
            ' var_logado is never reset in logar, so once it holds "S" every later call counts as
            ' logged in.
            If var_logado = "S" Then

                Me.Cursor = System.Windows.Forms.Cursors.Default
                ' The form is hidden, not closed, so its public fields keep their values after
                ' FrmMenuPrincipal opens.
                Me.Hide()

                FrmMenuPrincipal.Show()

            Else
                MsgBox("Usuario não encontrado", vbCritical, "Atenção")
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
        End Try


        '**************************************************
        'função para criptografar senha 
        '**************************************************
    End Sub
    ''' <summary>
    ''' Adds 71 to the character code of each character, walking the string with 1-based Mid. For
    ''' example, "1" (code 49) becomes code 120, which is "x". An empty string returns an empty
    ''' string.
    ''' </summary>
    Public Function gf_Senha_Linear(ByVal lsPWD As String) As String
        Dim lsResult As String = ""
        Dim lsConta As Integer
        For lsConta = 1 To Len(lsPWD)
            lsResult = lsResult & Chr(Asc(Mid(lsPWD, lsConta, 1)) + 71)
        Next
        Return (lsResult)

    End Function

End Class
