<Collection("Program")>
Public Class MainWindowTests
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
        ' This default instance is the window the splash screen is expected to have shown before
        ' closing.
        Dim main As Form1 = Zaltarex.My.MyProject.Forms.Form1
        Assert.True(main.Visible)
        Assert.True(ProgramFolders.ServerAnswers())
        ' Zaltarex is the title of the server's start page, so this proves the page was actually
        ' fetched.
        Assert.Equal("Zaltarex", main.CEXWB1.DocumentTitle)
    End Sub

    <Fact>
    Public Sub MainWindowOpensOnTheStartPageAndItsTitleFollowsThePage()
        Dim main As Form1 = folders.ShowMain()
        Assert.Equal("Zaltarex", main.Text)
        ' The start page is requested with ?nopopup; the server matches on the path alone, so the
        ' query doesn't change the page.
        Assert.Equal("http://127.0.0.1:1200/?nopopup", main.CEXWB1.LocationUrl)
        Assert.Contains(ProgramFolders.AllControls(main.CEXWB1), Function(c) c.Text = "Create a new database")

        ' DocumentTitle is set by hand and TitleChange is raised directly, so the form's handler
        ' is tested without any navigation.
        main.CEXWB1.DocumentTitle = "My Notes - Zaltarex"
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "TitleChange", New csExWB.TitleChangeEventArgs)
        Assert.Equal("My Notes - Zaltarex", main.Text)
        main.CEXWB1.DocumentTitle = "http://127.0.0.1:1200/untitled"
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "TitleChange", New csExWB.TitleChangeEventArgs)
        Assert.Equal("Zaltarex", main.Text)
    End Sub

    <Fact>
    Public Sub MenuItemsHandTheirCallsToThePage()
        Dim main As Form1 = folders.ShowMain()
        Dim calls As New Dictionary(Of ToolStripMenuItem, String) From {
            {main.TopicToolStripMenuItem1, "javascript:NewTopic()"},
            {main.ContactProfileToolStripMenuItem1, "javascript:NewProfile()"},
            {main.DashboardToolStripMenuItem1, "javascript:Goto(0)"},
            {main.QuickNoteToolStripMenuItem, "javascript:Goto(1)"},
            {main.DataToolStripMenuItem1, "javascript:Goto(2)"},
            {main.PeopleToolStripMenuItem1, "javascript:Goto(3)"},
            {main.SearchInTheDatabaseToolStripMenuItem, "javascript:FocusOnSearch()"},
            {main.SnapbackToolStripMenuItem, "javascript:GoBack()"},
            {main.CustomizeToolStripMenuItem1, "javascript:Goto(4,0)"},
            {main.OptionsToolStripMenuItem1, "javascript:Goto(4,1)"},
            {main.AboutToolStripMenuItem1, "javascript:ShowAbout()"}}
        For Each item As KeyValuePair(Of ToolStripMenuItem, String) In calls
            item.Key.PerformClick()
            Assert.Equal(item.Value, main.CEXWB1.StatusText)
            Assert.Equal("http://127.0.0.1:1200/?nopopup", main.CEXWB1.LocationUrl)
        Next
        Assert.Equal(Keys.Control Or Keys.N, main.TopicToolStripMenuItem1.ShortcutKeys)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensTheManualAndTheWebPages()
        Dim main As Form1 = folders.ShowMain()
        ' The test deletes folders.Opened first so that only these four clicks are counted.
        File.Delete(folders.Opened)
        main.ContentsToolStripMenuItem1.PerformClick()
        main.IndexToolStripMenuItem1.PerformClick()
        main.ZaltarexWebsiteToolStripMenuItem.PerformClick()
        main.CheckUpdateToolStripMenuItem.PerformClick()
        ' The wait counts non-empty lines until all four items appear; their order isn't checked,
        ' since the asserts below use Contains.
        ProgramFolders.WaitFor(Function() folders.OpenedFiles().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length = 4)
        Dim opened As String() = folders.OpenedFiles().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Contains(Path.Combine(folders.App, "CodeX", "usermanual.pdf"), opened)
        Assert.Contains("http://help.vendor.example", opened)
        Assert.Contains("http://www.vendor.example", opened)
        Assert.Contains("http://www.vendor.example/download/", opened)
    End Sub

    <Fact>
    Public Sub LinkToANewWindowOpensThePopUpAndTheProxyPageShrinksIt()
        Dim main As Form1 = folders.ShowMain()
        ProgramFolders.ClickLink(main.CEXWB1, "Proxy settings")
        Dim popup As Form2 = Zaltarex.My.MyProject.Forms.Form2
        Assert.True(popup.Visible)
        Assert.Equal("http://127.0.0.1:1200/?nopopup", main.CEXWB1.LocationUrl)
        Assert.Equal("http://127.0.0.1:1200/SetProxy", popup.CEXWB1.LocationUrl)
        Assert.Equal("Proxy settings", popup.Text)
        ' For the proxy page the pop-up is expected to hide its menu and take a fixed size of 330
        ' by 278.
        Assert.False(popup.MenuStrip1.Visible)
        Assert.Equal(New Drawing.Size(330, 278), popup.Size)
    End Sub

    <Fact>
    Public Sub PopUpFileMenuPreviewsPrintsAndCloses()
        Dim popup As Form2 = Zaltarex.My.MyProject.Forms.Form2
        folders.StartServer()
        popup.Show()
        popup.CEXWB1.Navigate("http://127.0.0.1:1200/")
        Assert.Equal("Zaltarex", popup.Text)
        ' Unlike the proxy page, the start page leaves the pop-up's menu visible.
        Assert.True(popup.MenuStrip1.Visible)

        Dim previewShown As Boolean = False
        ' The callback closes the preview dialog once it is open and returns False until then;
        ' previewShown proves that the dialog appeared.
        ProgramFolders.Answer(Function()
                                  Dim preview As Form = Application.OpenForms.OfType(Of PrintPreviewDialog).FirstOrDefault()
                                  If preview Is Nothing Then Return False
                                  previewShown = True
                                  preview.Close()
                                  Return True
                              End Function)
        popup.PrintPreviewToolStripMenuItem.PerformClick()
        Assert.True(previewShown)

        ' Printing is checked by counting the files in HOME/PDF before and after, so the test
        ' expects the print to come out as a new PDF file there.
        Dim pdfFolder As String = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Directory.CreateDirectory(pdfFolder)
        Dim before As Integer = Directory.GetFiles(pdfFolder).Length
        ProgramFolders.Answer(Function()
                                  ' The print dialog is found by its Print caption and accepted
                                  ' through its AcceptButton.
                                  Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Print")
                                  If dialog Is Nothing Then Return False
                                  dialog.AcceptButton.PerformClick()
                                  Return True
                              End Function)
        popup.PrintToolStripMenuItem.PerformClick()
        ProgramFolders.WaitFor(Function() Directory.GetFiles(pdfFolder).Length > before)

        ' Closing from the menu must dispose the pop-up, not merely hide it.
        popup.CloseThisWindowToolStripMenuItem.PerformClick()
        Assert.True(popup.IsDisposed)
    End Sub

    <Fact>
    Public Sub DraggingOverThePageBringsUpTheDropPanelAndLeavingPutsItBack()
        Dim main As Form1 = folders.ShowMain()
        ' Any FileDrop data will do here; folders.Opened just supplies a path.
        Dim files As New DataObject(DataFormats.FileDrop, {folders.Opened})
        Dim drag As New DragEventArgs(files, 0, 10, 10, DragDropEffects.All, DragDropEffects.None)
        ProgramFolders.Raise(main.CEXWB1, "OnDragEnter", drag)
        Assert.True(main.TransPanel1.Visible)
        Assert.Equal(0, main.Controls.GetChildIndex(main.TransPanel1))

        ' Leaving must send the panel to the back, which is the last child index.
        ProgramFolders.Raise(main.TransPanel1, "OnDragLeave", EventArgs.Empty)
        Assert.Equal(main.Controls.Count - 1, main.Controls.GetChildIndex(main.TransPanel1))

        ' The panel is put in front again before the click, which must then hide it.
        main.TransPanel1.BringToFront()
        ProgramFolders.Raise(main.TransPanel1, "OnClick", EventArgs.Empty)
        Assert.False(main.TransPanel1.Visible)
    End Sub

    <Fact>
    Public Sub PageMessagesAreAskedOrShown()
        Dim main As Form1 = folders.ShowMain()
        Dim shown As New List(Of String)
        ' Each message is answered by naming the button to press, and its text is collected in
        ' shown.
        Dim confirm As New csExWB.DocHostShowUIShowMessageEventArgs With {.type = &H21, .text = "Delete this topic?"}
        ProgramFolders.AnswerMessageBox("Yes", shown)
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "WBDocHostShowUIShowMessage", confirm)
        ' Answering Yes must set result to 1 and answering No must set it to 0; handled must be
        ' true in both cases.
        Assert.Equal(1, confirm.result)
        Assert.True(confirm.handled)

        Dim refused As New csExWB.DocHostShowUIShowMessageEventArgs With {.type = &H21, .text = "Delete this topic?"}
        ProgramFolders.AnswerMessageBox("No", shown)
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "WBDocHostShowUIShowMessage", refused)
        Assert.Equal(0, refused.result)
        Assert.True(refused.handled)

        Dim information As New csExWB.DocHostShowUIShowMessageEventArgs With {.type = &H30, .text = "Saved."}
        ProgramFolders.AnswerMessageBox("OK", shown)
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "WBDocHostShowUIShowMessage", information)
        Assert.True(information.handled)

        ProgramFolders.AnswerMessageBox("OK", shown)
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "WBDocHostShowUIShowMessage", New csExWB.DocHostShowUIShowMessageEventArgs With {.type = &H10, .text = "Stop"})
        ' All four texts, in this order, show that each message reached a message box, including
        ' the two that have no result to check.
        Assert.Equal({"Delete this topic?", "Delete this topic?", "Saved.", "Stop"}, shown)
    End Sub

    <Fact>
    Public Sub ScriptClosingTheWindowEndsTheProgram()
        Dim main As Form1 = folders.ShowMain()
        ' The control raises WindowClosing when a page script closes its window; here the event is
        ' raised directly and must end the program by closing every form.
        ProgramFolders.RaiseBrowserEvent(main.CEXWB1, "WindowClosing", New csExWB.WindowClosingEventArgs)
        ProgramFolders.WaitFor(Function() Application.OpenForms.Count = 0)
    End Sub
End Class
