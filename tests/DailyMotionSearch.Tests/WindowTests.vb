Imports DailyMotionSearch.My

Partial Public Class JobTests

    ''' <summary>Closes the program, reads back what it saved on exit, and starts it again.</summary>
    Private Sub Restart()
        run.Exit()
        MySettings.Default.Reload()
        run.Start()
    End Sub

    <Fact>
    Public Sub RemembersSizePositionAndColumnWidths()
        run.OnUi(Sub()
                     run.Form.Location = New Point(40, 30)
                     run.Form.Size = New Size(700, 500)
                     run.Form.ListView1.Columns(1).Width = 123
                 End Sub)
        Restart()
        Assert.Equal(New Point(40, 30), run.OnUi(Function() run.Form.Location))
        Assert.Equal(New Size(700, 500), run.OnUi(Function() run.Form.Size))
        Assert.Equal(123, run.OnUi(Function() run.Form.ListView1.Columns(1).Width))

        ' Less than a fifth on screen: the size comes back, the position does not.
        run.OnUi(Sub() run.Form.Location = New Point(-650, 30))
        Restart()
        Assert.NotEqual(-650, run.OnUi(Function() run.Form.Location.X))
        Assert.Equal(New Size(700, 500), run.OnUi(Function() run.Form.Size))
    End Sub
End Class
