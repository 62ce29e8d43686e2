Imports System.Windows.Forms
Imports Xunit

Public Class ComparerTests
    <Fact>
    Public Sub ListsSortByTheTextOfTheChosenColumn()
        Dim List As New ListView()
        ' The control is created first because a ListView only reorders its items once it has a
        ' window handle.
        List.CreateControl()
        ' The second column is padded with spaces so that its text order matches its number order:
        ' " 12" > " 10" > "  8" > "  1", because a space sorts before any digit.
        For Each Row As String() In {({"a", " 12"}), ({"b", "  8"}), ({"c", "  1"}), ({"d", " 10"})}
            List.Items.Add(Row(0)).SubItems.Add(Row(1))
        Next
        List.ListViewItemSorter = New ListViewItemComparerDesc(1)
        Assert.Equal({"a", "d", "b", "c"}, List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        List.ListViewItemSorter = New ListViewItemComparerAsc(1)
        Assert.Equal({"c", "b", "d", "a"}, List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
    End Sub
End Class
