' Talks to a web API whose base address comes from settings, turning Form1's filter fields into a
' query string and fetching the results. GetVideos builds the query and hands it to one shared
' BackgroundWorker. The worker's DoWork calls MakeRequest off the UI thread, and its completion
' handler passes non-empty responses back to Form1. MakeRequest checks reachability, performs the
' HTTP call, reports failures (including error objects inside the JSON body) in message boxes, and
' then returns an empty string. GetChannels calls MakeRequest directly and waits for it. Only one
' video request runs at a time, and calls made while the worker is busy are ignored.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Module API
    ''' <summary>
    ''' Called with flag 1, which in wininet forces a real connection attempt to the URL rather than
    ''' relying on cached state.
    ''' </summary>
    Public Declare Function InternetCheckConnectionA Lib "wininet.dll" (ByVal url As String, ByVal dwFlags As UInteger, ByVal dwReserved As UInteger) As Boolean
#Region "Custom API calls"

    Private bgwAlreadyAdded As Boolean

    ''' <summary>
    ''' Shared by both GetVideos overloads, so its IsBusy check is what limits video requests to one
    ''' at a time.
    ''' </summary>
    Private WithEvents bgw As New ComponentModel.BackgroundWorker



    ''' <summary>
    ''' The url is a path relative to the ApiUrl setting and must already contain a query string.
    ''' Because this also runs on the worker thread, its message boxes can appear from that thread.
    ''' </summary>
    Private Function MakeRequest(url As String, Optional params As String = "", Optional method As String = "GET") As String
        Dim response As String
        Dim objResponse As HttpWebResponse
        ' Verify if website is accessible
        If Not InternetCheckConnectionA(My.Settings.ApiUrl, 1, 0) Then
            MsgBox("Looks like " & My.Settings.ApiUrl & " in unaccessible.", MsgBoxStyle.Exclamation)
            Return ""
        End If

        If Not String.IsNullOrEmpty(params) Then
            ' Joined with "&", not "?", so for example "videos?limit=100" plus "sort=recent"
            ' becomes "videos?limit=100&sort=recent".
            url &= "&" & params
        End If

        Try
            Dim req As HttpWebRequest = WebRequest.Create(My.Settings.ApiUrl & url)
            req.MaximumAutomaticRedirections = 4
            With req
                .Method = method        ' GET or POST
                .Timeout = 120 * 1000   ' in milliseconds, so that's 2 minutes
            End With
            ' HTTP error statuses surface here as a WebException, handled below with the server's
            ' body when one was sent.
            objResponse = req.GetResponse()
            ' Read the response.
            Dim sr As StreamReader = New StreamReader(objResponse.GetResponseStream(), Encoding.UTF8)
            response = sr.ReadToEnd()
            sr.Close()
        Catch ex As WebException

            ' Response is present only when the server actually answered, as with a 4xx or 5xx
            ' status, and absent for timeouts or DNS failures.
            If Not ex.Response Is Nothing Then
                Dim errResp As String = New StreamReader(ex.Response.GetResponseStream(), Encoding.UTF8).ReadToEnd()
                ex.Response.Close()

                If Not String.IsNullOrEmpty(errResp) Then
                    ' Check if there is acual error message from the server e.g.: "^{"error":{*"message":"Expected a number here: num_results" ...}}"
                    Dim matchMessages As Match = Regex.Match(errResp, "^{""error"":{")
                    ' An error object without a "message" field shows nothing, and the function
                    ' returns an empty result. Any other body, such as a gateway's HTML page, shows
                    ' the HTTP error.
                    If matchMessages.Success Then
                        ' Extract the actual error message
                        Dim matchMessage As Match = Regex.Match(errResp, """message"":""(.*?)""")
                        If matchMessage.Success Then
                            ' The match keeps the quotes, so "message":"Expected a number here:
                            ' num_results" is shown as "Expected a number here: num_results",
                            ' followed on the next line by the HTTP error text.
                            MsgBox(matchMessage.Value.Replace("""message"":", String.Empty).Replace("\/", "/") & vbNewLine & ex.Message, MsgBoxStyle.Critical)
                        End If
                    Else
                        MsgBox(ex.Message, MsgBoxStyle.Critical)
                    End If
                Else
                    MsgBox(ex.Message, MsgBoxStyle.Critical)
                End If
            Else
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

        ' Clean-up
        If Not objResponse Is Nothing Then objResponse.Close()

        ' A successful status can still carry an error object in the body. Blanking the response
        ' makes callers treat it like a failed request and skip processing.
        If Not String.IsNullOrEmpty(response) Then
            ' Check if there is acual error message from the server e.g.: "^{"error":{*"message":"Expected a number here: num_results" ...}}"
            Dim matchMessages As Match = Regex.Match(response, "^{""error"":{")
            If matchMessages.Success Then
                ' Extract the actual error message
                Dim matchMessage As Match = Regex.Match(response, """message"":""(.*?)""")
                response = String.Empty
                If matchMessage.Success Then
                    MsgBox(matchMessage.Value.Replace("""message"":", String.Empty).Replace("\/", "/"), MsgBoxStyle.Critical)
                End If
            End If
        End If

        ' Return result as string
        Return response
    End Function

    ' Using full Url to get videos
    Public Sub GetVideos()
        Dim substr As String
        ' Every video query asks for 100 items and always sends family_filter, even when no other
        ' filter is set.
        Dim url As String = "videos?limit=100&family_filter=" & Form1.family_filter

        Dim paramList As List(Of String) = New List(Of String)()
        ' A pending list takes precedence over search and is cleared after one use, so the next
        ' call falls back to the search text.
        If Not String.IsNullOrEmpty(Form1.list) Then
            paramList.Add("list=" & Form1.list)
            Form1.list = String.Empty
        ElseIf Not String.IsNullOrEmpty(Trim(Form1.search)) Then
            ' Only the search text is URL-encoded. The other values are inserted as they are.
            paramList.Add("search=" & System.Web.HttpUtility.UrlEncode(Form1.search))
        End If
        If Form1.video_flags.Count > 0 Then
            ' For example, flags hd and live become "flags=hd,live".
            paramList.Add("flags=" & String.Join(",", Form1.video_flags.ToArray()))
        End If
        If Not String.IsNullOrEmpty(Form1.sort) Then paramList.Add("sort=" & Form1.sort)
        If Not String.IsNullOrEmpty(Form1.mode) Then paramList.Add("mode=" & Form1.mode)
        If Not String.IsNullOrEmpty(Form1.is_created_for_kids) Then paramList.Add("is_created_for_kids=" & Form1.is_created_for_kids)
        If Not String.IsNullOrEmpty(Form1.explicit) Then paramList.Add("explicit=" & Form1.explicit)
        If Not String.IsNullOrEmpty(Form1.availability) Then paramList.Add("availability=" & Form1.availability)
        If Not String.IsNullOrEmpty(Form1.list) Then paramList.Add("list=" & Form1.list)
        If Not String.IsNullOrEmpty(Form1.created_before) Then paramList.Add("created_before=" & Form1.created_before)
        If Not String.IsNullOrEmpty(Form1.created_after) Then paramList.Add("created_after=" & Form1.created_after)
        If Not String.IsNullOrEmpty(Form1.tags) Then paramList.Add("tags=(" & Form1.tags & ")")
        If Not String.IsNullOrEmpty(Form1.owners) Then paramList.Add("owners=" & Form1.owners)
        If Not String.IsNullOrEmpty(Form1.languages) Then paramList.Add("languages=" & Form1.languages)
        If Not String.IsNullOrEmpty(Form1.channel) Then paramList.Add("channel=" & Form1.channel)
        ' Always added, so the parameter list is never empty and the joined string below always
        ' has content.
        paramList.Add("fields=id,title,channel.name,owner.username,description,language,tags,url,created_time,uploaded_time")

        If paramList.Count > 0 Then
            ' Puts "&" between items but not after the last, e.g. ["sort=recent","fields=..."]
            ' gives "sort=recent&fields=...".
            For i As Integer = 0 To paramList.Count - 1
                If i <> paramList.Count - 1 Then
                    substr &= paramList.Item(i) & "&"
                Else
                    substr &= paramList.Item(i)
                End If
            Next
        End If
        If Not String.IsNullOrEmpty(substr) Then
            url &= "&" & substr
        End If
        ' If a request is already running, this one is dropped without notice.
        If Not bgw.IsBusy Then
            Dim bgwa As New Glb.bgwarg
            bgwa.url = url
            bgw.RunWorkerAsync(bgwa)
        End If
    End Sub

    ''' <summary>
    ''' Takes a ready-made relative url and skips all query building.
    ''' </summary>
    Public Sub GetVideos(url As String)
        If Not bgw.IsBusy Then
            Dim bgwa As New Glb.bgwarg
            bgwa.url = url
            bgw.RunWorkerAsync(bgwa)
        End If
    End Sub

    ''' <summary>
    ''' Runs synchronously on the caller's thread and returns the raw JSON, or an empty string after
    ''' an error was shown.
    ''' </summary>
    Public Function GetChannels() As String
        Return MakeRequest("channels?fields=name,id&sort=alpha")
    End Function

    Private Sub bgw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgw.DoWork
        ' The bgwarg object carries the url in and the response out, and comes back to the
        ' completion handler as e.Result.
        Dim BackgroundArgument As Glb.bgwarg = CType(e.Argument, Glb.bgwarg)

        BackgroundArgument.response = MakeRequest(BackgroundArgument.url)

        e.Result = BackgroundArgument
    End Sub
    Private Sub bgw_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgw.RunWorkerCompleted
        ' Only an exception that escaped MakeRequest's own handlers shows up here.
        If e.Error IsNot Nothing Then
            MsgBox(e.Error.Message, MsgBoxStyle.Critical)
            Return
        End If
        Dim BackgroundArgument As Glb.bgwarg = CType(e.Result, Glb.bgwarg)
        ' An empty response means MakeRequest already reported the problem, or the worker had
        ' nothing to display.
        If String.IsNullOrEmpty(BackgroundArgument.response) Then
            Return
        End If
        ' Receives both the url and the response text.
        Form1.ЗаповнитиПерелікВідео(BackgroundArgument)
    End Sub

#End Region
End Module
