''' <summary>
''' Shows pages in the CEXWB1 browser control and offers print, print preview and close from its
''' menu. Each finished document puts its title in the window caption. A SetProxy page hides the
''' menu and shrinks the window, and closing the form shows the menu again.
''' </summary>
Public Class Form2

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
    End Sub

    Private Sub ControlsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlsToolStripMenuItem.Click

    End Sub


    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        Me.CEXWB1.PrintPreview()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Me.CEXWB1.Print()

    End Sub

    Private Sub CloseThisWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseThisWindowToolStripMenuItem.Click
        Me.Close()
    End Sub


    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
       ' Undoes the menu hide done in CEXWB1_DocumentCompleteEX for SetProxy pages.
       Me.MenuStrip1.Show()
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub CEXWB1_DocumentCompleteEX(ByVal sender As Object, ByVal e As csExWB.DocumentCompleteExEventArgs) Handles CEXWB1.DocumentCompleteEX
        Me.Text = Me.CEXWB1.DocumentTitle
        If Me.CEXWB1.LocationUrl.IndexOf("SetProxy") > 0 Then
            Me.MenuStrip1.Hide()
            Me.Width = 330
            Me.Height = 278
        End If
    End Sub
End Class
