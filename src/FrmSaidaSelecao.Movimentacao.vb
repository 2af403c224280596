' Writes stock movements for a warehouse exit screen to MySQL. It changes quantities on
' fentania.ENDERECO rows, logs entries in MOVIMENTACAOENDERECO and ordemservico, and sets 'S'
' flags on records in ellenia tables. Each method builds a new MySqlConnection from stringConexao
' and keeps it, the command and the reader in the shared form fields conexaoMySql, comandoMySQl
' and leitorDataReader, so each call replaces the objects left by the previous one. Many methods
' take their inputs from form controls (txt_codprod, txt_qtsaida, txt_operador) and from fields
' such as nRua, Vnumcoleta and numtransacao, which must be filled before the call. Errors are
' reported in a message box, appended to a text file next to the executable, or handled by rolling
' back myTrans and disposing the form.
Option Strict Off
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class FrmSaidaSelecao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds sQuantidade to Qt on the single row chosen by idendereco. ifnull treats a null Qt as 0,
    ''' so a null Qt plus 5 gives 5, and a negative sQuantidade lowers the stock. A failure appears
    ''' only in a message box and is not rethrown.
    ''' </summary>
    Public Function AtualizaPicking(ByVal sQuantidade As Double, ByVal sDeposito As Double, ByVal Zerar As Boolean, ByVal idendereco As String)
        Dim sUpdate = "UPDATE fentania.ENDERECO SET"

        sUpdate = sUpdate & " Qt = ifnull(qt,0) + @quantidade"

        Try

            sUpdate = sUpdate & " where idendereco = @idendereco"
            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sUpdate, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@quantidade", sQuantidade)
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)
            ' Closing a connection that was never opened does nothing, so the Open that follows
            ' always starts from a closed connection.
            conexaoMySql.Close()
            conexaoMySql.Open()
            ' ExecuteReader runs the UPDATE. It returns no rows, so the reader is closed at once,
            ' which frees the connection before it is closed.
            leitorDataReader = comandoMySQl.ExecuteReader()
            leitorDataReader.Close()
            conexaoMySql.Close()
        Catch ex As Exception
            MsgBox("Erro ao atualizar endereco")
        End Try

    End Function


    ''' <summary>
    ''' Finds the slot through the form fields nRua, nPredio, nNivel, nApto, nCodprod and nDeposito
    ''' instead of an id. Zerar = True empties the slot: quantity 0, product 0, no validity date and
    ''' situation 'L'. Otherwise it subtracts sQuantidade.
    ''' </summary>
    Public Function AtualizaEndereco(ByVal sQuantidade As Double, ByVal sDeposito As Double, ByVal Zerar As Boolean)
        Dim sUpdate = "UPDATE fentania.ENDERECO SET"

        If Zerar = True Then
            sUpdate = sUpdate & " QT = 0, CODPROD = 0, DTVAL = NULL, SITUACAO = 'L' "
        Else
            ' There is no ifnull here, so under MySQL arithmetic a row whose Qt is null keeps a
            ' null Qt after the subtraction.
            sUpdate = sUpdate & " Qt = Qt - @quantidade"

            If nNivel > 0 Then
                Try
                    ' Pads each of the five location parts to five digits and joins them without
                    ' separators. For example, deposito 1, rua 12, predio 3, nivel 2 and apto 101
                    ' give "0000100012000030000200101", a 25-character value.
                    Dim vEtiq = nDeposito.PadLeft(5, "0") & nRua.PadLeft(5, "0") & nPredio.PadLeft(5, "0") & nNivel.PadLeft(5, "0") & nApto.PadLeft(5, "0")
                    ' Builds a command line that runs EtiquetasPulmao.exe from the wms folder
                    ' under the startup path, with vEtiq as its argument.
                    Dim letiq = Application.StartupPath & "\wms\EtiquetasPulmao.exe " & vEtiq

                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MsgBox(" erro: " & ex.Message)
                End Try
            End If
        End If

        Try

            ' codprod is part of the match, so the update changes no row once the slot holds a
            ' different product. This applies to both the zeroing and the subtraction.
            sUpdate = sUpdate & " where rua = @rua and predio = @predio and nivel = @nivel and apto = @apto and codprod = @codprod and deposito = @deposito "

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sUpdate, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@quantidade", sQuantidade)
            comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(nRua))
            comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(nPredio))
            comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(nNivel))
            comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(nApto))
            comandoMySQl.Parameters.AddWithValue("@codprod", Convert.ToString(nCodprod))
            comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(nDeposito))
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            leitorDataReader.Close()
            conexaoMySql.Close()
        Catch ex As Exception
            MsgBox("Erro ao atualizar endereco")
        End Try

    End Function

    ''' <summary>
    ''' Inserts one row into MOVIMENTACAOENDERECO for a stock move. The date, hour and minute
    ''' columns all come from SYSDATE(), so they use the database server's clock and not the
    ''' client's.
    ''' </summary>
    Public Function GeraMovimentacao(ByVal gmOperacao As String, ByVal gmCodprod As String, ByVal gmQt As Double, ByVal gmDeposito As Double, ByVal gmRua As Double, ByVal gmPredio As Double, ByVal gmNivel As Double, ByVal gmApto As Double, ByVal gmPicking As Boolean, ByVal gmEmbalagem As String, ByVal gmUnidade As String, ByVal gmOrdem As Double, ByVal gmCodFab As String, ByVal qtvoltar As Decimal)
        Dim gmDepositoD
        Dim gmRuaD
        Dim gmPredioD
        Dim gmNivelD
        Dim gmAptoD
        Dim sInsert = "INSERT
                          INTO FENTANIA.MOVIMENTACAOENDERECO (NUMTRANS,
                                                            DATA,
                                                            HORA,
                                                            MINUTO,
                                                            CODOPER,
                                                            CODPROD,
                                                            QT,
                                                            DEPOSITO,
                                                            RUA,
                                                            PREDIO,
                                                            NIVEL,
                                                            APTO,
                                                            DEPOSITOD,
                                                            RUAD,
                                                            PREDIOD,
                                                            NIVELD,
                                                            APTOD,
                                                            NUMORDEM,
                                                            NOMEUSUARIO,
                                                            QTVOLTAR
                                                           )
                        VALUES (
                                  @numtrans,
                                  SYSDATE(),
                                  extract(hour from SYSDATE()),
                                  extract(minute from SYSDATE()),
                                  @codoper,
                                  @codprod,
                                    @qt,
                                    @deposito,
                                    @rua,
                                    @predio,
                                    @nivel,
                                    @apto,
                                    @depositod,
                                    @ruad,
                                    @prediod,
                                    @niveld,
                                    @aptod,
                                    @numtrans,
                                    @nomeusuario,
                                    @qtvoltar)"
        Try


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sInsert, conexaoMySql)
            ' @numtrans appears twice in VALUES, so this one parameter fills both NUMTRANS and
            ' NUMORDEM with numerotransacao.
            comandoMySQl.Parameters.AddWithValue("@numtrans", numerotransacao)
            comandoMySQl.Parameters.AddWithValue("@codoper", gmOperacao)
            comandoMySQl.Parameters.AddWithValue("@codprod", gmCodprod)
            comandoMySQl.Parameters.AddWithValue("@qt", gmQt)
            comandoMySQl.Parameters.AddWithValue("@deposito", gmDeposito)
            comandoMySQl.Parameters.AddWithValue("@rua", gmRua)
            comandoMySQl.Parameters.AddWithValue("@predio", gmPredio)
            comandoMySQl.Parameters.AddWithValue("@nivel", gmNivel)
            comandoMySQl.Parameters.AddWithValue("@apto", gmApto)
            comandoMySQl.Parameters.AddWithValue("@depositod", Convert.ToString(gmDepositoD))
            comandoMySQl.Parameters.AddWithValue("@ruad", Convert.ToString(gmRuaD))
            comandoMySQl.Parameters.AddWithValue("@prediod", Convert.ToString(gmPredioD))
            comandoMySQl.Parameters.AddWithValue("@niveld", Convert.ToString(gmNivelD))
            comandoMySQl.Parameters.AddWithValue("@aptod", Convert.ToString(gmAptoD))
            ' The user name recorded is the one held by FrmLogin.var_usuario.
            comandoMySQl.Parameters.AddWithValue("@nomeusuario", Convert.ToString(FrmLogin.var_usuario))
            comandoMySQl.Parameters.AddWithValue("@qtvoltar", qtvoltar)
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            leitorDataReader.Close()
            conexaoMySql.Close()
        Catch ex As Exception
            MsgBox("erro ao inserir movimentacao")
        End Try

    End Function

    ''' <summary>
    ''' Looks up the origin and destination slots by idendereco and then inserts a service order.
    ''' The order combines their location parts with the product, quantity and operator taken from
    ''' the form. The three steps run on separate connections, one after another.
    ''' </summary>
    Public Function gravar_Ordem_Servico(ByVal id_origem As String, ByVal id_Destino As String)

        Dim rua_o As Object
        Dim pre_o As Object
        Dim niv_o As Object
        Dim apt_o As Object
        Dim dep_o As Object
        Dim sql_origem = "select deposito, rua, predio, nivel, apto from fentania.endereco where idendereco = @idendereco"

        Dim rua_d As Object
        Dim pre_d As Object
        Dim niv_d As Object
        Dim apt_d As Object
        Dim dep_d As Object
        Dim sql_destino = "select deposito, rua, predio, nivel, apto from fentania.endereco where idendereco = @idendereco"

        Try

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql_origem, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@idendereco", id_origem)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

            ' If several rows matched, the loop keeps the last row's values. If none matched, the
            ' origin variables stay Nothing.
            While leitorDataReader.Read

                rua_o = leitorDataReader("rua")
                pre_o = leitorDataReader("predio")
                niv_o = leitorDataReader("nivel")
                apt_o = leitorDataReader("apto")
                dep_o = leitorDataReader("deposito")
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            ' The Finally closes the reader and connection even when the lookup failed, before the
            ' destination lookup reuses the same shared fields.
            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try


        Try

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sql_destino, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@idendereco", id_Destino)
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

            While leitorDataReader.Read

                rua_d = leitorDataReader("rua")
                pre_d = leitorDataReader("predio")
                niv_d = leitorDataReader("nivel")
                apt_d = leitorDataReader("apto")
                dep_d = leitorDataReader("deposito")
            End While

        Catch ex As Exception
            MessageBox.Show("Erro  :" & ex.Message)
        Finally
            leitorDataReader.Close()
            conexaoMySql.Close()
        End Try


        Try
            Dim sInsert = "insert into fentania.ordemservico (codprod, 
                                            descricao, 
                                            qt, 
                                            deposito, 
                                            rua, 
                                            predio, 
                                            nivel, 
                                            apto, 
                                            idendereco, 
                                            depositod, 
                                            ruad, 
                                            prediod, 
                                            niveld, 
                                            aptod, 
                                            idenderecod, 
                                            tipo, 
                                            numtransacao, 
                                            data, 
                                            codfuncionario, 
                                            prioridade) 
                                    values (@codprod, 
                                            @descricao, 
                                            @qt, 
                                            @deposito, @rua,@predio,@nivel,@apto,
                                            @idendereco, 
                                            @depositod, @ruad,@prediod,@niveld,@aptod,
                                            @idenderecod, 
                                            @tipo, 
                                            @numtransacao, 
                                            sysdate(), 
                                            @codfuncionario, 
                                            1)"

            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sInsert, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
            comandoMySQl.Parameters.AddWithValue("@descricao", txt_descricao_produto.Text)
            ' Swapping the comma for a dot lets MySQL read a decimal typed in the Brazilian
            ' format, for example "12,5" becomes "12.5".
            comandoMySQl.Parameters.AddWithValue("@qt", txt_qtsaida.Text.Replace(",", "."))
            comandoMySQl.Parameters.AddWithValue("@deposito", Convert.ToString(dep_o))
            comandoMySQl.Parameters.AddWithValue("@rua", Convert.ToString(rua_o))
            comandoMySQl.Parameters.AddWithValue("@predio", Convert.ToString(pre_o))
            comandoMySQl.Parameters.AddWithValue("@nivel", Convert.ToString(niv_o))
            comandoMySQl.Parameters.AddWithValue("@apto", Convert.ToString(apt_o))
            comandoMySQl.Parameters.AddWithValue("@idendereco", id_origem)
            comandoMySQl.Parameters.AddWithValue("@depositod", Convert.ToString(dep_d))
            comandoMySQl.Parameters.AddWithValue("@ruad", Convert.ToString(rua_d))
            comandoMySQl.Parameters.AddWithValue("@prediod", Convert.ToString(pre_d))
            comandoMySQl.Parameters.AddWithValue("@niveld", Convert.ToString(niv_d))
            comandoMySQl.Parameters.AddWithValue("@aptod", Convert.ToString(apt_d))
            comandoMySQl.Parameters.AddWithValue("@idenderecod", id_Destino)
            ' The order type is taken from the text of lbl_alerta, and prioridade is fixed at 1 in
            ' the SQL.
            comandoMySQl.Parameters.AddWithValue("@tipo", lbl_alerta.Text)
            comandoMySQl.Parameters.AddWithValue("@numtransacao", numtransacao)
            comandoMySQl.Parameters.AddWithValue("@codfuncionario", txt_operador.Text)
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            leitorDataReader.Close()
            conexaoMySql.Close()
        Catch ex As Exception
            ' Shows the full exception, stack trace included.
            MsgBox(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Formats a slot as deposito.rua.predio.nivel.apto, padding them to 2, 4, 4, 2 and 4 digits.
    ''' For example, rua "5", predio "12", nivel "1", apto "3" and deposito "1" give
    ''' "01.0005.0012.01.0003". PadLeft never truncates, so longer parts keep their full length.
    ''' Note that the parameter order differs from the output order.
    ''' </summary>
    Function montar_endereco(ByVal rua As String, ByVal predio As String, ByVal nivel As String, ByVal apto As String, ByVal deposito As String)
        Dim resultante As String

        resultante = deposito.PadLeft(2, "0") + "." + rua.PadLeft(4, "0") + "." + predio.PadLeft(4, "0") + "." + nivel.PadLeft(2, "0") + "." + apto.PadLeft(4, "0")

        Return resultante
    End Function


    ''' <summary>
    ''' Sets EstornoWMS = 'S' on the nl_coletaceasa row whose id matches Vnumcoleta with a "0" in
    ''' front, so Vnumcoleta 123 is sent as "0123".
    ''' </summary>
    Sub atualiza_linear()
        Dim updateEstornoWMS = " update ellenia.nl_coletaceasa set EstornoWMS = 'S'  WHERE id = @id"

        Try


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(updateEstornoWMS, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@id", "0" & Vnumcoleta)
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

        Catch ex As Exception
            ' On failure it rolls back myTrans when one exists and then disposes the form, which
            ' closes the screen.
            If myTrans IsNot Nothing Then myTrans.Rollback()
            Me.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Sets devolucaowms = 'S' on the nl_cppedcompra rows whose codprecomprai matches "0" &amp;
    ''' Vnumcoleta. Any exception is swallowed with no message.
    ''' </summary>
    Sub atualiza_devolucao_linear()
        Dim updateDevolucaoWMS = "UPDATE ellenia.nl_cppedcompra set devolucaowms = 'S' WHERE codprecomprai = @id"
        Try


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(updateDevolucaoWMS, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@id", "0" & Vnumcoleta)
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records a lot exit in fentania.saida_lote with the collection number, the rounded quantity,
    ''' the operator and the operation type, stamped with the server time.
    ''' </summary>
    Sub saida_lote()

        Dim sSaida_lote = "insert into fentania.saida_lote (numcoleta, quantidade, codfunc, dh_registro, tipo) values (@numcoleta,@quantidade,@codfunc,sysdate(), @tipo)"


        Try


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(sSaida_lote, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@numcoleta", Vnumcoleta)
            ' CDbl reads the text using the current culture, and Math.Round uses banker's
            ' rounding, so 2.5 becomes 2 and 3.5 becomes 4. Text that is not numeric throws here
            ' and goes to the Catch.
            comandoMySQl.Parameters.AddWithValue("@quantidade", Math.Round(CDbl(txt_qtsaida.Text)))
            comandoMySQl.Parameters.AddWithValue("@codfunc", txt_operador.Text)
            comandoMySQl.Parameters.AddWithValue("@tipo", txt_tipo_operacao.Text)
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()

        Catch ex As Exception
            If myTrans IsNot Nothing Then myTrans.Rollback()
            Me.Dispose()
        End Try

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        ' The dialog offers only Yes and No, and No is the default button, so pressing Enter does
        ' not start the transfer.
        Select Case MessageBox.Show("Transferindo para o Picking:" & Chr(13) & Chr(10) & "Código: " & txt_codprod.Text & Chr(13) & Chr(10) & "Quantidade: " & txt_qtsaida.Text & Chr(13) & Chr(10) & "Tem certeza que quer continuar?", "C O N F I R M A Ç Ã O", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            Case DialogResult.Cancel

            Case DialogResult.No
                Exit Sub

            Case DialogResult.Yes

                transferir()

        End Select

    End Sub

    ''' <summary>
    ''' Lowers the stock of one slot when atualizaendereco is "S". The movement is then passed to
    ''' Funcoes.fnMovEnd whether or not the update ran or succeeded.
    ''' </summary>
    Public Function saida_endereco(ByVal idendereco As String, ByVal quantidade As String, ByVal tipomovimento As String, ByVal atualizaendereco As String)

        Dim Sql_end


        If atualizaendereco = "S" Then
            Try
                ' The quantity is rounded on the client and the result is rounded again in SQL. A
                ' null qt counts as 0, so taking 3 from it stores -3, because nothing in the
                ' update stops the stock going negative.
                Dim update_saida = "update fentania.endereco set 
                    qt =  round(ifnull(qt,0)-@quantidade,0), dtultalter = sysdate() 
                    where idendereco    = @idendereco"

                conexaoMySql = New MySqlConnection(stringConexao)
                comandoMySQl = New MySqlCommand(update_saida, conexaoMySql)
                comandoMySQl.Parameters.AddWithValue("@quantidade", Math.Round(CDbl(quantidade)))
                comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)
                conexaoMySql.Close()
                conexaoMySql.Open()
                leitorDataReader = comandoMySQl.ExecuteReader()
                leitorDataReader.Close()
                conexaoMySql.Close()

            Catch ex As Exception
                Dim wfile = "ErroAtualizarEndereco"
                ' The Catch appends a line to ErroErroAtualizarEndereco.txt in the startup folder,
                ' because the path puts "\Erro" before wfile. The True argument makes each failure
                ' add to the file instead of overwriting it.
                file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Erro" & wfile & ".txt", True)
                file.WriteLine("Erro update endereco: " & Sql_end & "Coleta: " & idcoleta & " - " & Now())

                file.Close()
            End Try
        End If

        ' This runs after the Try block whatever its outcome, so the movement log is written even
        ' when the stock update failed.
        Funcoes.fnMovEnd(idendereco, quantidade, tipomovimento, lbloperador.Text, numtransacao)

    End Function


    ''' <summary>
    ''' Adds stock to one slot, marks it occupied ('O') and assigns it the product in txt_codprod.
    ''' It then passes the movement to Funcoes.fnMovEnd whatever the outcome of the update.
    ''' </summary>
    Public Function entrada_endereco(ByVal idendereco As String, ByVal quantidade As String, ByVal tipomovimento As String)

        Dim update_entrada
        Dim Sql_end

        Try
            ' Option Strict Off makes this a numeric comparison, so text such as "2" matches, and
            ' text that is not numeric throws into the Catch below. With operation type 2 the slot
            ' also gets a validity date five days after the server's current date.
            If txt_tipo_operacao.Text = 2 Then
                update_entrada = "update fentania.endereco set situacao = 'O', codprod = @codprod,
                    qt =  round(ifnull(qt,0)+@quantidade,0), dtultalter = sysdate(), dtval = ADDDATE(SYSDATE(), INTERVAL 5 DAY) 
                    where idendereco    = @idendereco"
            Else
                update_entrada = "update fentania.endereco set situacao = 'O', codprod = @codprod,
                    qt =  round(ifnull(qt,0)+@quantidade,0), dtultalter = sysdate() 
                    where idendereco    = @idendereco"
            End If


            conexaoMySql = New MySqlConnection(stringConexao)
            comandoMySQl = New MySqlCommand(update_entrada, conexaoMySql)
            comandoMySQl.Parameters.AddWithValue("@codprod", txt_codprod.Text)
            comandoMySQl.Parameters.AddWithValue("@quantidade", Math.Round(CDbl(quantidade)))
            comandoMySQl.Parameters.AddWithValue("@idendereco", idendereco)
            conexaoMySql.Close()
            conexaoMySql.Open()
            leitorDataReader = comandoMySQl.ExecuteReader()
            leitorDataReader.Close()
            conexaoMySql.Close()


        Catch ex As Exception
            Dim wfile = "ErroAtualizarEndereco3"
            ' Failures are appended to ErroErroAtualizarEndereco3.txt, kept apart from the exit
            ' path's file.
            file = My.Computer.FileSystem.OpenTextFileWriter(Application.StartupPath & "\Erro" & wfile & ".txt", True)
            file.WriteLine("Erro update endereco: " & Sql_end & "Coleta: " & idcoleta & " - " & Now())

            file.Close()

        End Try

        Funcoes.fnMovEnd(idendereco, quantidade, tipomovimento, lbloperador.Text, numtransacao)

    End Function

    ''' <summary>
    ''' Return confirms the deposit. Marking it handled stops the key from being processed further,
    ''' and habilita_operacao runs only when the box holds some text. Any other key is passed
    ''' through SoNumeros, and a zero result discards the key.
    ''' </summary>
    Private Sub Txt_deposito_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_deposito.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True

            If txt_deposito.TextLength > 0 Then
                habilita_operacao()
            Else
                MsgBox("Falta definir o Deposito", MsgBoxStyle.Critical, "Ops...")
            End If
        Else
            Dim intChar As Short = Asc(e.KeyChar)
            intChar = SoNumeros(intChar)
            If intChar = 0 Then e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Entering and leaving the deposit, quantity and operator boxes switches their background
    ''' between Beige and White to show which field has focus.
    ''' </summary>
    Private Sub Txt_deposito_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_deposito.Enter
        txt_deposito.BackColor = Color.Beige
    End Sub

    Private Sub Txt_deposito_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_deposito.Leave
        txt_deposito.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Uses the same SoNumeros filter as the deposit box, but Return has no special case here, so
    ''' whether it gets through depends only on SoNumeros.
    ''' </summary>
    Private Sub Txt_codprod_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_codprod.KeyPress
        Dim intChar As Short = Asc(e.KeyChar)
        intChar = SoNumeros(intChar)
        If intChar = 0 Then e.Handled = True
    End Sub

    Private Sub Txt_qtsaida_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_qtsaida.Enter
        txt_qtsaida.BackColor = Color.Beige
    End Sub


    ''' <summary>
    ''' Opens FrmSaidaVirtual with "V" as a modal dialog, so this screen waits until that form
    ''' closes.
    ''' </summary>
    Private Sub btn_virtual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_virtual.Click
        Dim saida_v As New FrmSaidaVirtual("V")
        saida_v.ShowDialog()
    End Sub

    Private Sub Txt_qtsaida_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_qtsaida.Leave
        txt_qtsaida.BackColor = Color.White
    End Sub

    Private Sub Txt_operador_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_operador.Enter
        txt_operador.BackColor = Color.Beige
    End Sub

    Private Sub Txt_operador_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_operador.Leave
        txt_operador.BackColor = Color.White

    End Sub


End Class
