Partial Public Class JobTests

    ''' <summary>
    ''' The text is set first, and OnKeyUp is then raised with the given key, so the same text can
    ''' be sent with an ordinary key or with Escape.
    ''' </summary>
    Private Sub Type(ByVal text As String, ByVal key As Keys)
        run.OnUi(Sub() run.Form.TextBoxFilter.Text = text)
        run.Raise(run.Form.TextBoxFilter, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    <Fact>
    Public Sub FilterBoxNarrowsTheListAndEscRestoresIt()
        Assert.Null(run.Search("the"))
        Dim all As List(Of String) = run.Titles.OrderBy(Function(t) t).ToList

        Type("h", Keys.H)
        ' A one-letter filter leaves every row listed.
        Assert.Equal(all.Count, run.Titles.Count)
        Type("wildlife", Keys.E)
        ' Neither title contains "wildlife", so the filter matches on more than the title column.
        Assert.Equal({"Fox cubs playing in the garden", "Harbour seals at low tide"}, run.Titles.OrderBy(Function(t) t))
        Type("kitchenfox", Keys.X)
        ' A user name as the filter keeps only that user's rows, where the second column holds the
        ' user.
        Assert.All(run.Rows, Sub(r) Assert.Equal("kitchenfox", r(1)))
        ' Extra typing that matches nothing leaves the list as it was; Esc still restores it all.
        Type("kitchenfoxes", Keys.S)
        Assert.All(run.Rows, Sub(r) Assert.Equal("kitchenfox", r(1)))
        Type("kitchenfoxes", Keys.Escape)
        Assert.Equal("", run.OnUi(Function() run.Form.TextBoxFilter.Text))
        Assert.Equal(all, run.Titles.OrderBy(Function(t) t))

        ' Focus is moved to the search box before each key, so the assert proves that F3, and then
        ' Ctrl+F, moved it to the filter box.
        run.OnUi(Sub() run.Form.TextBox1.Focus())
        run.Raise(run.Form, "OnKeyDown", New KeyEventArgs(Keys.F3))
        Assert.True(run.OnUi(Function() run.Form.TextBoxFilter.Focused))
        run.OnUi(Sub() run.Form.TextBox1.Focus())
        run.Raise(run.Form, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.F))
        Assert.True(run.OnUi(Function() run.Form.TextBoxFilter.Focused))
    End Sub
End Class
