' The program's folders in a temporary run folder, as the start script lays them out, with a
' recording xdg-open and the taskkill stand-in first on PATH; and helpers that drive the forms.
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("Program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of ProgramFolders)
End Class

Public Class ProgramFolders
    Implements IDisposable

    Public Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "zaltarex-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly App As String = Path.Combine(Root, "C:", "Program Files", "Zaltarex")
    Public ReadOnly Opened As String = Path.Combine(Root, "opened")

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(App, "httpd"))
        Directory.CreateDirectory(Path.Combine(App, "CodeX", "settings"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "abyssws.exe"), Path.Combine(App, "httpd", "abyssws.exe"))
        File.Copy(Path.Combine(Repo, "src", "CodeX", "usermanual.pdf"), Path.Combine(App, "CodeX", "usermanual.pdf"))
        Directory.CreateDirectory(Path.Combine(Root, "bin"))
        File.WriteAllText(Path.Combine(Root, "bin", "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & Opened & "'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Root, "bin", "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Path.Combine(Root, "bin") & ":" & Path.Combine(Repo, "stubs", "taskkill") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Environment.CurrentDirectory = Root
    End Sub

    Public Shared Function ServerAnswers() As Boolean
        Try
            Using client As New Net.Sockets.TcpClient("127.0.0.1", 1200)
                Return True
            End Using
        Catch ex As Net.Sockets.SocketException
            Return False
        End Try
    End Function

    Public Sub StartServer()
        If ServerAnswers() Then Return
        Process.Start(New ProcessStartInfo("mono", "abyssws.exe --slave") With {.WorkingDirectory = Path.Combine(App, "httpd"), .UseShellExecute = False})
        WaitFor(AddressOf ServerAnswers)
    End Sub

    Public Shared Sub StopServer()
        Process.Start("taskkill", "/F /IM abyssws.exe").WaitForExit()
        WaitFor(Function() Not ServerAnswers())
    End Sub

    Public Function OpenedFiles() As String
        Return If(File.Exists(Opened), File.ReadAllText(Opened), "")
    End Function

    ' The main window as the splash screen shows it, on the start page.
    Public Function ShowMain() As Form1
        StartServer()
        Dim main As Form1 = Zaltarex.My.MyProject.Forms.Form1
        main.Show()
        Return main
    End Function

    Public Shared Sub CloseForms()
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseForms()
        StopServer()
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(Root, True)
    End Sub

    ' Lets the forms run until the condition holds; fails after 20 seconds.
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim deadline As Date = Date.Now.AddSeconds(20)
        Do Until condition()
            If Date.Now > deadline Then Throw New TimeoutException("The condition did not come true in time.")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ' Runs act from a timer, once the dialog or message box it answers is open, until it returns True.
    Public Shared Sub Answer(ByVal act As Func(Of Boolean))
        Dim timer As New Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   If act() Then timer.Dispose()
                               End Sub
        timer.Start()
    End Sub

    Public Shared Function Field(ByVal owner As Object, ByVal name As String) As Object
        Dim type As Type = owner.GetType()
        Do While type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ' Clicks the named button of a Mono dialog (okButton, openSaveButton, accept_button, ...) once it shows.
    Public Shared Function ClickWhenShown(ByVal dialog As Object, ByVal button As String) As Boolean
        Dim target As Button = Field(dialog, button)
        If target.FindForm() Is Nothing OrElse Not target.FindForm().Visible Then Return False
        target.PerformClick()
        Return True
    End Function

    ' Types a path into a Mono file dialog and confirms it.
    Public Shared Sub AnswerFileDialog(ByVal dialog As FileDialog, ByVal path As String)
        Answer(Function()
                   Dim name As ComboBox = Field(dialog, "fileNameComboBox")
                   If name.FindForm() Is Nothing OrElse Not name.FindForm().Visible Then Return False
                   name.Text = path
                   Return ClickWhenShown(dialog, "openSaveButton")
               End Function)
    End Sub

    ' Answers the next message box with the button of that text; gives back the message shown.
    Public Shared Sub AnswerMessageBox(ByVal button As String, ByVal shown As List(Of String))
        Answer(Function()
                   Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                   If box Is Nothing Then Return False
                   shown.Add(Field(box, "msgbox_text"))
                   CType(Field(box, "buttons"), Button()).First(Function(b) b IsNot Nothing AndAlso b.Text = button).PerformClick()
                   Return True
               End Function)
    End Sub

    ' Clicks the link of that text on the page that a browser control shows.
    Public Shared Sub ClickLink(ByVal browser As Control, ByVal text As String, Optional ByVal index As Integer = 0)
        Dim link As LinkLabel = AllControls(browser).OfType(Of LinkLabel).Where(Function(l) l.Text = text).ElementAt(index)
        link.GetType().GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    Public Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ' Calls a control's protected On... method, as Windows Forms does when the event happens.
    Public Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ' Raises an event of the browser stand-in through its backing field, as a script would.
    Public Shared Sub RaiseBrowserEvent(ByVal browser As Object, ByVal name As String, ByVal e As EventArgs)
        Dim handler As [Delegate] = Field(browser, name & "Event")
        handler.DynamicInvoke(browser, e)
    End Sub
End Class
