Partial Public Class JobTests

    <Fact>
    Public Sub EnterDoubleClickAndCopyHandOnTheVideosLink()
        ' The search is expected to list the video whose id appears below, and the link is built
        ' from the stub's own address.
        Assert.Null(run.Search("lighthouse keeper"))
        Dim url As String = run.ApiUrl & "video/x7k1a12"
        Dim list As ListView = run.Form.ListView1

        ' Return on the list hands the link to xdg-open, and the next assert expects exactly one
        ' line.
        run.Raise(list, "OnKeyUp", New KeyEventArgs(Keys.Return))
        Assert.Equal({url}, run.Opened())
        ' OnItemActivate, which a double click raises, opens the same link once more.
        run.Raise(list, "OnItemActivate", EventArgs.Empty)
        Assert.Equal({url}, run.Opened())

        For Each keys As Keys In {Keys.Control Or Keys.C, Keys.Control Or Keys.Insert}
            ' The clipboard is cleared first, so each key combination has to copy the link by
            ' itself.
            run.OnUi(Sub() Clipboard.Clear())
            run.Raise(list, "OnKeyUp", New KeyEventArgs(keys))
            Assert.Equal(url, run.OnUi(Function() Clipboard.GetText()))
        Next
    End Sub

    <Fact>
    Public Sub StatusLinkAndF1WriteToTheAuthor()
        ' Request returns the message box's text, so clicking the status label shows the address
        ' in a box and then opens a mailto link.
        Assert.Equal("author@mail.example", run.Request(Sub() run.Form.ToolStripStatusLabel1.PerformClick()))
        Assert.Equal({"mailto:author@mail.example"}, run.Opened())
        ' F1 reaches the form as OnHelpRequested and does the same as the status label.
        Assert.Equal("author@mail.example", run.Request(Sub() run.Raise(run.Form, "OnHelpRequested", New HelpEventArgs(Point.Empty))))
        Assert.Equal({"mailto:author@mail.example"}, run.Opened())
    End Sub
End Class
