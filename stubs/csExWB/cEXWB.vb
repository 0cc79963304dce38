' Stand-in for the csExWB Internet Explorer wrapper control, which can't be had off Windows.
' It holds only the members that Zaltarex's forms use. It runs no scripts: a page is fetched over
' HTTP and shown plainly, as its title, its text and its links.
Imports System.Drawing.Printing
Imports System.Net
Imports System.Text.RegularExpressions

Namespace csExWB

    Public Class cEXWB
        Inherits UserControl

        Public Event TitleChange(ByVal sender As Object, ByVal e As TitleChangeEventArgs)
        Public Event NavigateComplete2(ByVal sender As Object, ByVal e As NavigateComplete2EventArgs)
        Public Event DocumentCompleteEX(ByVal sender As Object, ByVal e As DocumentCompleteExEventArgs)
        Public Event NewWindow3(ByVal sender As Object, ByVal e As NewWindow3EventArgs)
        Public Event WBDragEnter(ByVal sender As Object, ByVal e As WBDragEnterEventArgs)
        ''' <summary>
        ''' Nothing here raises WindowClosing or WBDocHostShowUIShowMessage, since no script runs;
        ''' the control raises them when a page script closes its window or shows a message box.
        ''' </summary>
        Public Event WindowClosing(ByVal sender As Object, ByVal e As WindowClosingEventArgs)
        Public Event WBDocHostShowUIShowMessage(ByVal sender As Object, ByVal e As DocHostShowUIShowMessageEventArgs)

        Public Property DocumentSource As String = ""
        Public Property DocumentTitle As String = ""
        Public Property LocationUrl As String = "about:blank"

        ' Settings of the Internet Explorer control that the designers set; the stand-in keeps them.
        Public Property Border3DEnabled As Boolean
        ''' <summary>
        ''' None of these settings is read again, so Silent and OffLine, for instance, change
        ''' nothing here, while the control hands them on to Internet Explorer.
        ''' </summary>
        Public Property DownloadActiveX As Boolean
        Public Property DownloadFrames As Boolean
        Public Property DownloadImages As Boolean
        Public Property DownloadJava As Boolean
        Public Property DownloadScripts As Boolean
        Public Property DownloadSounds As Boolean
        Public Property DownloadVideo As Boolean
        Public Property FileDownloadDirectory As String
        Public Property ObjectForScripting As Object
        Public Property OffLine As Boolean
        Public Property RegisterAsBrowser As Boolean
        Public Property RegisterAsDropTarget As Boolean
        Public Property RegisterForInternalDragDrop As Boolean
        Public Property ScrollBarsEnabled As Boolean
        Public Property SendSourceOnDocumentCompleteWBEx As Boolean
        Public Property Silent As Boolean
        Public Property TextSize As IfacesEnumsStructsClasses.TextSizeWB
        Public Property UseInternalDownloadManager As Boolean
        Public Property WBDOCDOWNLOADCTLFLAG As Integer
        Public Property WBDOCHOSTUIDBLCLK As IfacesEnumsStructsClasses.DOCHOSTUIDBLCLK
        Public Property WBDOCHOSTUIFLAG As Integer

        ' The last javascript: call, which the stand-in shows on its status line instead of running.
        Public Property StatusText As String = ""

        Private ReadOnly page As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.White, .Padding = New Padding(8)}
        Private ReadOnly statusLine As New Label With {.Dock = DockStyle.Bottom, .Height = 20}
        Private pageText As String = ""

        Public Sub New()
            Controls.Add(page)
            Controls.Add(statusLine)
            Hook(page)
        End Sub

        ''' <summary>
        ''' The control's Navigate returns at once and raises NavigateComplete2 and
        ''' DocumentCompleteEX later as the page loads. This one fetches and renders on the calling
        ''' thread and raises every event before it returns.
        ''' </summary>
        Public Sub Navigate(ByVal url As String)
            If url.StartsWith("javascript:", StringComparison.OrdinalIgnoreCase) Then
                StatusText = url
                statusLine.Text = url
                Return
            End If
            Dim target As Uri = Nothing
            If Not Uri.TryCreate(url, UriKind.Absolute, target) Then target = New Uri(New Uri(LocationUrl), url)
            Dim current As New Uri(LocationUrl)
            Dim oldTitle As String = DocumentTitle
            If target.Fragment = "" OrElse target.GetLeftPart(UriPartial.Query) <> current.GetLeftPart(UriPartial.Query) Then
                DocumentSource = Fetch(target)
                Dim title As Match = Regex.Match(DocumentSource, "<title>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                DocumentTitle = If(title.Success, WebUtility.HtmlDecode(title.Groups(1).Value).Trim(), target.AbsoluteUri)
                Render()
            End If
            LocationUrl = target.AbsoluteUri
            RaiseEvent NavigateComplete2(Me, New NavigateComplete2EventArgs)
            If DocumentTitle <> oldTitle Then RaiseEvent TitleChange(Me, New TitleChangeEventArgs)
            RaiseEvent DocumentCompleteEX(Me, New DocumentCompleteExEventArgs)
        End Sub

        ' The server may still be starting, so a refused connection is tried again for a few seconds.
        Private Shared Function Fetch(ByVal target As Uri) As String
            For attempt As Integer = 1 To 40
                Try
                    ' Proxy = Nothing sends every request straight to the server, ignoring the
                    ' system proxy that Internet Explorer, and so the control, would use.
                    Using client As New WebClient With {.Proxy = Nothing, .Encoding = System.Text.Encoding.UTF8}
                        Return client.DownloadString(target)
                    End Using
                Catch ex As WebException When ex.Status = WebExceptionStatus.ConnectFailure AndAlso attempt < 40
                    Threading.Thread.Sleep(250)
                Catch ex As WebException
                    Return "<html><head><title>Navigation canceled</title></head><body>" & WebUtility.HtmlEncode(target.AbsoluteUri & ": " & ex.Message) & "</body></html>"
                End Try
            Next
            Return ""
        End Function

        ' Shows the page as lines of text and clickable links, in the order that the body holds them.
        Private Sub Render()
            page.SuspendLayout()
            page.Controls.Clear()
            Add(New Label With {.Text = DocumentTitle, .AutoSize = True, .Font = New Font(Font.FontFamily, 14, FontStyle.Bold)}, True)
            pageText = ""
            Dim body As String = Regex.Replace(DocumentSource, "<(head|script|style)\b.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            For Each part As String In Regex.Split(body, "(<a\s[^>]*>.*?</a>|<[^>]*>)", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If Regex.IsMatch(part, "^<a\s", RegexOptions.IgnoreCase) Then
                    Dim link As New LinkLabel With {.Text = PlainText(part), .AutoSize = True}
                    Dim href As String = WebUtility.HtmlDecode(Regex.Match(part, "href\s*=\s*""([^""]*)""", RegexOptions.IgnoreCase).Groups(1).Value)
                    Dim newWindow As Boolean = Regex.IsMatch(part, "target\s*=\s*""_blank""", RegexOptions.IgnoreCase)
                    AddHandler link.LinkClicked, Sub() FollowLink(href, newWindow)
                    Add(link, False)
                    pageText &= link.Text & " "
                ElseIf Regex.IsMatch(part, "^</?(p|br|div|li|tr|h\d)\b", RegexOptions.IgnoreCase) Then
                    page.SetFlowBreak(page.Controls(page.Controls.Count - 1), True)
                    pageText = pageText.TrimEnd() & vbCrLf
                ElseIf Not part.StartsWith("<") AndAlso PlainText(part) <> "" Then
                    Dim words As New Label With {.Text = PlainText(part), .AutoSize = True}
                    Add(words, False)
                    pageText &= words.Text & " "
                End If
            Next
            page.ResumeLayout()
        End Sub

        Private Shared Function PlainText(ByVal html As String) As String
            Return WebUtility.HtmlDecode(Regex.Replace(Regex.Replace(html, "<[^>]*>", ""), "\s+", " ")).Trim()
        End Function

        Private Sub Add(ByVal item As Control, ByVal flowBreak As Boolean)
            page.Controls.Add(item)
            page.SetFlowBreak(item, flowBreak)
            Hook(item)
        End Sub

        Private Sub FollowLink(ByVal href As String, ByVal newWindow As Boolean)
            Dim url As String = New Uri(New Uri(LocationUrl), href).AbsoluteUri
            ' Where the handler leaves Cancel false, the link opens in this same control, whereas
            ' the control would open a new Internet Explorer window.
            If newWindow Then
                Dim e As New NewWindow3EventArgs With {.url = url}
                RaiseEvent NewWindow3(Me, e)
                If e.Cancel Then Return
            End If
            Navigate(url)
        End Sub

        ' With AllowDrop set, a drag over any part of the page is a drag over the control.
        Private Sub Hook(ByVal item As Control)
            item.AllowDrop = True
            AddHandler item.DragEnter, Sub(sender As Object, e As DragEventArgs) If AllowDrop Then OnDragEnter(e)
        End Sub

        Protected Overrides Sub OnDragEnter(ByVal e As DragEventArgs)
            MyBase.OnDragEnter(e)
            RaiseEvent WBDragEnter(Me, New WBDragEnterEventArgs)
        End Sub

        ''' <summary>
        ''' Prints only the title and the plain text that Render collected, wrapped inside the
        ''' margins, unlike the control, which prints the page as Internet Explorer lays it out.
        ''' </summary>
        Private Function NewDocument() As PrintDocument
            Dim document As New PrintDocument With {.DocumentName = DocumentTitle}
            AddHandler document.PrintPage,
                Sub(sender As Object, e As PrintPageEventArgs)
                    e.Graphics.DrawString(DocumentTitle, New Font(Font.FontFamily, 14, FontStyle.Bold), Brushes.Black, e.MarginBounds.Location)
                    Dim textArea As New RectangleF(e.MarginBounds.Left, e.MarginBounds.Top + 40, e.MarginBounds.Width, e.MarginBounds.Height - 40)
                    e.Graphics.DrawString(pageText, Font, Brushes.Black, textArea)
                End Sub
            Return document
        End Function

        Public Sub Print()
            Using dialog As New PrintDialog With {.Document = NewDocument(), .UseEXDialog = True}
                If dialog.ShowDialog(Me) = DialogResult.OK Then dialog.Document.Print()
            End Using
        End Sub

        Public Sub PrintPreview()
            Using dialog As New PrintPreviewDialog With {.Document = NewDocument()}
                dialog.ShowDialog(Me)
            End Using
        End Sub
    End Class

    Public Class TitleChangeEventArgs
        Inherits EventArgs
    End Class

    Public Class NavigateComplete2EventArgs
        Inherits EventArgs
    End Class

    Public Class DocumentCompleteExEventArgs
        Inherits EventArgs
    End Class

    Public Class WBDragEnterEventArgs
        Inherits EventArgs
    End Class

    Public Class WindowClosingEventArgs
        Inherits EventArgs
    End Class

    Public Class NewWindow3EventArgs
        Inherits EventArgs
        Public Cancel As Boolean
        Public url As String
    End Class

    Public Class DocHostShowUIShowMessageEventArgs
        Inherits EventArgs
        Public type As Integer
        Public text As String
        Public result As Integer
        Public handled As Boolean
    End Class
End Namespace

Namespace IfacesEnumsStructsClasses
    Public Enum TextSizeWB
        Medium = 2
    End Enum

    Public Enum DOCHOSTUIDBLCLK
        [Default] = 0
    End Enum
End Namespace

Namespace AxSHDocVw
    Public Class DWebBrowserEvents2_TitleChangeEvent
        Public text As String
    End Class
End Namespace
