' Stand-in for the video service's JSON web API, which can't be reached here. It serves the two
' calls that API.vb makes, channels and videos, from the made-up data in videos.json beside it,
' applying every parameter that API.vb sends, with paging, and answers a value it can't use with
' HTTP 400 and the API's error object.
'   mono ApiStub.exe [--port N] [--max-limit N] [--data FILE]
' Port 0 (the default) takes a free one; the address is printed on the first line of output.
' --max-limit lowers the largest page size (100).
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web
Imports System.Web.Script.Serialization

Module ApiStub

    Private Class ApiError
        Inherits Exception
        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Private ReadOnly json As New JavaScriptSerializer
    Private ReadOnly videoFields As String() = {"id", "title", "channel.name", "owner.username", "description", "language", "tags", "url", "created_time", "uploaded_time"}
    Private ReadOnly videoParameters As String() = {"fields", "limit", "page", "search", "list", "flags", "family_filter", "sort", "mode", "is_created_for_kids", "explicit", "availability", "created_before", "created_after", "tags", "owners", "languages", "channel"}
    Private ReadOnly knownFlags As String() = {"360_degree", "featured", "has_game", "hd", "in_history", "live", "live_offair", "live_onair", "live_upcoming", "live_recording", "premium", "partner", "ugc", "ugc_partner", "verified"}
    Private ReadOnly sorts As String() = {"recent", "visited", "visited-hour", "visited-today", "visited-week", "visited-month", "relevance", "random", "trending", "old", "live-audience", "least-visited", "live-airing-time", "id-asc"}
    Private data As Dictionary(Of String, Object)
    Private baseUrl As String
    Private maxLimit As Integer = 100

    Sub Main(ByVal args As String())
        Dim port As Integer = 0
        Dim dataFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "videos.json")
        For i As Integer = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--max-limit" : maxLimit = CInt(args(i + 1))
                Case "--data" : dataFile = args(i + 1)
            End Select
        Next
        data = json.Deserialize(Of Dictionary(Of String, Object))(File.ReadAllText(dataFile))
        If port = 0 Then
            Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
            free.Start()
            port = DirectCast(free.LocalEndpoint, IPEndPoint).Port
            free.Stop()
        End If
        baseUrl = "http://127.0.0.1:" & port & "/"
        Dim listener As New HttpListener
        listener.Prefixes.Add(baseUrl)
        listener.Start()
        Console.WriteLine(baseUrl)
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    Private Sub Answer(ByVal ctx As HttpListenerContext)
        Dim raw As String = ctx.Request.RawUrl
        Dim q As NameValueCollection = HttpUtility.ParseQueryString(If(raw.Contains("?"), raw.Substring(raw.IndexOf("?"c) + 1), ""))
        Dim body As Object
        Try
            Select Case ctx.Request.Url.AbsolutePath
                Case "/channels" : body = Channels(q)
                Case "/videos" : body = Videos(q)
                Case Else
                    ctx.Response.StatusCode = 404
                    body = ErrorObject(404, "Unrecognized path " & ctx.Request.Url.AbsolutePath, "not_found")
            End Select
        Catch ex As ApiError
            ctx.Response.StatusCode = 400
            body = ErrorObject(400, ex.Message, "invalid_parameter")
        End Try
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(json.Serialize(body))
        ctx.Response.ContentType = "application/json"
        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
        ctx.Response.Close()
    End Sub

    Private Function ErrorObject(ByVal code As Integer, ByVal message As String, ByVal type As String) As Object
        Return New Dictionary(Of String, Object) From {{"error", New Dictionary(Of String, Object) From {{"code", code}, {"message", message}, {"type", type}}}}
    End Function

    Private Function Channels(ByVal q As NameValueCollection) As Object
        ' Only fields and sort are accepted here, so a limit or page on /channels gets HTTP 400,
        ' and the reply below is always page 1 of up to 100 channels. The real service accepts
        ' limit and page on its channel list as well.
        CheckParameters(q, {"fields", "sort"})
        Dim fields As String() = WantedFields(q, {"id", "name"})
        Dim found As IEnumerable(Of Object) = DirectCast(data("channels"), ArrayList).Cast(Of Object)
        If q("sort") IsNot Nothing Then
            OneOf("sort", q("sort"), {"alpha"})
            found = found.OrderBy(Function(c) CStr(c("name")), StringComparer.OrdinalIgnoreCase)
        End If
        Return Page(found.ToList, 1, 100, Function(c) fields.ToDictionary(Function(f) f, Function(f) c(f)))
    End Function

    Private Function Videos(ByVal q As NameValueCollection) As Object
        CheckParameters(q, videoParameters)
        Dim fields As String() = WantedFields(q, videoFields)
        Dim found As IEnumerable(Of Object) = DirectCast(data("videos"), ArrayList).Cast(Of Object)
        If q("list") IsNot Nothing Then
            Dim lists As Dictionary(Of String, Object) = data("lists")
            OneOf("list", q("list"), lists.Keys.ToArray)
            found = DirectCast(lists(q("list")), ArrayList).Cast(Of String).Select(Function(id) found.First(Function(x) x("id") = id)).ToList
        End If
        Dim words As String() = If(q("search"), "").ToLowerInvariant.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        found = found.Where(Function(x) words.All(Function(w) SearchText(x).Contains(w)))
        For Each flag As String In List(If(q("flags"), ""))
            Dim wanted As Boolean = Not flag.StartsWith("no_")
            Dim name As String = If(wanted, flag, flag.Substring(3))
            OneOf("flags", name, knownFlags)
            found = found.Where(Function(x) HasFlag(x, name) = wanted).ToList
        Next
        If Bool(q, "family_filter") = True Then found = found.Where(Function(x) Not Field(x, "explicit", False))
        Dim mode As String = q("mode")
        If mode IsNot Nothing Then
            OneOf("mode", mode, {"vod", "live"})
            found = found.Where(Function(x) HasFlag(x, "live") = (mode = "live"))
        End If
        For Each filter As String() In {New String() {"is_created_for_kids", "kids"}, New String() {"explicit", "explicit"}, New String() {"availability", "available"}}
            Dim wanted As Boolean? = Bool(q, filter(0))
            Dim name As String = filter(1)
            If wanted.HasValue Then found = found.Where(Function(x) Field(x, name, name = "available") = wanted.Value).ToList
        Next
        Dim before As Double? = Seconds(q, "created_before")
        If before.HasValue Then found = found.Where(Function(x) x("created_time") < before.Value)
        Dim after As Double? = Seconds(q, "created_after")
        If after.HasValue Then found = found.Where(Function(x) x("created_time") > after.Value)
        Dim tags As String() = List(If(q("tags"), "").Trim("("c, ")"c))
        found = found.Where(Function(x) tags.All(Function(t) DirectCast(x("tags"), ArrayList).Cast(Of String).Contains(t, StringComparer.OrdinalIgnoreCase)))
        Dim owners As String() = List(If(q("owners"), ""))
        If owners.Length > 0 Then found = found.Where(Function(x) owners.Contains(x("owner"), StringComparer.OrdinalIgnoreCase))
        Dim languages As String() = List(If(q("languages"), ""))
        For Each code As String In languages
            If Not Regex.IsMatch(code, "^[a-zA-Z]{2}$") Then Throw New ApiError("Invalid language code: " & code)
        Next
        If languages.Length > 0 Then found = found.Where(Function(x) languages.Contains(If(x("language"), ""), StringComparer.OrdinalIgnoreCase))
        Dim channel As String = q("channel")
        If channel IsNot Nothing Then found = found.Where(Function(x) x("channel") = channel)
        If q("sort") IsNot Nothing Then found = Sorted(found, q("sort"), words, q)

        Return Page(found.ToList, Int(q, "page", 1), Math.Min(Int(q, "limit", 10), maxLimit), Function(x) fields.ToDictionary(Function(f) f, Function(f) VideoField(x, f)))
    End Function

    Private Function Sorted(ByVal found As IEnumerable(Of Object), ByVal sort As String, ByVal words As String(), ByVal q As NameValueCollection) As IEnumerable(Of Object)
        OneOf("sort", sort, sorts)
        Select Case sort
            Case "recent" : Return found.OrderByDescending(Function(x) x("created_time"))
            Case "old" : Return found.OrderBy(Function(x) x("created_time"))
            Case "visited" : Return found.OrderByDescending(Function(x) x("views")(4))
            Case "least-visited" : Return found.OrderBy(Function(x) x("views")(4))
            Case "visited-hour" : Return found.OrderByDescending(Function(x) x("views")(0))
            Case "visited-today" : Return found.OrderByDescending(Function(x) x("views")(1))
            Case "visited-week" : Return found.OrderByDescending(Function(x) x("views")(2))
            Case "visited-month" : Return found.OrderByDescending(Function(x) x("views")(3))
            ' The last week's share of all views.
            Case "trending" : Return found.OrderByDescending(Function(x) CDbl(x("views")(2)) / (x("views")(4) + 1))
            ' Search words in the title count double those in the tags or description.
            Case "relevance" : Return found.OrderByDescending(Function(x) words.Count(Function(w) CStr(x("title")).ToLowerInvariant.Contains(w)) * 2 + words.Count(Function(w) SearchText(x).Contains(w)))
            Case "live-audience" : Return found.OrderByDescending(Function(x) Field(x, "audience", 0))
            Case "live-airing-time" : Return found.OrderByDescending(Function(x) Field(x, "airing_time", 0))
            Case "id-asc" : Return found.OrderBy(Function(x) CStr(x("id")), StringComparer.Ordinal)
            Case Else
                ' random: the same shuffle for every page of one query.
                Dim seed As Integer = String.Join("&", q.AllKeys.Where(Function(k) k <> "page").Select(Function(k) k & "=" & q(k))).GetHashCode
                Dim rnd As New Random(seed)
                Return found.OrderBy(Function(x) rnd.Next).ToList
        End Select
    End Function

    Private Function Page(ByVal found As List(Of Object), ByVal number As Integer, ByVal limit As Integer, ByVal shape As Func(Of Object, Object)) As Object
        Return New Dictionary(Of String, Object) From {
            {"page", number}, {"limit", limit}, {"total", found.Count}, {"has_more", number * limit < found.Count},
            {"list", found.Skip((number - 1) * limit).Take(limit).Select(shape).ToList}}
    End Function

    Private Function VideoField(ByVal x As Object, ByVal name As String) As Object
        Select Case name
            Case "owner.username" : Return x("owner")
            Case "channel.name" : Return DirectCast(data("channels"), ArrayList).Cast(Of Object).First(Function(c) c("id") = x("channel"))("name")
            ' The service answers with links to the video on its own website. This stub builds
            ' each link from its local address instead, so it opens nowhere outside the test run.
            Case "url" : Return baseUrl & "video/" & x("id")
            Case Else : Return x(name)
        End Select
    End Function

    Private Function SearchText(ByVal x As Object) As String
        Return (x("title") & " " & x("description") & " " & String.Join(" ", DirectCast(x("tags"), ArrayList).ToArray)).ToLowerInvariant
    End Function

    Private Function HasFlag(ByVal x As Object, ByVal flag As String) As Boolean
        Return DirectCast(x("flags"), ArrayList).Contains(flag)
    End Function

    Private Function Field(ByVal x As Object, ByVal name As String, ByVal missing As Object) As Object
        Return If(DirectCast(x, Dictionary(Of String, Object)).ContainsKey(name), x(name), missing)
    End Function

    Private Function List(ByVal value As String) As String()
        Return value.Split(","c).Select(Function(s) s.Trim).Where(Function(s) s <> "").ToArray
    End Function

    Private Sub CheckParameters(ByVal q As NameValueCollection, ByVal known As String())
        For Each key As String In q.AllKeys
            If Not known.Contains(key) Then Throw New ApiError("Unrecognized parameter: " & key)
        Next
    End Sub

    Private Function WantedFields(ByVal q As NameValueCollection, ByVal known As String()) As String()
        Dim wanted As String() = List(If(q("fields"), "id"))
        For Each f As String In wanted
            OneOf("fields", f, known)
        Next
        Return wanted
    End Function

    Private Sub OneOf(ByVal parameter As String, ByVal value As String, ByVal allowed As String())
        If Not allowed.Contains(value) Then Throw New ApiError("Unrecognized value (" & value & ") for " & parameter & ", allowed values are (" & String.Join(", ", allowed) & ")")
    End Sub

    Private Function Bool(ByVal q As NameValueCollection, ByVal name As String) As Boolean?
        If q(name) Is Nothing Then Return Nothing
        OneOf(name, q(name), {"true", "false"})
        Return q(name) = "true"
    End Function

    Private Function Seconds(ByVal q As NameValueCollection, ByVal name As String) As Double?
        Dim value As Double
        If q(name) Is Nothing Then Return Nothing
        If Not Double.TryParse(q(name), Global.System.Globalization.NumberStyles.Float, Global.System.Globalization.CultureInfo.InvariantCulture, value) Then Throw New ApiError("Expected a number of seconds for " & name & ": " & q(name))
        Return value
    End Function

    Private Function Int(ByVal q As NameValueCollection, ByVal name As String, ByVal missing As Integer) As Integer
        Dim value As Integer
        If q(name) Is Nothing Then Return missing
        If Not Integer.TryParse(q(name), value) OrElse value < 1 Then Throw New ApiError("Expected a positive number for " & name & ": " & q(name))
        Return value
    End Function

End Module
