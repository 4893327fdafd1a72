Imports Xunit
Imports GroupTools

''' <summary>The tile group as the cashier list and the report menu use it.</summary>
Public Class IGroupITests
    Public Class Tile
        Inherits iGroupItem
        ''' <summary>
        ''' Stays -1 until IndexChanged fires; after that it holds the index plus one, so a tile
        ''' moved to index 1 shows 2.
        ''' </summary>
        Public nShown As Integer = -1
        Private Sub Tile_IndexChanged(ByVal index As Integer) Handles Me.IndexChanged
            nShown = index + 1
        End Sub
    End Class

    Private Shared Function MakeGroup(ByVal nTiles As Integer, ByVal oLog As List(Of String)) As IGroupI
        Dim IG As New IGroupI With {.SetRowType = IGroupI.RowType.Fixed, .Size = New Size(250, 400), .Mig = 2}
        For n As Integer = 1 To nTiles
            IG.Additem(New Tile With {.Name = "T" & n, .Size = New Size(100, 50)})
        Next
        ' Each entry is written as previous>new, with - for none. The handler is attached only
        ' after the tiles are added, so only the selections the tests make reach the log.
        AddHandler IG.ItemAfterSelected, Sub(o As Object, s As Object) oLog.Add(If(o Is Nothing, "-", CType(o, Control).Name) & ">" & If(s Is Nothing, "-", CType(s, Control).Name))
        Return IG
    End Function

    <Fact>
    Public Sub Selection_moves_up_and_down_within_the_tiles()
        Dim oLog As New List(Of String)
        Dim IG As IGroupI = MakeGroup(3, oLog)
        IG.SelectItem = IG.Items(0)
        IG.SelectDown()
        IG.SelectDown()
        IG.SelectDown()
        IG.SelectUp()
        ' Five selection calls give four entries. The third SelectDown starts on T3, the last
        ' tile, and is expected to leave the selection there without logging.
        Assert.Equal({"->T1", "T1>T2", "T2>T3", "T3>T2"}, oLog)
        Assert.Equal(1, IG.SelectIndex)
        ' Two 100-wide tiles fit in a row of 250: the third starts the next row at once.
        Assert.Equal(New Point(2, 54), IG.Items(2).Location)
    End Sub

    <Fact>
    Public Sub A_click_selects_and_a_removal_renumbers_and_selects_the_next()
        Dim oLog As New List(Of String)
        Dim IG As IGroupI = MakeGroup(3, oLog)
        Dim nClicked As Integer = -1
        AddHandler IG.Items(1).ItemClick, Sub(s As Object, n As Integer, e As MouseEventArgs) nClicked = n
        ' Pressing T2 is expected to do two things: select it, with no earlier selection, and
        ' raise its ItemClick with the zero-based index 1.
        Touch.Press(IG.Items(1))
        Assert.Equal({"->T2"}, oLog)
        Assert.Equal(1, nClicked)
        IG.RemoveItem(IG.Items(1))
        ' Removing the selected T2 is expected to pass the selection to the tile that followed it.
        Assert.Equal("T3", IG.SelectItem.Name)
        ' T3 moves from index 2 to index 1, so its IndexChanged handler stores 2.
        Assert.Equal(2, CType(IG.Items(1), Tile).nShown)
        ' T3 takes the second slot of the first row: 104 is the margin 2, plus a 100-wide tile,
        ' plus another margin 2.
        Assert.Equal(New Point(104, 2), IG.Items(1).Location)
    End Sub
End Class
