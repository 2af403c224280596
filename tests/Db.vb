Imports System.Configuration
Imports MySql.Data.MySqlClient

''' <summary>Puts a test's rows in the program's database and reads back what the program wrote.</summary>
Public Module Db
    Public ReadOnly Conexao As String = ConfigurationManager.ConnectionStrings("ConexaoMySql").ConnectionString

    Private Function Comando(cn As MySqlConnection, sql As String, valores() As Object) As MySqlCommand
        Dim cmd As New MySqlCommand(sql, cn)
        For i = 0 To valores.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, valores(i))
        Next
        Return cmd
    End Function

    Public Sub Exec(sql As String, ParamArray valores() As Object)
        Using cn As New MySqlConnection(Conexao)
            cn.Open()
            Comando(cn, sql, valores).ExecuteNonQuery()
        End Using
    End Sub

    Public Function Valor(sql As String, ParamArray valores() As Object) As Object
        Using cn As New MySqlConnection(Conexao)
            cn.Open()
            Return Comando(cn, sql, valores).ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' The program's connections still open on the server, once the idle pooled ones are let go. The relay
    ''' closes the server's side of a closed connection a moment later, so this waits up to 2 s for the count
    ''' to come down to ate.
    ''' </summary>
    Public Function Abertas(Optional ate As Long = Long.MaxValue) As Long
        Dim n As Long
        For i = 1 To 20
            MySqlConnection.ClearAllPools()
            n = CLng(Valor("SELECT count(*) FROM information_schema.processlist WHERE user = 'ellenia'"))
            If n <= ate Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return n
    End Function

    ''' <summary>Empties the tables a test fills.</summary>
    Public Sub Esvaziar(ParamArray tabelas() As String)
        For Each t In tabelas
            Exec("DELETE FROM " & t)
        Next
    End Sub
End Module
