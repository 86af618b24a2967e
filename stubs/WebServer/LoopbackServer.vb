' Stands in for the web servers the add-in calls (the custom-search service and the update site): a small HTTP
' server on 127.0.0.1 that serves the files under its root folder and answers GET /customsearch/v1?q=... in the
' search service's JSON shape by searching the .html/.htm/.txt pages under that folder for the query words.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Namespace WebServer

    Public Class LoopbackServer
        Private ReadOnly root As String
        Private listener As HttpListener
        Public Property BaseUrl As String

        Public Sub New(rootFolder As String)
            root = Path.GetFullPath(rootFolder)
        End Sub

        ' Listens on a free loopback port; returns the base address, e.g. http://127.0.0.1:40123/
        Public Function Start() As String
            Dim t As New Sockets.TcpListener(IPAddress.Loopback, 0)
            t.Start()
            Dim port = CType(t.LocalEndpoint, IPEndPoint).Port
            t.Stop()
            BaseUrl = "http://127.0.0.1:" & port & "/"
            listener = New HttpListener
            listener.Prefixes.Add(BaseUrl)
            listener.Start()
            Dim th As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            th.Start()
            Return BaseUrl
        End Function

        Public Sub [Stop]()
            If listener IsNot Nothing Then listener.Close()
            listener = Nothing
        End Sub

        Private Sub Serve()
            Dim l = listener
            While l IsNot Nothing AndAlso l.IsListening
                Dim ctx As HttpListenerContext
                Try
                    ctx = l.GetContext()
                Catch
                    Exit While
                End Try
                Try
                    Answer(ctx)
                Catch ex As Exception
                    Reply(ctx, 500, "text/plain", Encoding.UTF8.GetBytes(ex.Message))
                End Try
            End While
        End Sub

        Private Sub Answer(ctx As HttpListenerContext)
            Dim rel = Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath).TrimStart("/"c)
            If rel = "customsearch/v1" Then
                Reply(ctx, 200, "application/json; charset=UTF-8", Encoding.UTF8.GetBytes(Search(ctx.Request.QueryString)))
                Return
            End If
            Dim p = Path.GetFullPath(Path.Combine(root, rel))
            If Directory.Exists(p) AndAlso p.StartsWith(root) Then
                Dim index = Path.Combine(p, "index.html")
                If File.Exists(index) Then p = index Else Reply(ctx, 200, "text/plain", Encoding.UTF8.GetBytes(String.Join(vbLf, Directory.GetFileSystemEntries(p).Select(AddressOf Path.GetFileName)))) : Return
            End If
            If File.Exists(p) AndAlso p.StartsWith(root) Then
                Dim ext = Path.GetExtension(p).ToLower
                Reply(ctx, 200, If(ext.StartsWith(".htm"), "text/html", If(ext = ".txt", "text/plain", "application/octet-stream")), File.ReadAllBytes(p))
            Else
                Reply(ctx, 404, "text/plain", Encoding.UTF8.GetBytes("Not found"))
            End If
        End Sub

        Private Shared Sub Reply(ctx As HttpListenerContext, status As Integer, type As String, body As Byte())
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = type
            ctx.Response.ContentLength64 = body.Length
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        End Sub

        ' Pages holding every query word, most occurrences first; start counts from 1, num defaults to 10,
        ' dateRestrict (d|w|m|y + n) keeps pages changed within that many days, weeks, months or years.
        Private Function Search(q As Specialized.NameValueCollection) As String
            ' The key and cx parameters are never read, so any values get results here, whereas
            ' the real custom-search service requires a valid API key and engine id.
            Dim words = If(q("q"), "").ToLower.Split({" "c, "+"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim since = Date.MinValue, dr = Regex.Match(If(q("dateRestrict"), ""), "^([dwmy])(\d+)$")
            If dr.Success Then
                Dim n = CInt(dr.Groups(2).Value), u = dr.Groups(1).Value
                since = If(u = "d", Date.Now.AddDays(-n), If(u = "w", Date.Now.AddDays(-7 * n), If(u = "m", Date.Now.AddMonths(-n), Date.Now.AddYears(-n))))
            End If
            Dim hits As New List(Of Tuple(Of Integer, String, String, String))
            For Each f In Directory.GetFiles(root, "*.*", SearchOption.AllDirectories).OrderBy(Function(x) x, StringComparer.Ordinal)
                Dim ext = Path.GetExtension(f).ToLower
                If Not {".html", ".htm", ".txt"}.Contains(ext) OrElse File.GetLastWriteTime(f) < since Then Continue For
                Dim raw = File.ReadAllText(f), title = Path.GetFileNameWithoutExtension(f), text = raw
                If ext <> ".txt" Then
                    Dim tm = Regex.Match(raw, "<title[^>]*>(.*?)</title>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    If tm.Success Then title = WebUtility.HtmlDecode(tm.Groups(1).Value.Trim)
                    text = Regex.Replace(raw, "<(script|style|title)[^>]*>.*?</\1>", " ", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                    text = WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]+>", " "))
                Else
                    Dim first = raw.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault
                    If first IsNot Nothing AndAlso first.Trim <> "" Then title = first.Trim
                End If
                text = Regex.Replace(text, "\s+", " ").Trim
                Dim low = (title & " " & text).ToLower
                If words.Length = 0 OrElse Not words.All(Function(w) low.Contains(w)) Then Continue For
                Dim score = words.Sum(Function(w) Regex.Matches(low, Regex.Escape(w)).Count)
                Dim at = Math.Max(0, text.ToLower.IndexOf(words(0)) - 60)
                Dim snippet = If(at > 0, "...", "") & text.Substring(at, Math.Min(160, text.Length - at)) & If(at + 160 < text.Length, "...", "")
                Dim link = BaseUrl & String.Join("/", f.Substring(root.Length + 1).Split(Path.DirectorySeparatorChar).Select(AddressOf Uri.EscapeDataString))
                hits.Add(Tuple.Create(score, title, link, snippet))
            Next
            ' num is not capped, so a request for 12 gives 12 items in one reply, whereas the real
            ' custom-search service accepts num only from 1 to 10.
            Dim start = If(q("start") Is Nothing, 1, CInt(q("start"))), num = If(q("num") Is Nothing, 10, CInt(q("num")))
            Dim page = hits.OrderByDescending(Function(h) h.Item1).Skip(start - 1).Take(num).ToList
            Dim json As New StringBuilder("{""kind"":""customsearch#search"",""searchInformation"":{""totalResults"":""" & hits.Count & """}")
            If page.Count > 0 Then
                json.Append(",""items"":[" & String.Join(",", page.Select(Function(h) "{""kind"":""customsearch#result"",""title"":" & Js(h.Item2) & ",""link"":" & Js(h.Item3) & ",""displayLink"":" & Js(New Uri(BaseUrl).Authority) & ",""snippet"":" & Js(h.Item4) & "}")) & "]")
            End If
            Return json.Append("}").ToString
        End Function

        Private Shared Function Js(s As String) As String
            Return """" & Regex.Replace(s.Replace("\", "\\").Replace("""", "\"""), "[\x00-\x1f]", Function(m) "\u" & AscW(m.Value(0)).ToString("x4")) & """"
        End Function
    End Class

End Namespace
