Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Drives the program's forms from one thread, as the program itself does (its default form
''' instances belong to the thread that made them), and answers Yes to its message boxes.
''' </summary>
Friend Module Ui
    Private alvo As Control
    ''' <summary>The text of every message box shown since the last Limpar.</summary>
    Public Mensagens As New List(Of String)
    ''' <summary>Looks at a window the program opens with ShowDialog; the window is closed afterwards.</summary>
    Public AoAbrirModal As Action(Of Form)

    Public ReadOnly Property Telas As Global.ElleNia.My.MyProject.MyForms
        Get
            Return Global.ElleNia.My.MyProject.Forms
        End Get
    End Property

    Private Sub Iniciar()
        Dim pronto As New Threading.ManualResetEvent(False)
        Dim t As New Threading.Thread(
            Sub()
                alvo = New Control()
                alvo.CreateControl()
                Dim vigia As New Timer With {.Interval = 100}
                AddHandler vigia.Tick, AddressOf Vigiar
                vigia.Start()
                pronto.Set()
                Application.Run()
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        pronto.WaitOne()
    End Sub

    Private Sub Vigiar(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Mensagens.Add(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                f.DialogResult = DialogResult.Yes
            ElseIf f.Modal AndAlso AoAbrirModal IsNot Nothing Then
                Dim olhar = AoAbrirModal
                AoAbrirModal = Nothing
                ' Run from the message loop, not this tick, so the boxes it opens are answered too.
                f.BeginInvoke(Sub()
                                  olhar(f)
                                  If Not f.IsDisposed Then f.Close()
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>Runs the step on the forms' thread; a failure comes back to the test.</summary>
    Public Sub Run(acao As Action)
        If alvo Is Nothing Then Iniciar()
        Dim erro As ExceptionDispatchInfo = Nothing
        alvo.Invoke(Sub()
                        Try
                            acao()
                        Catch ex As Exception
                            erro = ExceptionDispatchInfo.Capture(ex)
                        End Try
                    End Sub)
        If erro IsNot Nothing Then erro.Throw()
    End Sub

    ''' <summary>Raises an event of a control the way the user's action does, e.g. "OnClick".</summary>
    Public Sub Disparar(controle As Object, metodo As String, args As EventArgs)
        controle.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                                     Nothing, {args.GetType()}, Nothing).Invoke(controle, {args})
    End Sub

    ''' <summary>A control by its Name, for the forms that keep their controls private.</summary>
    Public Function Achar(tela As Form, nome As String) As Control
        Return tela.Controls.Find(nome, True).Single()
    End Function

    Public Sub Clicar(controle As Object)
        Disparar(controle, "OnClick", EventArgs.Empty)
    End Sub

    Public Sub Teclar(controle As Control, tecla As Char)
        Disparar(controle, "OnKeyPress", New KeyPressEventArgs(tecla))
    End Sub

    ''' <summary>Types the code and the password on the login and presses Enter, as the user does.</summary>
    Public Sub Logar(codigo As String, senha As String)
        Dim login = Telas.FrmLogin
        login.Show()
        Achar(login, "textBoxUsuario").Text = codigo
        Disparar(Achar(login, "textBoxUsuario"), "OnKeyUp", New KeyEventArgs(Keys.D7))
        Achar(login, "textBoxSenha").Text = senha
        Teclar(Achar(login, "textBoxSenha"), ChrW(13))
    End Sub

    ''' <summary>Makes user 7, MARIA SOUZA, with every menu item granted, and logs her in: the menu is open.</summary>
    Public Function Entrar() As Global.ElleNia.FrmMenuPrincipal
        Db.Esvaziar("ellenia.tbt_usuario", "fentania.menu_usuario")
        Db.Exec("INSERT INTO ellenia.tbt_usuario (id, nome, senha, id_sglinear, empresa, utiliza_wms, ativo) VALUES (7, 'MARIA SOUZA', 'abc', 0, 1, 1, 1)")
        Db.Exec("INSERT INTO fentania.menu_usuario (idmenu, codusuario) SELECT id, 7 FROM fentania.menu")
        Dim menu As Global.ElleNia.FrmMenuPrincipal = Nothing
        Run(Sub()
                Logar("7", "abc")
                menu = Telas.FrmMenuPrincipal
            End Sub)
        Return menu
    End Function

    ''' <summary>Closes every window and forgets the messages, so the next test starts clean.</summary>
    Public Sub Limpar()
        Run(Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                    f.Dispose()
                Next
                ' Hidden default instances (the login after it opens the menu) are not in OpenForms.
                For Each campo In Telas.GetType().GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
                    Dim f = TryCast(campo.GetValue(Telas), Form)
                    If f IsNot Nothing Then f.Dispose()
                Next
                Mensagens.Clear()
                AoAbrirModal = Nothing
            End Sub)
    End Sub
End Module

''' <summary>A test that starts with user 7 logged in and the menu open, and closes every window at its end.</summary>
Public MustInherit Class TesteComMenu
    Implements IDisposable

    Friend ReadOnly menu As Global.ElleNia.FrmMenuPrincipal

    Protected Sub New()
        Ui.Limpar()
        menu = Ui.Entrar()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Limpar()
    End Sub
End Class
