Partial Public Class JobTests

    ''' <summary>
    ''' Reads the rows in display order and turns each item's Tag into its creation date through the
    ''' form's own method with "c".
    ''' </summary>
    Private Function CreatedDates() As List(Of Date)
        Return run.OnUi(Function() run.Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) run.Form.ОтриматиДатуСтворенняАбоПублікації(i.Tag.ToString, "c")).ToList)
    End Function

    <Fact>
    Public Sub ColumnHeaderSortsDatesByDateAndTextByText()
        Assert.Null(run.Search("the"))
        ' Column 4 is Created; the same event is raised twice to test the toggle.
        Dim created As New ColumnClickEventArgs(4)

        run.Raise(run.Form.ListView1, "OnColumnClick", created)
        Dim ascending As List(Of Date) = CreatedDates()
        Assert.Equal(ascending.OrderBy(Function(d) d), ascending)
        ' The short date texts of the same rows are not in text order.
        Dim texts As List(Of String) = run.Rows.Select(Function(r) r(4)).ToList
        ' The date texts would sort differently, so the check above shows the column compares
        ' dates, not text.
        Assert.NotEqual(texts.OrderBy(Function(t) t, StringComparer.CurrentCulture), texts)

        run.Raise(run.Form.ListView1, "OnColumnClick", created)
        Assert.Equal(ascending.OrderByDescending(Function(d) d), CreatedDates())

        run.Raise(run.Form.ListView1, "OnColumnClick", New ColumnClickEventArgs(0))
        Dim titles As List(Of String) = run.Titles
        ' The direction is read back instead of assumed, and the titles must follow it under
        ' culture-aware comparison.
        Dim order As SortOrder = run.OnUi(Function() run.Form.ListView1.Sorting)
        Assert.Equal(If(order = SortOrder.Ascending, titles.OrderBy(Function(t) t, StringComparer.CurrentCulture), titles.OrderByDescending(Function(t) t, StringComparer.CurrentCulture)), titles)
    End Sub
End Class
