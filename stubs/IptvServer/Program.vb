' Stand-in for the IPTV provider's panel server, for local runs and tests.
' Usage: mono IptvServer.exe PORT [path/to/data.json]
' Serves http://127.0.0.1:PORT/ until killed: /player_api.php (log-in, categories, streams)
' and the media files under /live/U/P/ID.ts and /movie/U/P/ID.EXT (with Range support).
' All data (accounts, categories, streams, media file names) lives in data.json; media paths
' in it are relative to the folder of data.json. By default data.json is read from the
' exe's folder (the build copies data.json and media/ there).
Module Program
    Private Data As JObject
    Private DataDir As String
    Private Port As Integer

    Sub Main(args As String())
        If args.Length < 1 OrElse Not Integer.TryParse(args(0), Port) Then
            Console.Error.WriteLine("usage: IptvServer.exe PORT [data.json]")
            Environment.Exit(2)
        End If
        Dim dataPath = Path.GetFullPath(If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.json")))
        Data = JObject.Parse(File.ReadAllText(dataPath))
        DataDir = Path.GetDirectoryName(dataPath)
        Dim listener As New HttpListener()
        listener.Prefixes.Add($"http://127.0.0.1:{Port}/")
        listener.Start()
        Console.WriteLine($"listening on http://127.0.0.1:{Port}/")
        Console.Out.Flush()
        Do
            Dim ctx = listener.GetContext()
            Task.Run(Sub() Handle(ctx))
        Loop
    End Sub

    Private Sub Handle(ctx As HttpListenerContext)
        Dim res = ctx.Response
        Try
            Dim urlPath = ctx.Request.Url.AbsolutePath
            Dim m = Regex.Match(urlPath, "^/(live|movie)/([^/]+)/([^/]+)/(\d+)\.(\w+)$")
            If urlPath = "/player_api.php" Then
                Dim q = ctx.Request.QueryString
                Dim body = Encoding.UTF8.GetBytes(Api(q("username"), q("password"), q("action"), q("category_id")).ToString(Formatting.None))
                res.ContentType = "application/json; charset=utf-8"
                res.ContentLength64 = body.Length
                res.OutputStream.Write(body, 0, body.Length)
            ElseIf m.Success Then
                ServeFile(ctx, m)
            Else
                res.StatusCode = 404
            End If
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is HttpListenerException
            ' The client hung up mid-file (players do that when they seek or stop).
        Catch ex As Exception
            Console.Error.WriteLine($"{ctx.Request.RawUrl}: {ex}")
            Try : res.StatusCode = 500 : Catch : End Try
        Finally
            Try : res.Close() : Catch : End Try
        End Try
    End Sub

    Private Function NowUnix() As Long
        Return DateTimeOffset.UtcNow.ToUnixTimeSeconds()
    End Function

    Private Function FindAccount(user As String, pass As String) As JObject
        Return Data("accounts").OfType(Of JObject)().FirstOrDefault(
            Function(a) CStr(a("username")) = user AndAlso CStr(a("password")) = pass)
    End Function

    Private Function IsActive(acc As JObject) As Boolean
        Return CLng(CStr(acc("exp_date"))) > NowUnix()
    End Function

    Private Function Api(user As String, pass As String, action As String, categoryId As String) As JToken
        Dim acc = FindAccount(user, pass)
        If acc Is Nothing Then Return JObject.Parse("{""user_info"":{""auth"":0,""message"":""Invalid username or password""}}")
        If Not IsActive(acc) Then Return JObject.Parse("{""user_info"":{""auth"":0,""status"":""Expired"",""message"":""Account expired""}}")
        Select Case action
            Case Nothing, ""
                ' The account's "active_cons" is always "0" here, however many players are
                ' connected, where a real panel reports how many connections the account has open.
                Return New JObject From {
                    {"user_info", New JObject From {
                        {"username", user}, {"password", pass}, {"message", ""}, {"auth", 1}, {"status", "Active"},
                        {"exp_date", CStr(acc("exp_date"))}, {"is_trial", CStr(acc("is_trial"))}, {"active_cons", "0"},
                        {"created_at", CStr(acc("created_at"))}, {"max_connections", CStr(acc("max_connections"))},
                        {"allowed_output_formats", New JArray("ts")}}},
                    {"server_info", New JObject From {
                        {"url", "127.0.0.1"}, {"port", CStr(Port)}, {"https_port", ""}, {"server_protocol", "http"},
                        {"rtmp_port", ""}, {"timezone", "UTC"}, {"timestamp_now", NowUnix()},
                        {"time_now", DateTime.UtcNow.ToString("yyyy-MM-dd HH:mm:ss")}}}}
            Case "get_live_categories" : Return Data("live_categories")
            Case "get_vod_categories" : Return Data("vod_categories")
            Case "get_live_streams" : Return StreamList("live_streams", categoryId, True)
            Case "get_vod_streams" : Return StreamList("vod_streams", categoryId, False)
            Case Else : Return New JArray()
        End Select
    End Function

    ' The streams of data.json in the panel's shape: the "file" key dropped, the other keys filled in.
    Private Function StreamList(key As String, categoryId As String, live As Boolean) As JArray
        Dim list As New JArray()
        For Each s In Data(key).OfType(Of JObject)()
            If Not String.IsNullOrEmpty(categoryId) AndAlso CStr(s("category_id")) <> categoryId Then Continue For
            Dim o As New JObject From {
                {"num", list.Count + 1}, {"name", s("name")}, {"stream_type", If(live, "live", "movie")},
                {"stream_id", s("stream_id")}, {"stream_icon", ""}}
            If live Then
                o.Add("epg_channel_id", s("epg_channel_id"))
            Else
                o.Add("rating", s("rating"))
                o.Add("rating_5based", Math.Round(Double.Parse(CStr(s("rating")), Globalization.CultureInfo.InvariantCulture) / 2, 1))
            End If
            o.Add("added", "1704067200")
            o.Add("category_id", s("category_id"))
            If Not live Then o.Add("container_extension", Path.GetExtension(CStr(s("file"))).TrimStart("."c))
            o.Add("custom_sid", "")
            If live Then o.Add("tv_archive", 0)
            o.Add("direct_source", "")
            If live Then o.Add("tv_archive_duration", 0)
            list.Add(o)
        Next
        Return list
    End Function

    ' /live/U/P/ID.ts or /movie/U/P/ID.EXT: the media file, whole or the asked byte range.
    Private Sub ServeFile(ctx As HttpListenerContext, m As Match)
        Dim res = ctx.Response
        Dim acc = FindAccount(Uri.UnescapeDataString(m.Groups(2).Value), Uri.UnescapeDataString(m.Groups(3).Value))
        If acc Is Nothing Then res.StatusCode = 401 : Return
        If Not IsActive(acc) Then res.StatusCode = 403 : Return
        Dim s = Data(If(m.Groups(1).Value = "live", "live_streams", "vod_streams")).OfType(Of JObject)().FirstOrDefault(
            Function(x) CStr(x("stream_id")) = m.Groups(4).Value)
        Dim ext = If(s Is Nothing, "", Path.GetExtension(CStr(s("file"))).TrimStart("."c))
        If s Is Nothing OrElse Not ext.Equals(m.Groups(5).Value, StringComparison.OrdinalIgnoreCase) Then res.StatusCode = 404 : Return
        Dim mediaPath = Path.Combine(DataDir, CStr(s("file")))
        If Not File.Exists(mediaPath) Then Console.Error.WriteLine($"missing media file {mediaPath}") : res.StatusCode = 500 : Return
        ' A live stream here is one finite file, read whole into memory and served like a movie,
        ' with byte ranges, where a real panel's live channel is an ongoing feed.
        Dim bytes = File.ReadAllBytes(mediaPath)
        Dim first As Long = 0, last As Long = bytes.Length - 1
        Dim r = Regex.Match(If(ctx.Request.Headers("Range"), ""), "^\s*bytes=(\d+)-(\d*)\s*$")
        res.AddHeader("Accept-Ranges", "bytes")
        If r.Success Then
            first = Long.Parse(r.Groups(1).Value)
            If r.Groups(2).Value <> "" Then last = Math.Min(last, Long.Parse(r.Groups(2).Value))
            If first > last Then
                res.StatusCode = 416
                res.AddHeader("Content-Range", $"bytes */{bytes.Length}")
                Return
            End If
            res.StatusCode = 206
            res.AddHeader("Content-Range", $"bytes {first}-{last}/{bytes.Length}")
        End If
        res.ContentType = If(ext = "ts", "video/mp2t", If(ext = "mp4", "video/mp4", If(ext = "mkv", "video/x-matroska", "application/octet-stream")))
        res.ContentLength64 = last - first + 1
        If ctx.Request.HttpMethod <> "HEAD" Then res.OutputStream.Write(bytes, CInt(first), CInt(last - first + 1))
    End Sub
End Module
