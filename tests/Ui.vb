Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Drives the program's forms from one thread, as the program itself does (its default form
''' instances belong to the thread that made them), and answers its message boxes.
''' </summary>
Friend Module Ui
    Private alvo As Control
    ''' <summary>The text of every message box shown since the last Limpar.</summary>
    Public Mensagens As New List(Of String)
    ''' <summary>The button pressed on the next message boxes.</summary>
    Public Resposta As DialogResult = DialogResult.Yes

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
                f.DialogResult = Resposta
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
                Resposta = DialogResult.Yes
            End Sub)
    End Sub
End Module
