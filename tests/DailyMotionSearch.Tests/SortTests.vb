<Collection("Program")>
Public Class SortTests
    Private ReadOnly run As ProgramRun

    Public Sub New(ByVal run As ProgramRun)
        Me.run = run
    End Sub

    Private Function Titles() As List(Of String)
        Return run.OnUi(Function() run.Form.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList)
    End Function

    <Fact>
    Public Sub ColumnHeaderSortsDatesByDateAndTextByText()
        ' Created 2019-12-31 and 2020-01-05: as short date text ("12/31/2019", "01/05/2020" or
        ' "31/12/2019", "05/01/2020") the later one comes first.
        Dim reply As String = "{""page"":1,""has_more"":false,""list"":[" &
            "{""id"":""sort-b"",""title"":""Sort A newer"",""tags"":[],""created_time"":1578225600,""uploaded_time"":1578225600}," &
            "{""id"":""sort-a"",""title"":""Sort B older"",""tags"":[],""created_time"":1577793600,""uploaded_time"":1577793600}]}"
        run.OnUi(Sub() run.Form.ЗаповнитиПерелікВідео(New Glb.bgwarg With {.url = "videos?limit=100", .response = reply}))
        Dim created As New ColumnClickEventArgs(4)

        run.Raise(run.Form.ListView1, "OnColumnClick", created)
        Assert.True(Titles.IndexOf("Sort B older") < Titles.IndexOf("Sort A newer"))
        run.Raise(run.Form.ListView1, "OnColumnClick", created)
        Assert.True(Titles.IndexOf("Sort A newer") < Titles.IndexOf("Sort B older"))
        run.Raise(run.Form.ListView1, "OnColumnClick", New ColumnClickEventArgs(0))
        Dim byTitle As List(Of String) = Titles()
        Assert.True(byTitle.IndexOf("Sort A newer") < byTitle.IndexOf("Sort B older") Xor
                    run.OnUi(Function() run.Form.ListView1.Sorting = SortOrder.Descending))
    End Sub
End Class
