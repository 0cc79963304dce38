Imports System.Text
Imports System.IO
Imports System.Security.Permissions

''' <summary>
''' Hosts an embedded browser on a local web interface and connects it to the desktop through two
''' channels. Menu handlers call page functions by navigating to "javascript:" URLs. In the other
''' direction, the page signals commands by changing the URL fragment, which NavigateComplete2
''' parses into launch, save, create-database and open-database actions. A transparent panel covers
''' the browser during file drags, so dropped items are copied or linked into the database's
''' temp\dragged folder before the page's GetImported runs. SaveFileDialog1 is shared by every save
''' and create path, and closing the form force-ends the local server processes.
''' </summary>
<System.Security.Permissions.PermissionSetAttribute(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust"), _
 System.Runtime.InteropServices.ComVisibleAttribute(True)> _
Public Class Form1

    ''' <summary>
    ''' ANSI ShellExecute from shell32, used to open URLs and documents with their default handler
    ''' and to run taskkill; every caller ignores the returned handle.
    ''' </summary>
    Public Declare Function ShellExecuteA Lib "shell32.dll" (ByVal hWnd As IntPtr, _
ByVal lpOperation As String, ByVal lpFile As _
String, ByVal lpParameters As String, ByVal lpDirectory As _
String, ByVal nShowCmd As Int32) As IntPtr


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A database file passed on the command line, found after its first character, makes the
        ' form start on the loader page instead of the normal start page.
        If Command.IndexOf(".pgco") > 0 Then
            ' The whole command-line text is written to a fixed file; False overwrites any
            ' previous content instead of appending to it.
            My.Computer.FileSystem.WriteAllText("C:\Program Files\Zaltarex\CodeX\DB_to_load", Command, False)
            CEXWB1.Navigate("http://127.0.0.1:1200/start/loader.php")
        Else
            CEXWB1.Navigate("http://127.0.0.1:1200/?nopopup")
        End If
        ' Filling the client area lets the panel cover the whole browser whenever it is brought to
        ' the front to catch a drag.
        TransPanel1.Dock = DockStyle.Fill

    End Sub


    ''' <summary>
    ''' Inverse of Base64Encode, reading UTF-8 bytes; Convert.FromBase64String throws
    ''' FormatException on malformed input, and the result is returned as Object because no type is
    ''' declared.
    ''' </summary>
    Public Function Base64Decode(ByVal encodedText As String)
        Return System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(encodedText))
    End Function
    ''' <summary>
    ''' UTF-8 then Base64 carries any path through a query string as plain letters, digits and
    ''' "+/="; for example "abc" encodes to "YWJj".
    ''' </summary>
    Public Function Base64Encode(ByVal originalText As String)
        Return Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(originalText))
    End Function

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        ShellExecuteA(Me.Handle, "open", "http://help.vendor.example", "", "", AppWinStyle.NormalNoFocus)
    End Sub

    Private Sub ZaltarexOfficialWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZaltarexOfficialWebsiteToolStripMenuItem.Click
        ShellExecuteA(Me.Handle, "open", "http://www.vendor.example", "", "", AppWinStyle.NormalNoFocus)
    End Sub

    ''' <summary>
    ''' Reads the current database folder from the install folder's settings file, falling back to
    ''' the per-user VirtualStore copy where Windows redirects writes to Program Files; if neither
    ''' file exists, ReadAllText throws FileNotFoundException.
    ''' </summary>
    Private Function LoadDBPath() As String

        If My.Computer.FileSystem.FileExists("C:\Program Files\Zaltarex\CodeX\settings\CurrentDB") Then
            Return My.Computer.FileSystem.ReadAllText("C:\Program Files\Zaltarex\CodeX\settings\CurrentDB")
        Else
            Return My.Computer.FileSystem.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) + "\VirtualStore\Program Files\Zaltarex\CodeX\settings\CurrentDB")
        End If
    End Function

    ''' <summary>
    ''' Returns False both for files and for paths that do not exist, so callers send missing paths
    ''' down their file-copy branch.
    ''' </summary>
    Private Function IsFolder(ByVal sPath As String) As Boolean
        Return My.Computer.FileSystem.DirectoryExists(sPath)
    End Function

    ''' <summary>
    ''' Fragment commands are acted on only when the current URL is absolute http on the loopback
    ''' host and port that the form itself navigates to.
    ''' </summary>
    Private Function IsLocalInterface(ByVal url As String) As Boolean
        Dim location As Uri = Nothing
        If Not Uri.TryCreate(url, UriKind.Absolute, location) Then
            Return False
        End If
        Return location.Scheme = Uri.UriSchemeHttp AndAlso location.Host = "127.0.0.1" AndAlso location.Port = 1200
    End Function

    ''' <summary>
    ''' Returns the text after the last slash or backslash: "C:\a\b.txt" gives "b.txt", a path with
    ''' no separator is returned whole (index -1 plus 1 is 0), and a trailing separator gives an
    ''' empty string.
    ''' </summary>
    Private Function PathInfo(ByVal sPath As String) As String
        Dim iPos As Integer = sPath.LastIndexOfAny("\/".ToCharArray())
        Return sPath.Substring(iPos + 1)
    End Function


    ''' <summary>
    ''' The numbers passed to the page's Goto select its views; the Customize and Options items pass
    ''' a second number to the same function.
    ''' </summary>
    Private Sub DashboardToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DashboardToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:Goto(0)")
    End Sub

    Private Sub QuickNoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuickNoteToolStripMenuItem.Click
        CEXWB1.Navigate("javascript:Goto(1)")
    End Sub

    Private Sub DataToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:Goto(2)")
    End Sub

    Private Sub PeopleToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PeopleToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:Goto(3)")
    End Sub

    Private Sub LockDatabaseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LockDatabaseToolStripMenuItem1.Click
    End Sub

    Private Sub SearchInTheDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchInTheDatabaseToolStripMenuItem.Click
        CEXWB1.Navigate("javascript:FocusOnSearch()")
    End Sub

    Private Sub CustomizeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomizeToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:Goto(4,0)")
    End Sub

    Private Sub OptionsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:Goto(4,1)")
    End Sub

    Private Sub AboutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:ShowAbout()")
    End Sub

    Private Sub ZaltarexWebsiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZaltarexWebsiteToolStripMenuItem.Click
        ShellExecuteA(Me.Handle, "open", "http://www.vendor.example", "", "", AppWinStyle.NormalNoFocus)
    End Sub

    Private Sub CheckUpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckUpdateToolStripMenuItem.Click
        ShellExecuteA(Me.Handle, "open", "http://www.vendor.example/download/", "", "", AppWinStyle.NormalNoFocus)
    End Sub

    Private Sub IndexToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem1.Click
        ShellExecuteA(Me.Handle, "open", "http://help.vendor.example", "", "", AppWinStyle.NormalNoFocus)
    End Sub

    Private Sub ContentsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem1.Click
        ShellExecuteA(Me.Handle, "open", "C:\Program Files\Zaltarex\CodeX\usermanual.pdf", "", "", AppWinStyle.NormalNoFocus)
    End Sub

    Private Sub SnapbackToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SnapbackToolStripMenuItem.Click
        CEXWB1.Navigate("javascript:GoBack()")
    End Sub


    ''' <summary>
    ''' Handles a drop onto the overlay panel, placing each dropped item under the database folder
    ''' and then telling the page to import them.
    ''' </summary>
    Private Sub TransPanel1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TransPanel1.DragDrop
        Dim shortcut As IWshRuntimeLibrary.IWshShortcut
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            Dim makeShortcut As Boolean = False
            ' On drop the mouse button is already released, so KeyState 8 means Ctrl alone;
            ' Ctrl+Shift gives 12 and falls through to a copy.
            If e.KeyState = 8 Then makeShortcut = True ' Ctrl key
            Dim WshShellclass As New IWshRuntimeLibrary.WshShellClass()
            Dim MyFiles As Array
            'Assign the files to an array.
            MyFiles = e.Data.GetData(DataFormats.FileDrop)
            ' Read once before the loop, so every item in one drop goes to the same database
            ' folder.
            Dim dbPath As String = LoadDBPath()
            'Loop through the array and add the files to the list.
            For Each file As String In MyFiles

                If makeShortcut = True Then

                    ' The shortcut keeps the item's full name plus ".lnk", e.g. "report.txt"
                    ' becomes "report.txt.lnk".
                    shortcut = WshShellclass.CreateShortcut(dbPath + "\temp\dragged\" + PathInfo(file) + ".lnk")

                    shortcut.TargetPath = file
                    shortcut.Save()
                ElseIf Not IsFolder(file) Then
                    ' AllDialogs shows the shell progress and overwrite prompts; with no cancel
                    ' option given, a cancel there throws OperationCanceledException.
                    My.Computer.FileSystem.CopyFile(file, dbPath + "\temp\dragged\" + PathInfo(file), Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
                Else
                    My.Computer.FileSystem.CopyDirectory(file, dbPath + "\temp\dragged\" + PathInfo(file), Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
                End If
            Next

            ' Called once after all items are in place, so the page sees the complete drop.
            CEXWB1.Navigate("javascript:GetImported()")
        End If
        ' Runs whether or not file data was present, returning mouse input to the browser.
        TransPanel1.SendToBack()
    End Sub

    ''' <summary>
    ''' KeyState 9 is left button (1) plus Ctrl (8), so a Ctrl-drag shows the link cursor; non-file
    ''' data gets None, so no drop is raised for it.
    ''' </summary>
    Private Sub TransPanel1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TransPanel1.DragEnter
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then
            If e.KeyState = 9 Then
                e.Effect = DragDropEffects.Link
            Else
                e.Effect = DragDropEffects.Copy
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub QuitZaltarexToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitZaltarexToolStripMenuItem1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The window is hidden first so it vanishes at once, then the two local server processes are
    ''' killed by image name through taskkill with a hidden console; this runs on every close path,
    ''' including the Quit menu.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Hide()
        ShellExecuteA(Me.Handle, "open", "taskkill", "/F /IM abyssws.exe", "", AppWinStyle.Hide)
        ShellExecuteA(Me.Handle, "open", "taskkill", "/F /IM php-cgi.exe", "", AppWinStyle.Hide)
    End Sub

    ''' <summary>
    ''' Exiting the application also closes other open forms, such as the Form2 popup window.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        System.Windows.Forms.Application.Exit()
    End Sub

    Private Sub WebBrowser1_TitleChange_1(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_TitleChangeEvent)
        If e.text.IndexOf("://") >= 0 Then
            Exit Sub
        End If
        Text = e.text
    End Sub

    ''' <summary>
    ''' A click on the panel hides it so the browser underneath can be used again.
    ''' </summary>
    Private Sub TransPanel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransPanel1.Click
        TransPanel1.Hide()
    End Sub

    Private Sub TopicToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TopicToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:NewTopic()")
    End Sub

    Private Sub ContactProfileToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactProfileToolStripMenuItem1.Click
        CEXWB1.Navigate("javascript:NewProfile()")
    End Sub

    ''' <summary>
    ''' Switches on the same nine menu entries that DisableMenus switches off, so the two lists must
    ''' be edited together.
    ''' </summary>
    Private Function EnableMenus()
        InsertNewToolStripMenuItem1.Enabled = True
        DashboardToolStripMenuItem1.Enabled = True
        QuickNoteToolStripMenuItem.Enabled = True
        DataToolStripMenuItem1.Enabled = True
        PeopleToolStripMenuItem1.Enabled = True
        LockDatabaseToolStripMenuItem1.Enabled = True
        CloseDatabaseToolStripMenuItem1.Enabled = True
        EditToolStripMenuItem1.Enabled = True
        ToolsToolStripMenuItem1.Enabled = True
    End Function

    Private Function DisableMenus()
        InsertNewToolStripMenuItem1.Enabled = False
        DashboardToolStripMenuItem1.Enabled = False
        QuickNoteToolStripMenuItem.Enabled = False
        DataToolStripMenuItem1.Enabled = False
        PeopleToolStripMenuItem1.Enabled = False
        LockDatabaseToolStripMenuItem1.Enabled = False
        CloseDatabaseToolStripMenuItem1.Enabled = False
        EditToolStripMenuItem1.Enabled = False
        ToolsToolStripMenuItem1.Enabled = False
    End Function

    ''' <summary>
    ''' Reached from the page's "#zaltarexOpenDB" fragment; the chosen folder is Base64-encoded into
    ''' the DB_to_load query value, and a cancelled dialog does nothing.
    ''' </summary>
    Public Sub OpenDatabase()
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CEXWB1.Navigate("http://127.0.0.1:1200/start/loader.php?DB_to_load=" + Base64Encode(FolderBrowserDialog1.SelectedPath))
        End If
    End Sub


    ''' <summary>
    ''' Public entry that opens a path or URL with its default shell handler.
    ''' </summary>
    Public Sub LaunchDocument(ByVal strURL As String)
        ShellExecuteA(Me.Handle, "open", strURL, "", "", AppWinStyle.NormalNoFocus)
    End Sub

    ''' <summary>
    ''' Title, FileName and DefaultExt are set on every call because the save-as paths reuse and
    ''' change the same dialog.
    ''' </summary>
    Public Sub CreateDatabase()
        SaveFileDialog1.Title = "Create a new Zaltarex database"
        SaveFileDialog1.FileName = "Untitled"
        SaveFileDialog1.DefaultExt = ".pgco"
        SaveFileDialog1.Filter = "Zaltarex Databases|*.pgco"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CEXWB1.Navigate("http://127.0.0.1:1200/start/loader.php?DB_to_create=" + Base64Encode(SaveFileDialog1.FileName))
        End If
    End Sub

    ''' <summary>
    ''' Public save-as entry that performs the same copy as the "#zaltarexSave" fragment command,
    ''' taking plain rather than Base64 arguments.
    ''' </summary>
    Public Sub SaveAsDocument(ByVal fileSource As String, ByVal fileTitle As String)
        ' Inserts a backslash after each colon, so a source given as "C:docs" becomes "C:\docs".
        fileSource = fileSource.Replace(":", ":\")
        SaveFileDialog1.Title = "Save file as ..."
        SaveFileDialog1.FileName = fileTitle
        SaveFileDialog1.DefaultExt = ""
        ' The default extension starts at the first dot, so "report.final.pdf" gives ".final.pdf",
        ' and a title with no dot leaves it empty.
        If fileTitle.IndexOf(".") >= 0 Then
            SaveFileDialog1.DefaultExt = fileTitle.Substring(fileTitle.IndexOf("."))
        End If
        SaveFileDialog1.AddExtension = True

        ' A folder source is copied as a whole directory; UICancelOption.DoNothing makes a cancel
        ' in the shell dialog return silently instead of throwing.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not IsFolder(fileSource) Then
                My.Computer.FileSystem.CopyFile(fileSource.Replace(":", ":\"), SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            Else
                My.Computer.FileSystem.CopyDirectory(fileSource.Replace(":", ":\"), SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Resting the pointer on the panel sends it behind the browser, so an overlay left after an
    ''' interrupted drag stops blocking clicks.
    ''' </summary>
    Private Sub TransPanel1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransPanel1.MouseHover
        TransPanel1.SendToBack()
    End Sub

    ''' <summary>
    ''' Titles containing "://" are usually the bare URL shown when a page has no title, so the
    ''' window gets a fixed name instead.
    ''' </summary>
    Private Sub CEXWB1_TitleChange(ByVal sender As Object, ByVal e As csExWB.TitleChangeEventArgs) Handles CEXWB1.TitleChange

        If CEXWB1.DocumentTitle.IndexOf("://") = -1 Then
            Me.Text = CEXWB1.DocumentTitle
        Else
            Me.Text = "Zaltarex"
        End If
    End Sub

    ''' <summary>
    ''' When a drag enters the browser, the overlay is redrawn and raised so the drop reaches the
    ''' panel's drag handlers instead of the browser.
    ''' </summary>
    Private Sub CEXWB1_WBDragEnter(ByVal sender As Object, ByVal e As csExWB.WBDragEnterEventArgs) Handles CEXWB1.WBDragEnter
        TransPanel1.Refresh()
        TransPanel1.BringToFront()
        TransPanel1.Show()
    End Sub

    Private Sub TransPanel1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransPanel1.DragLeave
        TransPanel1.SendToBack()
    End Sub

    ''' <summary>
    ''' A page that closes its window ends the whole application.
    ''' </summary>
    Private Sub CEXWB1_WindowClosing(ByVal sender As Object, ByVal e As csExWB.WindowClosingEventArgs) Handles CEXWB1.WindowClosing
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The browser's own popup is cancelled and the URL opens in the default Form2 instance, so
    ''' repeated popups reuse one window.
    ''' </summary>
    Private Sub CEXWB1_NewWindow3(ByVal sender As Object, ByVal e As csExWB.NewWindow3EventArgs) Handles CEXWB1.NewWindow3
        e.Cancel = True
        Form2.Show()
        Form2.CEXWB1.Navigate(e.url)
    End Sub

    ''' <summary>
    ''' Replaces the page's alert and confirm boxes with application message boxes; handled is set
    ''' in every branch, which suppresses the browser's own dialog.
    ''' </summary>
    Private Sub CEXWB1_WBDocHostShowUIShowMessage(ByVal sender As Object, ByVal e As csExWB.DocHostShowUIShowMessageEventArgs) Handles CEXWB1.WBDocHostShowUIShowMessage
        Select Case e.type
            ' OkCancel (1) Or Question (32) is 33, the style of a confirm box; Yes is reported as
            ' Ok, and No leaves e.result unchanged.
            Case MsgBoxStyle.OkCancel Or MsgBoxStyle.Question 'confirmations
                Dim mb As MsgBoxResult = MsgBox(e.text, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Zaltarex")
                If mb = MsgBoxResult.Yes Then
                    e.result = MsgBoxResult.Ok
                End If
                e.handled = True
            ' Exclamation (48) is the alert style and is shown as an information box.
            Case MsgBoxStyle.Exclamation 'information messages
                MsgBox(e.text, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, "Zaltarex")
                e.handled = True
            Case Else 'other messages
                MsgBox(e.text)
                e.handled = True
        End Select
    End Sub

    Private Sub CEXWB1_NavigateComplete2(ByVal sender As Object, ByVal e As csExWB.NavigateComplete2EventArgs) Handles CEXWB1.NavigateComplete2

        Dim targetURL As String = CEXWB1.LocationUrl
        Dim loc As Integer = targetURL.IndexOf("#")
        Dim args As String
        Dim method As String
        If (loc >= 0) AndAlso IsLocalInterface(targetURL) Then
            Dim javascript As String = targetURL.Substring(loc)
            loc = javascript.IndexOf(":")
            If (loc >= 0) Then
                method = javascript.Substring(0, loc)
                args = javascript.Substring(loc + 3, javascript.Length - loc - 3)
            Else
                method = javascript
            End If

            ' "#reset" needs no action; returning early keeps it out of the Case Else message box.
            If method = "#reset" Then
                Exit Sub
            End If

            Select Case (method)
                Case "#zaltarexLaunch"
                    ' The payload decodes to a path or URL that is opened with its default
                    ' handler, and then the page's ResetURL is called.
                    ShellExecuteA(Me.Handle, "open", Base64Decode(args), "", "", AppWinStyle.NormalNoFocus)
                    CEXWB1.Navigate("javascript:ResetURL()")
                Case "#zaltarexSave"
                    Dim fileSource As String
                    Dim fileTitle As String
                    ' The payload holds two Base64 parts separated by a colon, source then title;
                    ' Base64 never contains ":", so the first colon splits them.
                    loc = args.IndexOf(":")
                    fileSource = Base64Decode(args.Substring(0, loc))
                    fileTitle = Base64Decode(args.Substring(loc + 1))
                    fileSource = fileSource.Replace(":", ":\")
                    SaveFileDialog1.Title = "Save file as ..."
                    SaveFileDialog1.FileName = fileTitle
                    SaveFileDialog1.DefaultExt = ""
                    If fileTitle.IndexOf(".") >= 0 Then
                        SaveFileDialog1.DefaultExt = fileTitle.Substring(fileTitle.IndexOf("."))
                    End If
                    SaveFileDialog1.AddExtension = True

                    If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If Not IsFolder(fileSource) Then
                            My.Computer.FileSystem.CopyFile(fileSource.Replace(":", ":\"), SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        Else
                            My.Computer.FileSystem.CopyDirectory(fileSource.Replace(":", ":\"), SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                        End If
                    End If
                    CEXWB1.Navigate("javascript:ResetURL()")
                Case "#zaltarexCreateDB"
                    ' The two database commands hand off to the public dialogs, which navigate the
                    ' browser themselves and do not call ResetURL.
                    CreateDatabase()
                Case "#zaltarexOpenDB"
                    OpenDatabase()
                Case Else
                    ' Unknown commands show their method name in a plain message box.
                    MsgBox(method)

            End Select

        End If
    End Sub
End Class
