Imports System.Net

Partial Public Class JobTests

    <Fact>
    Public Sub StartsWithItsMainWindow()
        ' The fixture only made the default instance; Main's own run showed it as the main form.
        Assert.True(run.OnUi(Function() run.Form.Visible))
        ' Startup sets the process-wide protocol to exactly TLS 1.2.
        Assert.Equal(SecurityProtocolType.Tls12, ServicePointManager.SecurityProtocol)
        Dim menus = run.OnUi(Function() run.Form.MenuStrip1.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray)
        ' Ampersands mark each menu's access key.
        Assert.Equal({"&Channels", "Sort &order", "&Mode", "For &kids", "E&xplicit", "&Availability"}, menus)
        Dim pickers = run.OnUi(Function() run.Form.ToolStrip1.Items.OfType(Of ToolStripControlHost).Count(Function(h) TypeOf h.Control Is DateTimePicker))
        ' Exactly two date pickers are hosted in the tool strip.
        Assert.Equal(2, pickers)
        Dim columns = run.OnUi(Function() run.Form.ListView1.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray)
        ' This column order matches the indexes that the other tests read from each row.
        Assert.Equal({"Title", "User", "Channel", "Tags", "Created", "Uploaded", "Language", "Description"}, columns)
    End Sub
End Class
