' Manages which menu entries a user may open, reading and rewriting the user's rows in the MySQL
' menu_usuario table. On load the form lists users who already have grants. Typing an id in
' txt_operador looks up that user's name, and the load button fills the menu grid with each menu
' marked 'Sim' or 'Não' for that id. Saving replaces all of that user's grants with the rows
' ticked in the grid, then has the main menu form call desabilitar_menu and permissoes.
Imports MySql.Data.MySqlClient
Imports System.Configuration
Public Class FrmLiberarAcesso

    ''' <summary>
    ''' All three names must exist in the config's connectionStrings section, because a missing name
    ''' returns Nothing and reading ConnectionString on it throws when the form is created.
    ''' </summary>
    Dim stringConexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString
    Dim stringTipoBanco As String = ConfigurationManager.ConnectionStrings("TipoBanco").ConnectionString
    Dim sportaImpressora As String = ConfigurationManager.ConnectionStrings("PortaEtiqueta").ConnectionString

    ''' <summary>
    ''' Connection, command and reader are shared by every method here; several methods replace the
    ''' connection object, so later calls reuse whichever one was created last.
    ''' </summary>
    Dim conexaoMySql As MySqlConnection
    Dim comandoMySQl As MySqlCommand
    Dim leitorDataReader As MySqlDataReader
    Private Sub FrmLiberarAcesso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl_titulo.Text = "Liberar Acesso"
        lbl_versao.Text = "2.0.3.7"
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario

        ' The connection must exist before listar_usuarios and listar run, since both open this
        ' shared object directly.
        conexaoMySql = New MySqlConnection(stringConexao)

        listar_usuarios()


    End Sub

    ''' <summary>
    ''' Runs on every key release, so the name follows the id as it is typed.
    ''' </summary>
    Private Sub TextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_operador.KeyUp
        Dim sql As String
        sql = "SELECT nome
                                    FROM ellenia.tbt_usuario
                                    WHERE  ellenia.tbt_usuario.id = @id"
        Dim i As Decimal
        i = 0

        Try
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql, conexaoMySql)
            ' Prefixing "0" turns an empty box into id 0 and leaves digits unchanged, so "12"
            ' becomes "012" and then 12; text such as "ab" makes CDbl throw, and the catch closes
            ' the form.
            comandoMySQl.Parameters.AddWithValue("@id", CDbl("0" & txt_operador.Text))
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            Dim conteudo
            ' If several rows came back, the last name read would stay in TextBox2; the counter
            ' records whether any row was read at all.
            Do While leitorDataReader.Read()
                i = i + 1
                conteudo = leitorDataReader.Item("nome")

                TextBox2.Text = conteudo
                TextBox2.Refresh()
            Loop


            ' No matching user, so the name from an earlier id is cleared.
            If i = 0 Then
                TextBox2.Text = ""
                TextBox2.Refresh()
            End If

        Catch ex As Exception
            Me.Close()
        Finally
            If leitorDataReader IsNot Nothing Then leitorDataReader.Close()
            conexaoMySql.Close()

        End Try
    End Sub

    Private Sub Btn_carregar_Click(sender As Object, e As EventArgs) Handles btn_carregar.Click
        listar()
    End Sub
    ''' <summary>
    ''' Close before Open lets this run whether or not the shared connection was left open.
    ''' </summary>
    Public Sub listar()
        conexaoMySql.Close()
        conexaoMySql.Open()

        ' The LEFT JOIN keeps every menu; a menu gets 'Sim' only when a menu_usuario row joins it
        ' for this user. For example, a row (codusuario 7, idmenu 3) makes menu 3 show 'Sim' for
        ' operator 7 and 'Não' for everyone else.
        Dim SQL As String = "SELECT if (isnull (menu_usuario.codusuario), 'Não', 'Sim')
          AS Liberado, menu.id,
       menu.descricao
       
  FROM menu LEFT JOIN menu_usuario ON (menu.id = menu_usuario.idmenu) and menu_usuario.codusuario = @codusuario"
        Dim da As New MySqlDataAdapter(SQL, conexaoMySql)
        da.SelectCommand.Parameters.AddWithValue("@codusuario", txt_operador.Text)
        Dim ds As New DataSet()
        da.Fill(ds, "customer")
        ' Mono's grid cannot rebind auto-sized columns over its old rows, so they go first.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = ds
        DataGridView1.DataMember = "customer"
        DataGridView1.Refresh()
        mudar_cor()
    End Sub
    Public Sub listar_usuarios()
        conexaoMySql.Close()
        conexaoMySql.Open()

        ' Joins the user table in the ellenia schema to grants in the fentania schema, so only
        ' users with at least one grant appear; DISTINCT collapses their many grant rows to one
        ' line per user.
        Dim SQL As String = "SELECT distinct fentania.menu_usuario.codusuario, nome
                                    FROM ellenia.tbt_usuario, fentania.menu_usuario
                                    WHERE  ellenia.tbt_usuario.id = fentania.menu_usuario.codusuario
                                    ORDER BY nome"
        Dim da As New MySqlDataAdapter(SQL, conexaoMySql)
        Dim ds As New DataSet()
        da.Fill(ds, "customer")
        DataGridView2.DataSource = ds
        DataGridView2.DataMember = "customer"
        DataGridView2.Refresh()
    End Sub

    ''' <summary>
    ''' Marks the rows already granted: grid column 1 is read as the Liberado text, and column 0 is
    ''' set to True, which fn_autorizar later treats as "keep this grant".
    ''' </summary>
    Public Sub mudar_cor()
        Dim seleciona As Decimal = 0
        Dim X As Decimal = 0
        Dim cod_cliente As Decimal = 0
        Dim y, qtd As Decimal
        qtd = 0
        y = 0
        Dim ix2 As Integer
        For ix2 = 0 To DataGridView1.Rows.Count - 1

            If DataGridView1.Rows(ix2).Cells(1).Value = "Sim" Then
                seleciona = seleciona + 1
                Me.DataGridView1.Rows(ix2).DefaultCellStyle.BackColor = Color.Beige
                Me.DataGridView1.Rows(ix2).DefaultCellStyle.ForeColor = Color.Black
                DataGridView1.Rows(ix2).Cells(0).Value = True
            End If
        Next


    End Sub
    Private Sub Btn_gravar_Click(sender As Object, e As EventArgs) Handles btn_gravar.Click
        Dim pode As Integer = 0
        Dim cod As Integer = 0

        ' The id must be numeric and above zero before anything is written; VB converts the text
        ' for the comparison with 0.
        If IsNumeric(txt_operador.Text) AndAlso txt_operador.Text > 0 Then
            Dim resultadoPergunta As DialogResult = MessageBox.Show("Deseja realmente liberar estes acessos?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If resultadoPergunta = DialogResult.Cancel Then

            ElseIf resultadoPergunta = DialogResult.No Then

            ElseIf resultadoPergunta = DialogResult.Yes Then
                ' Only an explicit Yes saves; the default button is No.
                fn_autorizar()
            End If
        Else
            MsgBox("Favor Selecionar algum pedido para montar a pré carga")
        End If
    End Sub
    ''' <summary>
    ''' Works as replace-all: every grant of the operator is deleted first, then one row is inserted
    ''' per ticked menu.
    ''' </summary>
    Sub fn_autorizar()
        Dim dt6 As New DataTable
        Dim comml As System.Data.OleDb.OleDbCommand
        Dim commandSQL2 As String

        Dim oleCnn9 As New DataTable
        Dim SQL9 As String
        Dim custo_real As Double = 0
        Dim D As Decimal

        D = 0
        Dim Pes_bruto As Decimal
        Pes_bruto = 0

        Dim pese As Decimal
        pese = 0
        Dim peso As Decimal
        peso = 0
        Dim cod As Integer = 0


        Try
            Dim apagar As String = "delete from menu_usuario where codusuario = @codusuario"

            conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
            comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(apagar, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codusuario", CDbl("0" & txt_operador.Text))
            conexaoMySql.Close()
            conexaoMySql.Open()

            ' A failure here shows the error and exits before any insert, so the user's existing
            ' grants stay as they were.
            leitorDataReader = comandoMySQl.ExecuteReader()
            leitorDataReader.Close()
            conexaoMySql.Close()

        Catch ex As Exception
            MsgBox(ex.Source & vbNewLine & ex.Message)
            Exit Sub
        Finally

            comml = Nothing
            commandSQL2 = Nothing
        End Try

        For ix2 As Integer = 0 To DataGridView1.Rows.Count - 1
            ' Rows whose first cell was never set hold DBNull and are skipped before the value is
            ' tested as a Boolean.
            If DataGridView1.Rows(ix2).Cells(0).Value IsNot System.DBNull.Value Then

                Dim [lib]
                Dim codusuario

                [lib] = Nothing
                codusuario = Nothing
                If DataGridView1(0, ix2).Value Then

                    ' The menu id comes from the column named "id", which the query in listar
                    ' returns.
                    Dim campo As Object = DataGridView1.Rows(ix2).Cells("id").Value
                    D = D + 1

                    commandSQL2 = String.Empty

                    Try
                        Dim insert As Object = "insert into menu_usuario (codusuario, idmenu) values (@codusuario, @idmenu)"
                        conexaoMySql = New MySql.Data.MySqlClient.MySqlConnection(stringConexao)
                        comandoMySQl = New MySql.Data.MySqlClient.MySqlCommand(insert, conexaoMySql)
                        comandoMySQl.Parameters.AddWithValue("@codusuario", txt_operador.Text)
                        comandoMySQl.Parameters.AddWithValue("@idmenu", CStr(campo))

                        conexaoMySql.Close()
                        conexaoMySql.Open()

                        leitorDataReader = comandoMySQl.ExecuteReader()
                        leitorDataReader.Close()
                        conexaoMySql.Close()

                    Catch ex As Exception
                        MsgBox(ex.Source & vbNewLine & ex.Message)
                        Exit Sub
                    Finally

                        comml = Nothing
                        commandSQL2 = Nothing
                    End Try

                End If

            End If
        Next

        MsgBox("Processo executado!" + vbNewLine + vbNewLine +
"Operador: " + txt_operador.Text, MsgBoxStyle.Information)

        ' The grid and both boxes are cleared so the next save cannot reuse this operator's
        ' selections.
        DataGridView1.DataSource = Nothing
        txt_operador.ResetText()
        TextBox2.ResetText()
        txt_operador.Focus()
        ' The main menu form's desabilitar_menu runs before its permissoes, so both act on the
        ' grants just written.
        FrmMenuPrincipal.desabilitar_menu()
        FrmMenuPrincipal.permissoes()


    End Sub
End Class
