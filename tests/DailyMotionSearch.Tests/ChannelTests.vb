Partial Public Class JobTests

    ''' <summary>
    ''' This collects the distinct texts of the rows' third column, which the asserts below treat as
    ''' the channel name.
    ''' </summary>
    Private Function Channels() As List(Of String)
        Return run.Rows.Select(Function(r) r(2)).Distinct.ToList
    End Function

    <Fact>
    Public Sub ChannelsFillTheMenuAndThePickedOneLimitsTheSearch()
        Dim items As List(Of ToolStripMenuItem) = run.OnUi(Function() run.Form.ChannelsToolStripMenuItem.DropDownItems.Cast(Of ToolStripMenuItem).ToList)
        ' A literal ampersand in a menu text is written "&&", so this entry shows as "Comedy &
        ' Entertainment".
        Assert.Equal({"Animals", "Auto-Moto", "Comedy && Entertainment", "Kids", "Music", "News", "Sports", "Tech", "Travel"}, run.OnUi(Function() items.Select(Function(i) i.Text).ToArray))
        ' The indexes follow the order asserted just above, so 4 is Music and 5 is News.
        Dim music As ToolStripMenuItem = items(4)
        Dim news As ToolStripMenuItem = items(5)

        run.OnUi(Sub() music.PerformClick())
        Assert.Null(run.Search("the"))
        Assert.Equal({"Music"}, Channels)

        run.OnUi(Sub() news.PerformClick())
        ' Picking News unchecks Music, so at most one channel is picked at a time.
        Assert.False(run.OnUi(Function() music.Checked))
        Assert.Null(run.Search("the"))
        Assert.Equal({"News"}, Channels)

        ' A second click clears the choice.
        run.OnUi(Sub() news.PerformClick())
        Assert.Null(run.Search("the"))
        ' With no channel picked, a search for "the" spans more than two channels.
        Assert.True(Channels.Count > 2)
    End Sub
End Class
