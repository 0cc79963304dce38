' Stand-in for the Windows Script Host object library (a COM library): a shortcut is made as a
' symbolic link.
Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Sub Save()
    End Interface

    Public Class WshShellClass
        Public Function CreateShortcut(ByVal PathLink As String) As IWshShortcut
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Private Declare Function symlink Lib "libc" (ByVal target As String, ByVal linkpath As String) As Integer

        Private ReadOnly linkPath As String

        Public Sub New(ByVal linkPath As String)
            Me.linkPath = linkPath.Replace("\", "/")
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath

        Public Sub Save() Implements IWshShortcut.Save
            ' An existing link path makes this throw, whereas Windows Script Host's Save
            ' overwrites the shortcut.
            If symlink(TargetPath, linkPath) <> 0 Then
                Throw New System.IO.IOException("The shortcut " & linkPath & " could not be made.")
            End If
        End Sub
    End Class
End Namespace
