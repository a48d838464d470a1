''' <summary>
''' Orders the ListView's items by the clicked column's text; the Created and Uploaded columns by
''' the videos' dates. Each new sorter flips the ListView's Sorting, so a click on a header
''' alternates ascending and descending.
''' </summary>
Public Class CompareListViewItems
    Implements IComparer

    Private Const ColumnCreated As Integer = 4
    Private Const ColumnUploaded As Integer = 5

    Private ReadOnly column As Integer
    Private ReadOnly listView As ListView

    Public Sub New(ByVal column As Integer, ByVal listView As ListView)
        Me.column = column
        Me.listView = listView
        If listView.Sorting = SortOrder.Ascending Then
            listView.Sorting = SortOrder.Descending
        Else
            listView.Sorting = SortOrder.Ascending
        End If
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As ListViewItem = DirectCast(x, ListViewItem)
        Dim b As ListViewItem = DirectCast(y, ListViewItem)
        Dim result As Integer
        If column = ColumnCreated OrElse column = ColumnUploaded Then
            Dim dt As String = If(column = ColumnCreated, "c", "u")
            result = DateTime.Compare(Form1.ОтриматиДатуСтворенняАбоПублікації(a.Tag.ToString, dt),
                                      Form1.ОтриматиДатуСтворенняАбоПублікації(b.Tag.ToString, dt))
        Else
            result = String.Compare(a.SubItems(column).Text, b.SubItems(column).Text)
        End If
        If listView.Sorting = SortOrder.Descending Then result = -result
        Return result
    End Function

End Class
