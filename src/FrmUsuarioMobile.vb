Imports System.Data.OleDb
Imports System.Configuration
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography


Public Class FrmUsuarioMobile
    '---VARIAVES OCULTAS===©
    Private stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Private stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Private sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString
    'Private variavel global para conexao com bd
    Private conexaoMySql As MySqlConnection
    'Variável global para executar comandos
    Private comandoMySQl As MySqlCommand
    'Variável de leitura de dados do BD
    Private leitorDataReader As MySqlDataReader

    'Criando um gerador de numeros pseudo-randomico
    Dim RNG As RNGCryptoServiceProvider = New RNGCryptoServiceProvider
    'Criando um Array de 2 bytes para gerar o numero 
    Dim buffer(1) As Byte


    ''' <summary>
    ''' Every input box starts disabled and only opens through btn_novo or a row edit. Reparenting
    ''' the header labels to PBCabecalho lets them draw over the picture box instead of the form.
    ''' </summary>
    Private Sub FrmUsuarioMobile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '---DESABILITANDO TEXTBOXES===
        txt_codoperador.Enabled = False
        txt_senha.Enabled = False
        txt_matricula.Enabled = False
        txt_novo_operador.Enabled = False

        lbl_titulo.Text = "Cadastro de Operador"
        lbl_versao.Text = "2.0.0.1"
        lbl_titulo.Parent = PBCabecalho 'Transparecia para Labels
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho

        ' The logged-in user comes from fields on FrmLogin, so that form must have set var_cdusur
        ' and var_usuario first.
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario
    End Sub

    ''' <summary>
    ''' Reloads every row of fentania.usuario into a DataSet table named customer and binds the grid
    ''' to it. The edit handlers read the cells codoperador, senha, matricula and nome by name, so
    ''' those columns must exist in the table.
    ''' </summary>
    Private Sub btn_carregar_Click(sender As Object, e As EventArgs) Handles btn_carregar.Click
        Funcoes.conexaoMySql1 = New MySqlConnection(stringConexao)
        ' Close on a freshly created connection does nothing; Open is what actually connects the
        ' shared Funcoes.conexaoMySql1.
        Funcoes.conexaoMySql1.Close()
        Funcoes.conexaoMySql1.Open()

        Dim sql1 = "select * from fentania.usuario"
        Dim da1 As New MySqlDataAdapter(sql1, Funcoes.conexaoMySql1)
        Dim ds1 As New DataSet

        da1.Fill(ds1, "customer")
        Funcoes.conexaoMySql1.Close()

        DataGridView1.DataSource = ds1
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()
    End Sub

    ''' <summary>
    ''' Clears the fields for a new operator and pre-fills a random four-digit password, which the
    ''' user may still change before saving.
    ''' </summary>
    Private Sub btn_novo_Click(sender As Object, e As EventArgs) Handles btn_novo.Click
        '---HABILITANDO TEXTBOXES===
        txt_codoperador.Enabled = True
        txt_senha.Enabled = True
        txt_matricula.Enabled = True
        txt_novo_operador.Enabled = True
        txt_codoperador.ResetText()
        txt_novo_operador.ResetText()
        txt_senha.ResetText()
        txt_matricula.ResetText()

        '---GERADOR DE SENHA===
        Dim randomico As Integer
        Do
            ' GetNonZeroBytes fills both bytes with values from 1 to 255.
            RNG.GetNonZeroBytes(buffer)
            ' Builds a 16-bit value as high byte times 256 plus low byte. For example, bytes 3 and
            ' 232 give 768 + 232 = 1000. The loop discards results outside 1000 to 9999 and draws
            ' again, so it only stops when the high byte is between 3 and 39.
            randomico = CInt(buffer(0)) << 8 Or buffer(1)
        Loop Until randomico >= 1000 And randomico <= 9999
        txt_senha.Text = randomico.ToString

        ' lbl_operacao.Text serves as the mode flag that btn_gravar_Click reads to choose between
        ' insert and update.
        lbl_operacao.Text = "Novo"
        txt_novo_operador.Focus()
    End Sub

    ''' <summary>
    ''' Copies the selected grid row into the fields. txt_codoperador stays disabled, so the id used
    ''' by the update's WHERE clause cannot be edited.
    ''' </summary>
    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        lbl_operacao.Text = "Editar"

        txt_codoperador.Text = DataGridView1.CurrentRow.Cells("codoperador").Value.ToString
        txt_senha.Text = DataGridView1.CurrentRow.Cells("senha").Value.ToString
        txt_matricula.Text = DataGridView1.CurrentRow.Cells("matricula").Value.ToString
        txt_novo_operador.Text = DataGridView1.CurrentRow.Cells("nome").Value.ToString


        txt_senha.Enabled = True
        txt_matricula.Enabled = True
        txt_novo_operador.Enabled = True

        txt_matricula.Focus()
    End Sub

    Private Sub btn_gravar_Click(sender As Object, e As EventArgs) Handles btn_gravar.Click
        Dim codoperador = txt_codoperador.Text.Trim
        Dim nomeoperador = txt_novo_operador.Text.Trim
        Dim senhaoperador = txt_senha.Text.Trim
        Dim matriculaoperador = txt_matricula.Text.Trim
        Dim sql1

        ' All three checks use the trimmed text, so input made only of spaces counts as empty.
        If nomeoperador.length = 0 Then
            MsgBox("Não é possivel gravar sem o nome do Operador", MsgBoxStyle.Critical, "Atenção")
            Return
        End If
        If senhaoperador.length = 0 Then
            MsgBox("Não é possivel gravar sem o Senha do Operador", MsgBoxStyle.Critical, "Atenção")
            Return
        End If
        If matriculaoperador.length = 0 Then
            MsgBox("Não é possivel gravar sem o Matricula do Operador", MsgBoxStyle.Critical, "Atenção")
            Return
        End If

        '---NOVO CADASTRO===
        If lbl_operacao.Text = "Novo" Then
            sql1 = "insert into fentania.usuario(matricula, nome, senha) values (@matricula, @nome, @senha)"
        End If

        '---EDITANDO USUARIOS===
        If lbl_operacao.Text = "Editar" Then
            sql1 = "update fentania.usuario set matricula = @matricula, nome = @nome, senha = @senha where id = @id"
        End If

        Dim comandoOleDb As OleDbCommand
        Dim textoSql As String
        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql1, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@matricula", matriculaoperador)
            comandoMySQl.Parameters.AddWithValue("@nome", nomeoperador)
            comandoMySQl.Parameters.AddWithValue("@senha", senhaoperador)
            ' @id is always added; the insert statement has no @id placeholder and simply leaves
            ' it unused.
            comandoMySQl.Parameters.AddWithValue("@id", txt_codoperador.Text)
            conexaoMySql.Close()
            conexaoMySql.Open()

            ' ExecuteReader runs the insert or update itself. The returned reader is kept only so
            ' the Finally block can close it.
            leitorDataReader = comandoMySQl.ExecuteReader

            MsgBox("Gravado com Sucesso", MsgBoxStyle.Information, "Sucesso")
            txt_codoperador.ResetText()
            txt_novo_operador.ResetText()
            txt_senha.ResetText()
            txt_matricula.ResetText()
            ' PerformClick reuses the load handler, so the grid shows the saved row.
            btn_carregar.PerformClick()
            lbl_operacao.Text = "Carregado"

        Catch ex As Exception
            MsgBox(ex.Source & vbNewLine & ex.Message)
        Finally
            ' The reader is closed before its connection.
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            If conexaoMySql IsNot Nothing Then conexaoMySql.Close()
            comandoOleDb = Nothing
            textoSql = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Does the same as the grid double-click, reached from the context menu.
    ''' </summary>
    Private Sub EditarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditarToolStripMenuItem.Click
        lbl_operacao.Text = "Editar"

        txt_codoperador.Text = DataGridView1.CurrentRow.Cells("codoperador").Value.ToString
        txt_senha.Text = DataGridView1.CurrentRow.Cells("senha").Value.ToString
        txt_matricula.Text = DataGridView1.CurrentRow.Cells("matricula").Value.ToString
        txt_novo_operador.Text = DataGridView1.CurrentRow.Cells("nome").Value.ToString


        txt_senha.Enabled = True
        txt_matricula.Enabled = True
        txt_novo_operador.Enabled = True

        txt_matricula.Focus()
    End Sub
End Class
