' Stand-in for the web server (abyssws.exe --slave) that serves the Zaltarex web application at
' http://127.0.0.1:1200/, started by the splash screen in the httpd folder. It serves only the pages
' that the program calls: the start page, the proxy settings page and the database loader, which
' creates and opens database folders for real.
Module Server
    Private ReadOnly CurrentDB As String = Path.Combine("..", "CodeX", "settings", "CurrentDB")
    Private ReadOnly DBToLoad As String = Path.Combine("..", "CodeX", "DB_to_load")
    Private Const StartLinks As String = "<p><a href=""#zaltarexCreateDB"">Create a new database</a></p>" &
        "<p><a href=""#zaltarexOpenDB"">Open a database</a></p>"

    Sub Main()
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:1200/")
        listener.Start()
        ' Requests are answered one at a time on this thread, so a slow page holds up the next
        ' request, whereas Abyss Web Server answers requests in parallel.
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim status As Integer = 200
            Dim html As String
            Try
                html = Answer(context.Request.Url.AbsolutePath, context.Request.RawUrl)
                If html Is Nothing Then
                    status = 404
                    html = Page("Not found", "<p>" & WebUtility.HtmlEncode(context.Request.RawUrl) & " is not here.</p>")
                End If
            Catch ex As Exception
                status = 500
                html = Page("Server error", "<p>" & WebUtility.HtmlEncode(ex.Message) & "</p>")
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(html)
            context.Response.StatusCode = status
            context.Response.ContentType = "text/html; charset=utf-8"
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    ' The page for a path, or Nothing where there is none.
    Function Answer(ByVal path As String, ByVal rawUrl As String) As String
        Select Case path
            Case "/"
                Return Page("Zaltarex", StartLinks & "<p><a href=""/SetProxy"" target=""_blank"">Proxy settings</a></p>")
            Case "/SetProxy"
                Return Page("Proxy settings", "<p>Zaltarex connects directly, through no proxy.</p>")
            Case "/start/loader.php"
                Dim created As String = QueryValue(rawUrl, "DB_to_create")
                If created IsNot Nothing Then
                    Directory.CreateDirectory(IO.Path.Combine(created, "temp", "dragged"))
                    Return OpenDatabase(created)
                End If
                Return OpenDatabase(If(QueryValue(rawUrl, "DB_to_load"), File.ReadAllText(DBToLoad).Trim().Trim(""""c)))
        End Select
        Return Nothing
    End Function

    ' The decoded Base64 value of a query field, taken raw: the program doesn't URL-encode it.
    Function QueryValue(ByVal rawUrl As String, ByVal name As String) As String
        Dim query As String = If(rawUrl.Contains("?"), rawUrl.Substring(rawUrl.IndexOf("?") + 1), "")
        For Each field As String In query.Split("&"c)
            If field.StartsWith(name & "=") Then Return Encoding.UTF8.GetString(Convert.FromBase64String(field.Substring(name.Length + 1)))
        Next
        Return Nothing
    End Function

    Function OpenDatabase(ByVal database As String) As String
        If Not Directory.Exists(Path.Combine(database, "temp")) Then
            Return Page("Zaltarex", "<p>" & WebUtility.HtmlEncode(database) & " is not a Zaltarex database.</p>" & StartLinks)
        End If
        File.WriteAllText(CurrentDB, database)
        Dim body As New StringBuilder
        Dim dragged As String = Path.Combine(database, "temp", "dragged")
        If Directory.Exists(dragged) Then
            For Each item As String In Directory.GetFileSystemEntries(dragged).OrderBy(Function(entry) entry)
                Dim name As String = Path.GetFileName(item)
                body.Append("<p>" & WebUtility.HtmlEncode(name) & " <a href=""#zaltarexLaunch://" & Base64(item) & """>Open</a> " &
                            "<a href=""#zaltarexSave://" & Base64(item) & ":" & Base64(name) & """>Save as</a></p>")
            Next
        End If
        body.Append("<p><a href=""/start/loader.php?DB_to_load=" & Base64(database) & """ target=""_blank"">Print view</a></p>" & StartLinks)
        Return Page(Path.GetFileNameWithoutExtension(database) & " - Zaltarex", body.ToString())
    End Function

    Function Base64(ByVal text As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(text))
    End Function

    Function Page(ByVal title As String, ByVal body As String) As String
        Return "<html><head><title>" & WebUtility.HtmlEncode(title) & "</title></head><body>" & body & "</body></html>"
    End Function
End Module
