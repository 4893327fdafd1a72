''' <summary>
''' A user control that manages child TouchItem controls named "T0" up to "T" &amp; (maxCount - 1),
''' with a matching list of TouchItemData objects. On load it creates one data object per slot,
''' attaches each one to its child, and wires that child's click events. Add, delete and change
''' clicks are raised again as this control's own events. An item click makes that item the only
''' selected one. Set maxCount before load, because every loop walks slots 0 to maxCount - 1.
''' </summary>
Public Class TouchOnePage_FL
    Public maxCount As Integer = 10
    Public dataList As New List(Of TouchItemData)
    Public Event ShowItem(oData As TouchItemData)
    Public Event itemAdded(oItem As TouchItem)
    Public Event itemDeleted(oItem As TouchItem)
    Public Event itemChanged(oItem As TouchItem)
    Public Sub InitData()
        Dim i As Integer
        Dim data As TouchItemData
        Dim cItems() As Control
        For i = 0 To maxCount - 1
            data = New TouchItemData
            dataList.Add(data)
            ' Find with False searches only direct children. A slot with no matching child still
            ' gets a data object, so positions in dataList match slot numbers.
            cItems = Me.Controls.Find("T" & i.ToString, False)
            If cItems.Length > 0 Then
                data.Index = i
                DirectCast(cItems(0), TouchItem).oData = data
            End If
        Next
    End Sub
    Public Sub ClearIsSelected()
        Dim i As Integer
        Dim oItem As TouchItem
        Dim cItems() As Control
        For i = 0 To maxCount - 1
            cItems = Me.Controls.Find("T" & i.ToString, False)
            If cItems.Length > 0 Then
                oItem = DirectCast(cItems(0), TouchItem)
                oItem.isSelected = False
            End If
        Next
    End Sub
    Public Sub InitEvent()
        Dim i As Integer
        Dim oItem As TouchItem
        Dim cItems() As Control
        For i = 0 To maxCount - 1
            cItems = Me.Controls.Find("T" & i.ToString, False)
            If cItems.Length > 0 Then
                oItem = DirectCast(cItems(0), TouchItem)
                ' Removing before adding means a repeated InitEvent call still leaves each handler
                ' attached only once.
                RemoveHandler oItem.ItemClick, AddressOf ItemClick
                AddHandler oItem.ItemClick, AddressOf ItemClick

                RemoveHandler oItem.AddClick, AddressOf itemAdd
                AddHandler oItem.AddClick, AddressOf itemAdd

                RemoveHandler oItem.delClick, AddressOf ItemDelete
                AddHandler oItem.delClick, AddressOf ItemDelete

                RemoveHandler oItem.ChgClick, AddressOf itemChg
                AddHandler oItem.ChgClick, AddressOf itemChg
            End If
        Next
    End Sub
    Public Sub ItemDelete(oItem As TouchItem)
        RaiseEvent itemDeleted(oItem)
    End Sub
    Public Sub itemAdd(oItem As TouchItem)
        RaiseEvent itemAdded(oItem)
    End Sub
    Public Sub itemChg(oItem As TouchItem)
        RaiseEvent itemChanged(oItem)
    End Sub
    Public Sub ClearData()
        Dim i As Integer
        Dim cItems() As Control
        For i = 0 To maxCount - 1
            ' ClearData needs InitData to have run first; if dataList has fewer than maxCount
            ' entries, this indexing throws.
            dataList(i).clearMe()
            cItems = Me.Controls.Find("T" & i.ToString, False)
            If cItems.Length > 0 Then
                DirectCast(cItems(0), TouchItem).Clear()
            End If
        Next
    End Sub
    Public Sub setBindData()
        Dim i As Integer = 0
        Dim oData As TouchItemData
        Dim cItems() As Control
        For Each oData In dataList
            ' Each data object goes back to the child named by its own stored Index, not by its
            ' position in the list.
            cItems = Me.Controls.Find("T" & oData.Index.ToString, False)
            If cItems.Length > 0 Then
                DirectCast(cItems(0), TouchItem).oData = oData
            End If
        Next
    End Sub
    Private Sub TouchOnePage_Load(sender As Object, e As EventArgs) Handles Me.Load
        InitData()
        InitEvent()
    End Sub
    Private Sub ItemClick(oItem As TouchItem)
        ' Every child is deselected first, so the clicked item ends up the only selected one.
        ClearIsSelected()
        oItem.isSelected = True
    End Sub
End Class
