' Stand-in for My.Computer.FileSystem: in Mono's Visual Basic runtime its DeleteFile(file, showUI,
' recycle) deletes a directory of that name instead, and so fails on a file. Every member the
' program calls hands on to Microsoft.VisualBasic.FileIO.FileSystem, which does the work right.
Imports Microsoft.VisualBasic.FileIO

Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property FileSystem As New FileSystemCalls
    End Class

    Friend Class FileSystemCalls

        Public Function FileExists(ByVal file As String) As Boolean
            Return FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub CreateDirectory(ByVal directory As String)
            FileIO.FileSystem.CreateDirectory(directory)
        End Sub

        Public Sub DeleteDirectory(ByVal directory As String, ByVal onDirectoryNotEmpty As DeleteDirectoryOption)
            FileIO.FileSystem.DeleteDirectory(directory, onDirectoryNotEmpty)
        End Sub

        Public Sub DeleteFile(ByVal file As String)
            FileIO.FileSystem.DeleteFile(file)
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption)
            FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub

        Public Sub RenameFile(ByVal file As String, ByVal newName As String)
            FileIO.FileSystem.RenameFile(file, newName)
        End Sub
    End Class

End Namespace
