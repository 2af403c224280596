' Handles the keystrokes in the quantity and operator fields, which are filled in that order. Both
' fields pass typed characters through SoNumeros, and a result of 0 swallows the key. Enter in the
' quantity field checks the amount against the balance and then opens the operator field. Enter in
' the operator field asks for confirmation, and only a Yes answer calls transferir.
Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

#Region " textbox keypress "
    Private Sub Txt_qtsaida_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_qtsaida.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            If txt_qtsaida.TextLength > 0 Then
                ' Both texts are compared as numbers. A quantity of 12 against a balance of 10
                ' shows the message and reselects the field. The balance is shown through CInt, so
                ' 10.6 appears as 11.
                If CDbl(txt_qtsaida.Text) > CDbl(txt_saldo.Text) Then
                    MsgBox("Saldo Insuficiente para a saida, Saldo Atual:" & CInt(txt_saldo.Text), MsgBoxStyle.Critical, "Saldo Produto")
                    txt_qtsaida.SelectAll()
                    txt_qtsaida.Focus()
                    Exit Sub
                End If

                ' The operator field becomes usable only after a quantity passes the balance
                ' check.
                txt_operador.Enabled = True
                txt_operador.Focus()

            End If
        Else
            ' Typing "a" returns 0 from SoNumeros and the key is discarded. Typing "7" returns 55
            ' and the key is kept.
            Dim TeclaApertada As Int16
            TeclaApertada = Asc(e.KeyChar)
            TeclaApertada = SoNumeros(TeclaApertada)
            If TeclaApertada = 0 Then
                e.Handled = True
            End If
        End If

    End Sub

    Private Sub Txt_operador_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txt_operador.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True

            ' Button2 (No) is the default, so pressing Enter again at the dialog does not confirm
            ' the transfer.
            Dim result As DialogResult = MessageBox.Show("Transferindo para o Picking:" & vbCrLf & "Código: " & txt_codprod.Text & vbCrLf & "Quantidade: " & txt_qtsaida.Text & vbCrLf & "Tipo: " & Me.lbl_tipo_endereco.Text & vbCrLf & "Tem certeza que quer continuar?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If result = DialogResult.Cancel Then
            ElseIf result = DialogResult.No Then
            ElseIf result = DialogResult.Yes Then
                transferir()
            End If
        Else
            Dim TeclaApertada As Int16
            TeclaApertada = Asc(e.KeyChar)
            TeclaApertada = SoNumeros(TeclaApertada)
            If TeclaApertada = 0 Then
                e.Handled = True
            End If
        End If
    End Sub

#End Region

    Public Function SoNumeros(ByVal Keyascii As Short) As Short
        ' Returns 0 to reject the key, and callers treat 0 as "swallow it". Enter and backspace
        ' pass through the Select below; a space is rejected, as the fields take numbers.
        If InStr("1234567890", Chr(Keyascii)) = 0 Then
            SoNumeros = 0
        Else
            SoNumeros = Keyascii
        End If
        Select Case Keyascii
            Case 8 'aceita o backspace
                SoNumeros = Keyascii
            Case 13
                SoNumeros = Keyascii 'aceita o enter
            Case 32
                SoNumeros = 0 'recusa espaço
        End Select
    End Function

End Class
