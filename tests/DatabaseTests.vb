<Collection("Program")>
Public Class DatabaseTests
    Implements IDisposable

    Private ReadOnly folders As ProgramFolders
    Private ReadOnly databases As String

    Public Sub New(ByVal folders As ProgramFolders)
        Me.folders = folders
        databases = Path.Combine(folders.Root, "databases " & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(databases)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ProgramFolders.CloseForms()
    End Sub

    ''' <summary>
    ''' Read afresh on each call, so it shows what the server last wrote; it throws if the server
    ''' hasn't written the file yet.
    ''' </summary>
    Private Function CurrentDB() As String
        Return File.ReadAllText(Path.Combine(folders.App, "CodeX", "settings", "CurrentDB"))
    End Function

    ' A database folder as the server creates it, holding a file and a folder, opened in the main window.
    Private Function ShowDatabase() As Form1
        Dim database As String = Path.Combine(databases, "Work.pgco")
        ' The pictures folder sits next to notes.txt, and the server lists entries sorted, so
        ' notes.txt comes first: its Open and Save as links are the first of their kind on the
        ' page.
        Directory.CreateDirectory(Path.Combine(database, "temp", "dragged", "pictures"))
        File.WriteAllText(Path.Combine(database, "temp", "dragged", "notes.txt"), "notes")
        File.WriteAllText(Path.Combine(database, "temp", "dragged", "pictures", "sea.png"), "sea")
        Dim main As Form1 = folders.ShowMain()
        ' Base64Encode has to match the server's QueryValue, which decodes the raw field as UTF-8
        ' Base64 without any URL decoding.
        main.CEXWB1.Navigate("http://127.0.0.1:1200/start/loader.php?DB_to_load=" & main.Base64Encode(database))
        ' The title is the folder name without its extension, so Work.pgco gives Work - Zaltarex;
        ' a refused folder would leave a different title here.
        Assert.Equal("Work - Zaltarex", main.Text)
        Return main
    End Function

    <Fact>
    Public Sub CreatingADatabaseMakesItsFolderAndOpensIt_CancellingChangesNothing()
        Dim main As Form1 = folders.ShowMain()
        ' The name is given without an extension, while the folder the test then expects carries
        ' .pgco.
        ProgramFolders.AnswerFileDialog(main.SaveFileDialog1, Path.Combine(databases, "My Notes"))
        ProgramFolders.ClickLink(main.CEXWB1, "Create a new database")
        Dim database As String = Path.Combine(databases, "My Notes.pgco")
        ' The server's DB_to_create branch makes temp/dragged before opening, and OpenDatabase
        ' accepts only folders that hold a temp subfolder.
        Assert.True(Directory.Exists(Path.Combine(database, "temp", "dragged")))
        Assert.Equal(database, CurrentDB())
        Assert.Equal("My Notes - Zaltarex", main.Text)

        ' This time the dialog is cancelled, so nothing may change: there is still one database
        ' folder, the same CurrentDB and the same title.
        ProgramFolders.Answer(Function() ProgramFolders.ClickWhenShown(main.SaveFileDialog1, "cancelButton"))
        ProgramFolders.ClickLink(main.CEXWB1, "Create a new database")
        Assert.Equal({database}, Directory.GetDirectories(databases))
        Assert.Equal(database, CurrentDB())
        Assert.Equal("My Notes - Zaltarex", main.Text)
    End Sub

    <Fact>
    Public Sub OpeningADatabaseLoadsTheChosenFolder_AFolderThatIsNoDatabaseIsRefused()
        Dim main As Form1 = ShowDatabase()
        ' The accented name checks that a non-ASCII path survives the UTF-8 Base64 round trip
        ' through the query and comes back intact in CurrentDB and in the title.
        Dim other As String = Path.Combine(databases, "Café.pgco")
        Directory.CreateDirectory(Path.Combine(other, "temp", "dragged"))
        main.FolderBrowserDialog1.SelectedPath = other
        ProgramFolders.Answer(Function() ProgramFolders.ClickWhenShown(main.FolderBrowserDialog1, "okButton"))
        ProgramFolders.ClickLink(main.CEXWB1, "Open a database")
        Assert.Equal("Café - Zaltarex", main.Text)
        Assert.Equal(other, CurrentDB())

        ' The databases folder itself has no temp subfolder, so OpenDatabase refuses it and
        ' returns before writing CurrentDB, which must still name Café.pgco.
        main.FolderBrowserDialog1.SelectedPath = databases
        ProgramFolders.Answer(Function() ProgramFolders.ClickWhenShown(main.FolderBrowserDialog1, "okButton"))
        ProgramFolders.ClickLink(main.CEXWB1, "Open a database")
        Assert.Contains(ProgramFolders.AllControls(main.CEXWB1), Function(c) c.Text.Contains("is not a Zaltarex database"))
        Assert.Equal(other, CurrentDB())
    End Sub

    <Fact>
    Public Sub ADatabaseNamedOnTheCommandLineOpens()
        Dim database As String = Path.Combine(databases, "From Shell.pgco")
        Directory.CreateDirectory(Path.Combine(database, "temp", "dragged"))
        folders.StartServer()
        Dim program As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Zaltarex.exe") & """ """ & database & """") With {.UseShellExecute = False}
        ' MONO_IOMAP=all lets the program's backslashed paths resolve on the slash-separated,
        ' case-sensitive file system.
        program.EnvironmentVariables("MONO_IOMAP") = "all"
        Using started As Process = Process.Start(program)
            Try
                ' AndAlso keeps CurrentDB() from being read before the file exists, which would
                ' throw inside the wait.
                ProgramFolders.WaitFor(Function() File.Exists(Path.Combine(folders.App, "CodeX", "settings", "CurrentDB")) AndAlso CurrentDB() = database)
                ' The check uses Contains rather than Equal because the server trims whitespace
                ' and surrounding quotes from this file, so the path may be written quoted.
                Assert.Contains(database, File.ReadAllText(Path.Combine(folders.App, "CodeX", "DB_to_load")))
            Finally
                ' The process is killed in Finally so that a failed wait doesn't leave the second
                ' program running.
                started.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OpenHandsTheDocumentToItsProgram()
        Dim main As Form1 = ShowDatabase()
        ' The test deletes folders.Opened first and then waits for OpenedFiles() to become
        ' non-empty, expecting one line ending in a line feed for each opened item.
        File.Delete(folders.Opened)
        ProgramFolders.ClickLink(main.CEXWB1, "Open")
        ProgramFolders.WaitFor(Function() folders.OpenedFiles() <> "")
        Assert.Equal(Path.Combine(databases, "Work.pgco", "temp", "dragged", "notes.txt") & vbLf, folders.OpenedFiles())
        Assert.Equal("javascript:ResetURL()", main.CEXWB1.StatusText)
    End Sub

    <Fact>
    Public Sub SaveAsCopiesTheFileOrTheWholeFolder()
        Dim main As Form1 = ShowDatabase()
        Dim savedFile As String = Path.Combine(databases, "copy of notes.txt")
        ProgramFolders.AnswerFileDialog(main.SaveFileDialog1, savedFile)
        ' Index 0 is the Save as link for notes.txt and index 1 the one for the pictures folder,
        ' following the server's sorted listing.
        ProgramFolders.ClickLink(main.CEXWB1, "Save as", 0)
        Assert.Equal("notes", File.ReadAllText(savedFile))
        Assert.Equal("javascript:ResetURL()", main.CEXWB1.StatusText)

        ' A folder saved after a file keeps the name given, without the file's extension.
        Dim savedFolder As String = Path.Combine(databases, "copy of pictures")
        ProgramFolders.AnswerFileDialog(main.SaveFileDialog1, savedFolder)
        ProgramFolders.ClickLink(main.CEXWB1, "Save as", 1)
        Assert.Equal("sea", File.ReadAllText(Path.Combine(savedFolder, "sea.png")))
    End Sub

    <Fact>
    Public Sub DroppedFilesAreCopiedIntoTheDatabase_WithCtrlShortcutsAreMade()
        Dim main As Form1 = ShowDatabase()
        Dim source As String = Path.Combine(databases, "outside")
        Directory.CreateDirectory(Path.Combine(source, "album"))
        File.WriteAllText(Path.Combine(source, "letter.txt"), "letter")
        File.WriteAllText(Path.Combine(source, "album", "one.png"), "one")
        Dim files As New DataObject(DataFormats.FileDrop, {Path.Combine(source, "letter.txt"), Path.Combine(source, "album")})
        Dim dragged As String = Path.Combine(databases, "Work.pgco", "temp", "dragged")

        ' KeyState uses the DragEventArgs bits, where 1 is the left mouse button and 8 is Ctrl. So
        ' 9 is a Ctrl-drag and must give Link, 0 gives Copy, and data without a FileDrop gives
        ' None.
        Assert.Equal(DragDropEffects.Copy, Drag(main, "OnDragEnter", files, 0))
        Assert.Equal(DragDropEffects.Link, Drag(main, "OnDragEnter", files, 9))
        Assert.Equal(DragDropEffects.None, Drag(main, "OnDragEnter", New DataObject(DataFormats.Text, "text"), 0))

        ' With keyState 0 both the file and the whole album folder are copied into temp/dragged of
        ' the open database.
        Drag(main, "OnDragDrop", files, 0)
        Assert.Equal("letter", File.ReadAllText(Path.Combine(dragged, "letter.txt")))
        Assert.Equal("one", File.ReadAllText(Path.Combine(dragged, "album", "one.png")))
        Assert.Equal("javascript:GetImported()", main.CEXWB1.StatusText)

        Drag(main, "OnDragDrop", files, 8)
        Assert.Equal(Path.Combine(source, "letter.txt"), LinkTarget(Path.Combine(dragged, "letter.txt.lnk")))
        Assert.Equal(Path.Combine(source, "album"), LinkTarget(Path.Combine(dragged, "album.lnk")))

        ' The loader address has no fragment, so navigating to it again refetches the page and
        ' lists the new entries.
        main.CEXWB1.Navigate(main.CEXWB1.LocationUrl)
        Assert.Contains(ProgramFolders.AllControls(main.CEXWB1), Function(c) c.Text = "letter.txt.lnk")
    End Sub

    Private Declare Function readlink Lib "libc" (ByVal path As String, ByVal buffer As Byte(), ByVal size As Integer) As Integer

    Private Shared Function LinkTarget(ByVal link As String) As String
        Dim buffer(4095) As Byte
        ' readlink returns the byte count without a terminating NUL, and that count bounds the
        ' decode; a failed call returns -1, which makes GetString throw.
        Return Text.Encoding.UTF8.GetString(buffer, 0, readlink(link, buffer, buffer.Length))
    End Function

    ''' <summary>
    ''' Builds a drag at point (10, 10) that allows every effect and starts at None. It then raises
    ''' the named protected handler on TransPanel1 and returns the Effect that the handler set.
    ''' </summary>
    Private Shared Function Drag(ByVal main As Form1, ByVal handler As String, ByVal data As DataObject, ByVal keyState As Integer) As DragDropEffects
        Dim e As New DragEventArgs(data, keyState, 10, 10, DragDropEffects.All, DragDropEffects.None)
        ProgramFolders.Raise(main.TransPanel1, handler, e)
        Return e.Effect
    End Function

    <Fact>
    Public Sub QuitClosesTheWindowEndsTheServerAndTheProgram()
        Dim main As Form1 = folders.ShowMain()
        ' Quitting must dispose the window at once; after that, the server must stop answering and
        ' every form must close, each within WaitFor's polling.
        main.QuitZaltarexToolStripMenuItem1.PerformClick()
        Assert.True(main.IsDisposed)
        ProgramFolders.WaitFor(Function() Not ProgramFolders.ServerAnswers())
        ProgramFolders.WaitFor(Function() Application.OpenForms.Count = 0)
    End Sub
End Class
