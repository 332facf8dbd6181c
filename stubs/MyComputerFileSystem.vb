' Stand-in for My.Computer.FileSystem, compiled only off Windows: Mono's My.Computer.FileSystem.CopyFile with
' UIOption and UICancelOption copies as a directory and fails, and Mono's copy of a file onto itself empties it.
' This partial My.MyComputer binds the program's My.Computer.FileSystem calls to the members below, which hand
' on to Microsoft.VisualBasic.FileIO.FileSystem.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Public Function FileExists(ByVal file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(file)
        End Function

        Public Sub CreateDirectory(ByVal directory As String)
            Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(directory)
        End Sub

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            ' Mono empties a file that is copied onto itself before it fails; refuse that copy as Windows does.
            If IO.Path.GetFullPath(sourceFileName.Replace("\", "/")) = IO.Path.GetFullPath(destinationFileName.Replace("\", "/")) Then
                Throw New IO.IOException("The source and the destination are the same file.")
            End If
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, showUI, onUserCancel)
        End Sub
    End Class
End Namespace
