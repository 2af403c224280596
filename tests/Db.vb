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

    ''' <summary>Empties the tables a test fills.</summary>
    Public Sub Esvaziar(ParamArray tabelas() As String)
        For Each t In tabelas
            Exec("DELETE FROM " & t)
        Next
    End Sub
End Module
