Imports System.Net
Imports System.Text
Imports System.Threading
Imports DailyMotionSearch.My

Partial Public Class JobTests

    <Fact>
    Public Sub SearchListsEveryPageAndANewSearchReplacesIt()
        ' A successful search returns Nothing; any other result is the message the program showed.
        Assert.Null(run.Search("the"))
        Dim rows As List(Of String()) = run.Rows
        ' The count must exceed five, which the assertion's message ties to spanning more than one
        ' page.
        Assert.True(rows.Count > 5, "more than one page of the stand-in")
        ' All titles are distinct, so no page was added to the list twice.
        Assert.Equal(rows.Count, rows.Select(Function(r) r(0)).Distinct.Count)
        ' Columns 0, 3 and 7 are title, tags and description; the term must appear, ignoring case,
        ' in at least one of them.
        Assert.All(rows, Sub(r) Assert.Contains("the", (r(0) & r(3) & r(7)).ToLowerInvariant))

        Assert.Null(run.Search("sound"))
        ' A single row shows that the second search replaced the first list instead of appending
        ' to it.
        Dim row As String() = Assert.Single(run.Rows)
        Assert.Equal({"Synth patch from scratch", "bassline_ed", "Music", "synth,modular,sound"}, row.Take(4))
        Assert.Equal({"None", "Building a warm pad sound on a modular synth."}, row.Skip(6))
        ' The status label must show that one row's title.
        Assert.Equal("Synth patch from scratch", run.OnUi(Function() run.Form.ToolStripStatusLabel2.Text))
    End Sub

    <Fact>
    Public Sub WhatToWatchShowsThatListAlone()
        Assert.Null(run.Search("the"))
        Assert.Null(run.Request(Sub() run.Form.ToolStripButton1.PerformClick()))
        Assert.Equal({"Classic cars at the coast rally", "Crafting a cardboard castle", "Evening news roundup", "Harbour seals at low tide",
                      "Storm over the lighthouse", "Sunset timelapse over the harbour", "Weekly tech news"}, run.Titles.OrderBy(Function(t) t, StringComparer.Ordinal))
    End Sub

    <Fact>
    Public Sub ErrorsShowTheirMessageAndLeaveTheList()
        Assert.Null(run.Search("lighthouse"))
        Dim shown As List(Of String) = run.Titles

        ' An empty result is reported as a message and leaves the earlier titles in place.
        Assert.Equal("Nothing was found", run.Search("no such video anywhere"))
        Assert.Equal(shown, run.Titles)

        run.OnUi(Sub() run.Form.LanguagesToolStripTextBox.Text = "english")
        Dim message As String
        ' The Finally clears the language box even if the search throws, so later tests search
        ' without a language filter.
        Try
            message = run.Search("lighthouse")
        Finally
            run.OnUi(Sub() run.Form.LanguagesToolStripTextBox.Text = "")
        End Try
        Assert.StartsWith("""Invalid language code: english""" & vbNewLine, message)
        Assert.Equal(shown, run.Titles)

        run.OnUi(Sub() MySettings.Default("ApiUrl") = "http://127.0.0.1:1/")
        Try
            message = run.Search("lighthouse")
        Finally
            run.OnUi(Sub() MySettings.Default("ApiUrl") = run.ApiUrl)
        End Try
        Assert.Equal("Looks like http://127.0.0.1:1/ in unaccessible.", message)
        Assert.Equal(shown, run.Titles)

        ' A reply with status 200 that holds an error object.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        ' Binding to port 0 lets the system pick a free port; stopping the listener frees it for
        ' the HttpListener below.
        free.Start()
        Dim url As String = "http://127.0.0.1:" & DirectCast(free.LocalEndpoint, IPEndPoint).Port & "/"
        free.Stop()
        Using server As New HttpListener
            server.Prefixes.Add(url)
            server.Start()
            ' The callback answers one request with a JSON error body and the default status 200,
            ' so the error has to be found in the content.
            server.BeginGetContext(Sub(ar)
                                       Dim ctx As HttpListenerContext = server.EndGetContext(ar)
                                       Dim body As Byte() = Encoding.UTF8.GetBytes("{""error"":{""code"":500,""message"":""Try again later"",""type"":""server_error""}}")
                                       ctx.Response.OutputStream.Write(body, 0, body.Length)
                                       ctx.Response.Close()
                                   End Sub, Nothing)
            run.OnUi(Sub() MySettings.Default("ApiUrl") = url)
            Try
                message = run.Search("lighthouse")
            Finally
                run.OnUi(Sub() MySettings.Default("ApiUrl") = run.ApiUrl)
            End Try
        End Using
        ' Only the error's message text, in quotes, is shown.
        Assert.Equal("""Try again later""", message)
        Assert.Equal(shown, run.Titles)

        ' A blank search box does nothing.
        run.OnUi(Sub()
                     run.Form.TextBox1.Focus()
                     run.Form.TextBox1.Text = "   "
                     run.Form.Button1.PerformClick()
                 End Sub)
        ' An ignored blank search signals nothing, so the test waits a fixed time before checking
        ' that the list is unchanged.
        Thread.Sleep(1500)
        Assert.Equal(shown, run.Titles)
    End Sub
End Class
