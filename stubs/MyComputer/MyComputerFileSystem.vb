' Stand-in for My.Computer.FileSystem, compiled into Zaltarex: under Mono the run-time's CopyFile
' takes a file for a folder, so each member that Zaltarex calls hands on to
' Microsoft.VisualBasic.FileIO.FileSystem instead. Backslashes become slashes, as MONO_IOMAP=all
' does for the other file calls.
Imports VbFileSystem = Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO

Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly fileSystemProxy As New MyFileSystem

        ''' <summary>
        ''' Shadows hides the base class's FileSystem, so My.Computer.FileSystem gives this class
        ''' rather than the library's FileSystemProxy.
        ''' </summary>
        Public Shadows ReadOnly Property FileSystem As MyFileSystem
            Get
                Return fileSystemProxy
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Private Shared Function Local(ByVal path As String) As String
            Return path.Replace("\", "/")
        End Function

        Public Function FileExists(ByVal file As String) As Boolean
            Return VbFileSystem.FileExists(Local(file))
        End Function

        Public Function DirectoryExists(ByVal directory As String) As Boolean
            Return VbFileSystem.DirectoryExists(Local(directory))
        End Function

        Public Function ReadAllText(ByVal file As String) As String
            Return VbFileSystem.ReadAllText(Local(file))
        End Function

        Public Sub WriteAllText(ByVal file As String, ByVal text As String, ByVal append As Boolean)
            VbFileSystem.WriteAllText(Local(file), text, append)
        End Sub

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As UIOption, Optional ByVal onUserCancel As UICancelOption = UICancelOption.ThrowException)
            VbFileSystem.CopyFile(Local(sourceFileName), Local(destinationFileName), showUI, onUserCancel)
        End Sub

        Public Sub CopyDirectory(ByVal sourceDirectoryName As String, ByVal destinationDirectoryName As String, ByVal showUI As UIOption, Optional ByVal onUserCancel As UICancelOption = UICancelOption.ThrowException)
            VbFileSystem.CopyDirectory(Local(sourceDirectoryName), Local(destinationDirectoryName), showUI, onUserCancel)
        End Sub
    End Class
End Namespace
