<Collection("Program")>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly folders As ProgramFolders

    Public Sub New(ByVal folders As ProgramFolders)
        Me.folders = folders
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramFolders.CloseForms()
    End Sub

    <Fact>
    Public Sub SplashStartsTheServerShowsTheMainWindowAndCloses()
        ProgramFolders.StopServer()
        Dim splash As New SplashScreen1
        splash.Show()
        ProgramFolders.WaitFor(Function() splash.IsDisposed)
        Dim main As Form1 = Zaltarex.My.MyProject.Forms.Form1
        Assert.True(main.Visible)
        Assert.True(ProgramFolders.ServerAnswers())
        Assert.Equal("Zaltarex", main.CEXWB1.DocumentTitle)
    End Sub
End Class
