Imports Xunit
Imports GroupPageBrower

''' <summary>
''' The pager as the program's lists use it: a TouchList of tiles, PC.Init(True),
''' PC.Filter.FilterFields = "*", PC.DataSource = tab.DefaultView, PC.MoveRow(0).
''' </summary>
Public Class PageControllerTests
    ''' <summary>A tile with a weigh button, like the quick-sale tile: a panel tagged 称重 holding a label.</summary>
    Public Class Tile
        Inherits GmItem
        ''' <summary>
        ''' The pager reports a press on this label as a click on its tile with the label as sender,
        ''' and the last test finds the 称重 tag on the label's parent panel.
        ''' </summary>
        Public ReadOnly Weigh As New Label
        Public Sub New()
            Dim oButt As New Panel With {.Tag = "称重"}
            oButt.Controls.Add(Weigh)
            Me.Controls.Add(oButt)
        End Sub
    End Class

    ''' <summary>
    ''' Row n carries spno n padded to four digits and lsj n, so zero-based row k shows spno k+1:
    ''' row 6 is "0007" and row 12 is "0013".
    ''' </summary>
    Private Shared Function MakeTable(ByVal nRows As Integer) As DataTable
        Dim dTab As New DataTable
        dTab.Columns.Add("spno", GetType(String))
        dTab.Columns.Add("lsj", GetType(Decimal))
        For n As Integer = 1 To nRows
            dTab.Rows.Add(Format(n, "0000"), n)
        Next
        Return dTab
    End Function

    ''' <summary>A controller over nTiles tiles, bound to dTab as the program's lists do it.</summary>
    Private Shared Function MakePager(ByVal dTab As DataTable, ByVal nTiles As Integer, ByVal nOnePage As Integer) As PageController
        Dim oList As New TouchList
        For n As Integer = 1 To nTiles
            oList.Controls.Add(New Tile)
        Next
        Dim PC As New PageController With {.TouchListControl = oList, .OnePageCount = nOnePage}
        PC.Init(True)
        PC.Filter.FilterFields = "*"
        PC.DataSource = dTab.DefaultView
        Return PC
    End Function

    ''' <summary>
    ''' Tiles with no bound row are skipped, so a short last page gives fewer names than there are
    ''' tiles.
    ''' </summary>
    Private Shared Function Shown(ByVal PC As PageController) As List(Of String)
        Return PC.TouchListControl.Controls.OfType(Of GmItem).Where(Function(o) o.dRow IsNot Nothing).Select(Function(o) o.dRow("spno").ToString).ToList
    End Function

    <Fact>
    Public Sub Pages_hold_OnePageCount_rows_but_no_more_than_the_tiles()
        ' Thirteen rows at five a page make the pages 0001-0005, 0006-0010 and 0011-0013, and the
        ' sixth tile stays empty. Paging selects the first row of the new page. Paging past the
        ' last page keeps 0011 selected.
        Dim PC As PageController = MakePager(MakeTable(13), 6, 5)
        Assert.Equal({"0001", "0002", "0003", "0004", "0005"}, Shown(PC))
        PC.MoveNextPage()
        PC.MoveNextPage()
        Assert.Equal({"0011", "0012", "0013"}, Shown(PC))
        Assert.Equal("0011", PC.getSelectDataRow()("spno"))
        PC.MoveNextPage()
        Assert.Equal("0011", PC.getSelectDataRow()("spno"))
        ' Six tiles but fifteen a page: a page holds six rows, so every row can be reached.
        PC = MakePager(MakeTable(13), 6, 15)
        ' Zero-based row 12 falls on the third page of six, which holds only 0013. That tile's
        ' RowIndex reads 13, one more than the row asked for.
        PC.MoveRow(12)
        Assert.Equal({"0013"}, Shown(PC))
        Assert.Equal(13, PC.getSelectControl().RowIndex)
    End Sub

    <Fact>
    Public Sub Filter_works_on_the_view_and_leaves_an_outside_RowFilter_alone()
        Dim dTab As DataTable = MakeTable(13)
        ' Only lsj 11, 12 and 13 pass lsj > 10, and those are the rows the pager shows after
        ' binding.
        dTab.DefaultView.RowFilter = "lsj > 10"
        Dim PC As PageController = MakePager(dTab, 5, 5)
        Assert.Equal({"0011", "0012", "0013"}, Shown(PC))
        PC.FilterString = "01"
        ' Five rows hold "01" in spno (0001 and 0010 to 0013), so once FilterString is set the lsj
        ' > 10 condition no longer narrows the view.
        Assert.Equal(5, dTab.DefaultView.Count)
        PC.FilterString2 = "1"
        ' 0001, 0010, 0011, 0012, 0013 hold "01"; of those 1, 10, 11, 12, 13 hold "1" in lsj.
        Assert.Equal(5, PC.AllCount)
        PC.FilterString = "0012"
        ' 0012 also holds "1" in lsj, so it passes FilterString2 and is the only row shown.
        Assert.Equal({"0012"}, Shown(PC))
        PC.FilterString = ""
        PC.FilterString2 = ""
        ' With both filter strings empty, the view's RowFilter ends empty and all 13 rows count
        ' again.
        Assert.Equal("", dTab.DefaultView.RowFilter)
        Assert.Equal(13, dTab.DefaultView.Count)
    End Sub

    <Fact>
    Public Sub MoveRow_selects_the_row_and_raises_both_events()
        Dim PC As PageController = MakePager(MakeTable(8), 5, 5)
        Dim sSeen As New List(Of String)
        For Each oTile As GmItem In PC.TouchListControl.Controls
            AddHandler oTile.ItemSelectOK, Sub(o As GmItem) sSeen.Add("item " & o.dRow("spno").ToString)
        Next
        AddHandler PC.e_ItemSelectOK, Sub(o As GmItem) sSeen.Add("pager " & o.dRow("spno").ToString)
        Assert.Null(PC.getSelectDataRow())
        PC.MoveRow(0)
        ' The tile's own event is raised before the pager's.
        Assert.Equal({"item 0001", "pager 0001"}, sSeen)
        ' MovePrev on the first row stays there, so two MoveNext reach zero-based row 2, "0003". A
        ' wrap to the last row would have ended on 0002 instead.
        PC.MovePrev()
        PC.MoveNext()
        PC.MoveNext()
        Assert.Equal("pager 0003", sSeen.Last)
        Assert.True(PC.getSelectControl().isCheck)
        Assert.Equal(PC.SelectBackColor, PC.getSelectControl().BackColor)
    End Sub

    <Fact>
    Public Sub A_press_on_a_tiles_button_selects_its_row_and_names_the_button()
        Dim PC As PageController = MakePager(MakeTable(8), 5, 5)
        ' The second page holds 0006 to 0008, so the tile at index 1 shows 0007.
        PC.MoveNextPage()
        Dim oClicked As GmItem = Nothing
        Dim oSender As Control = Nothing
        AddHandler PC.e_ItemClick, Sub(o As GmItem, s As Control)
                                       oClicked = o
                                       oSender = s
                                   End Sub
        Dim oTile As Tile = CType(PC.TouchListControl.Controls(1), Tile)
        ' The press goes to the label inside the tile, not to the tile itself.
        Touch.Press(oTile.Weigh)
        Assert.Same(oTile, oClicked)
        Assert.Equal("称重", oSender.Parent.Tag)
        Assert.Equal("0007", PC.getSelectDataRow()("spno"))
    End Sub
End Class
