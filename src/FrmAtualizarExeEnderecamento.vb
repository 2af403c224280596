' Replaces ellenia.exe with ellenia2.exe in the application folder, starts the replaced executable
' minimized, and closes the form, all during Load. copiarDiretorio copies a directory tree
' recursively, either overwriting or keeping existing files, and teste starts a batch file in the
' application folder when it is found.
Imports System.IO

Public Class FrmAtualizarExeEnderecamento
    Private Sub FrmAtualizarExeEnderecamento_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim srcPath As Object = Application.StartupPath + "\ellenia2.exe"
        Dim targetPath As Object = Application.StartupPath + "\ellenia.exe"

        ' The copy must finish before Shell so the started process runs the copied file. Both
        ' paths name files, so they are copied as a file, not as folders.
        File.Copy(srcPath, targetPath, True)

        ' Shell returns once the process has started, without waiting for it, so the form closes
        ' while the new executable runs.
        Shell(targetPath, AppWinStyle.MinimizedFocus)

        Me.Close()


    End Sub

    ''' <summary>
    ''' Copies this level's files first, then recurses into each subdirectory, passing the same
    ''' Sobrepor flag down.
    ''' </summary>
    Sub copiarDiretorio(ByVal CaminhoFonte As String, ByVal CaminhoDestino As String, Optional ByVal Sobrepor As Boolean = False)
        Dim dirFonte As New DirectoryInfo(CaminhoFonte)
        Dim dirDestino As New DirectoryInfo(CaminhoDestino)
        Dim arquivo As FileInfo
        Dim subDiretorio As DirectoryInfo
        If dirFonte.Exists Then
            ' Only the immediate parent must exist; during recursion that parent is the
            ' destination folder just handled, so nested levels succeed.
            If Not (dirDestino.Parent.Exists) Then
                Throw New DirectoryNotFoundException(" O diretório de destino não existe : " & dirDestino.FullName)
            End If
            If Not (dirDestino.Exists) Then
                ' This box appears once for every destination folder created, subfolders included.
                MsgBox("O diretorio destino não existe , vou criá-lo", MsgBoxStyle.Critical, "Copia")
                dirDestino.Create()
            End If
            For Each arquivo In dirFonte.GetFiles
                If Sobrepor Then
                    arquivo.CopyTo(Path.Combine(dirDestino.FullName, arquivo.Name), True)
                Else
                    ' When not overwriting, files already at the destination are skipped, so
                    ' CopyTo never fails on them.
                    If Not (File.Exists(Path.Combine(dirDestino.FullName, arquivo.Name))) Then
                        arquivo.CopyTo(Path.Combine(dirDestino.FullName, arquivo.Name), False)
                    End If
                End If
            Next
            For Each subDiretorio In dirFonte.GetDirectories
                copiarDiretorio(subDiretorio.FullName, Path.Combine(dirDestino.FullName, subDiretorio.Name), Sobrepor)
            Next
        Else
            Throw New DirectoryNotFoundException("Diretório origem não existe " & dirFonte.FullName)
        End If
    End Sub

    Sub teste()
        Dim stringDestinationPath As String = Application.StartupPath + "\atualiza_eMidia.bat "

        If Dir(stringDestinationPath) = Nothing Then
        Else
            Shell(stringDestinationPath, AppWinStyle.MinimizedFocus)
        End If


    End Sub
End Class
