''' <summary>
''' Starts a local web server before the main form appears and closes itself once Form1 is showing.
''' Load sets the PHP config path, launches the server and starts Timer1. The timer's first tick
''' shows Form1, and a later tick closes the splash.
''' </summary>
Public NotInheritable Class SplashScreen1
    Declare Function ShellExecuteA Lib "shell32.dll" (ByVal hWnd As IntPtr, ByVal lpOperation$, ByVal lpFile$, ByVal lpParameters$, ByVal lpDirectory$, ByVal nShowCmd%) As IntPtr

#Region " Private Class Members "



#End Region

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The server is launched only while Form1 is still hidden, so a splash shown after the
        ' main form starts nothing.
        If Form1.Visible = False Then

            ' The User target stores PHPRC in the user's profile, so the value persists beyond
            ' this process.
            System.Environment.SetEnvironmentVariable("PHPRC", "C:\Program Files\Zaltarex\httpd\PHP5", EnvironmentVariableTarget.User)

            ' NormalNoFocus displays the server window without activating it.
            ShellExecuteA(Me.Handle, "open", "C:\Program Files\Zaltarex\httpd\abyssws.exe", "--slave", "C:\Program Files\Zaltarex\httpd", AppWinStyle.NormalNoFocus)
            ' Timer1_Tick carries out the hand-off to Form1 from here.
            Me.Timer1.Enabled = True
        End If

    End Sub


    Private Sub ApplicationTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Copyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Form1.Visible = False Then

            Form1.Show()
        Else
            ' This branch is reached on the first tick after Form1 was shown.
            Me.Timer1.Enabled = False
            Me.Close()
        End If
    End Sub

    Private Sub MainLayoutPanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Form1.Visible = True Then Me.Close()
    End Sub

    Private Sub MainLayoutPanel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainLayoutPanel.Click
        ' A click closes the splash early only once Form1 is visible, so the timer still gets to
        ' show Form1.
        If Form1.Visible = True Then Me.Close()
    End Sub
End Class
