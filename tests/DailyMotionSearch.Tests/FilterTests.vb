Partial Public Class JobTests

    ''' <summary>The titles that a search for "the" lists after change; undo puts the filter back.</summary>
    Private Function Found(ByVal change As Action, ByVal undo As Action) As List(Of String)
        ' The titles are read before undo runs. Because undo sits in Finally, the filter is put
        ' back even when the assert fails, so later tests on the shared run start from the same
        ' state.
        run.OnUi(change)
        Try
            Assert.Null(run.Search("the"))
            Return run.Titles
        Finally
            run.OnUi(undo)
        End Try
    End Function

    ''' <summary>
    ''' The narrow list must be non-empty, strictly shorter than the wide one, and made only of
    ''' titles that the wide one also holds.
    ''' </summary>
    Private Sub AssertNarrower(ByVal narrow As List(Of String), ByVal wide As List(Of String))
        Assert.NotEmpty(narrow)
        Assert.True(narrow.Count < wide.Count)
        Assert.Subset(wide.ToHashSet, narrow.ToHashSet)
    End Sub

    <Fact>
    Public Sub FlagsFamilyFilterAndMenusChangeWhatComesBack()
        Dim hd As CheckBox = run.Form.CheckBox4
        Dim family As CheckBox = run.Form.CheckBox18
        ' The protected OnClick is raised so the box toggles and fires its handlers as a user's
        ' click would.
        Dim click As Action(Of CheckBox) = Sub(box) run.Raise(box, "OnClick", EventArgs.Empty)
        ' Empty change and undo give the baseline: the titles with the start-up filters.
        Dim all As List(Of String) = Found(Sub()
                                           End Sub, Sub()
                                                    End Sub)
        AssertNarrower(Found(Sub() click(hd), Sub() click(hd)), all)
        ' The family filter is on at start, so clicking it off gives the wider list, and the
        ' baseline must be narrower than that.
        Assert.True(run.OnUi(Function() family.Checked))
        AssertNarrower(all, Found(Sub() click(family), Sub() click(family)))

        Dim live As ToolStripMenuItem = run.Form.LiveToolStripMenuItem
        Dim vod As ToolStripMenuItem = run.Form.VodToolStripMenuItem
        ' No undo is given here, because the vod clicks that follow have to leave neither item
        ' checked, as the next assert requires.
        Dim lives As List(Of String) = Found(Sub() live.PerformClick(), Sub()
                                                                           End Sub)
        Dim vods As List(Of String) = Found(Sub() vod.PerformClick(), Sub() vod.PerformClick())
        Assert.False(run.OnUi(Function() live.Checked Or vod.Checked))
        AssertNarrower(lives, all)
        AssertNarrower(vods, all)
        ' No title turns up as both live and vod.
        Assert.Empty(lives.Intersect(vods))
    End Sub

    <Fact>
    Public Sub TagsUsersLanguagesAndDatesLimitTheSearch()
        Dim f As Form1 = run.Form
        Found(Sub() f.TextBoxTags.Text = "retro", Sub() f.TextBoxTags.Text = "")
        ' The fourth column holds the tags, separated by commas.
        Assert.All(run.Rows, Sub(r) Assert.Contains("retro", r(3).Split(","c)))
        Found(Sub() f.TextBoxUsers.Text = "harbourlens", Sub() f.TextBoxUsers.Text = "")
        Assert.All(run.Rows, Sub(r) Assert.Equal("harbourlens", r(1)))
        ' The languages box must be at least 100 pixels wide.
        Assert.True(run.OnUi(Function() f.LanguagesToolStripTextBox.Width) >= 100)
        Found(Sub() f.LanguagesToolStripTextBox.Text = "fr,de", Sub() f.LanguagesToolStripTextBox.Text = "")
        ' The seventh column shows the language code in capitals, although the box was given lower
        ' case.
        Assert.All(run.Rows, Sub(r) Assert.Contains(r(6), {"FR", "DE"}))

        ' The first DateTimePicker hosted on ToolStrip1 is the one that limits the creation date.
        Dim before As DateTimePicker = run.OnUi(Function() f.ToolStrip1.Items.OfType(Of ToolStripControlHost).Select(Function(h) h.Control).OfType(Of DateTimePicker).First)
        ' Milliseconds, and a locale with a decimal comma; the culture flows into the UI calls.
        Dim limit As New Date(2018, 1, 1, 0, 0, 0, 500)
        Dim culture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Dim titles As List(Of String)
        Try
            titles = Found(Sub()
                               before.Checked = True
                               before.Value = limit
                           End Sub, Sub() before.Checked = False)
        Finally
            ' The culture is restored even if the search fails, so other tests run in the original
            ' locale.
            Globalization.CultureInfo.CurrentCulture = culture
        End Try
        Assert.NotEmpty(titles)
        ' The "c" argument asks for each listed item's creation date, and every one of them must
        ' lie before the limit set above.
        Assert.All(run.OnUi(Function() f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) f.ОтриматиДатуСтворенняАбоПублікації(i.Tag.ToString, "c")).ToList),
                   Sub(d) Assert.True(d < limit))
    End Sub
End Class
