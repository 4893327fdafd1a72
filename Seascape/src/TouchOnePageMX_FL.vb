''' <summary>
''' Shows a page of TouchItem child controls named T0 through T(maxCount-1), each bound to a
''' TouchItemData entry in dataList, with controls found by name. On Load, InitData creates the data
''' entries and binds them, then InitEvent subscribes to each item's clicks. Add, delete and change
''' clicks are passed on unchanged as the page's own events, while a plain click selects only that
''' item. ClearData and setBindData read dataList, so InitData must run first.
''' </summary>
Public Class TouchOnePageMX_FL


    ''' <summary>
    ''' Sets how many names, T0 to T20, every loop tries, and how many entries InitData adds to
    ''' dataList.
    ''' </summary>
    Public maxCount As Integer = 21
    Public dataList As New List(Of TouchItemData)

    Public Event ShowItem(oData As TouchItemData)

    Public Event itemAdded(oItem As TouchItem)
    Public Event itemDeleted(oItem As TouchItem)
    Public Event itemChanged(oItem As TouchItem)


    Public Sub InitData()
        For i As Integer = 0 To maxCount - 1
            Dim odata As New TouchItemData
            dataList.Add(odata)
            ' Passing False searches only direct children, so an item inside a nested container is
            ' skipped. Its data entry is still added, but its Index is left unset.
            Dim oitems As Control() = Me.Controls.Find("T" & i.ToString(), False)
            If (oitems.Length > 0) Then
                odata.Index = i
                DirectCast(oitems(0), TouchItem).oData = odata
            End If

        Next

    End Sub
    Public Sub ClearIsSelected()
        For i As Integer = 0 To maxCount - 1
            Dim oitems As Control() = Me.Controls.Find("T" & i.ToString(), False)
            If (oitems.Length > 0) Then
                Dim oItem As TouchItem = oitems(0)
                oItem.isSelected = False
            End If
        Next

    End Sub
    Public Sub InitEvent()
        For i As Integer = 0 To maxCount - 1
            Dim oitems As Control() = Me.Controls.Find("T" & i.ToString(), False)
            If (oitems.Length > 0) Then
                Dim oItem As TouchItem = oitems(0)
                ' Removing before adding keeps exactly one subscription per event if InitEvent
                ' runs more than once.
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
    '清除所有数据
    Public Sub ClearData()
        For I As Integer = 0 To maxCount - 1
            ' Indexes dataList by position, so it relies on InitData having added at least
            ' maxCount entries.
            dataList(I).clearMe()
            Dim oitems As Control() = Me.Controls.Find("T" & I.ToString(), False)
            If (oitems.Length > 0) Then
                Dim oItem As TouchItem = oitems(0)
                oItem.Clear()

            End If
        Next
    End Sub
    Public Sub setBindData()
        Dim i As Integer = 0
        Dim oData As TouchItemData
        For Each oData In Me.dataList
            ' Matches each entry to a control by its stored Index, not by its position in the
            ' list.
            Dim oitems As Control() = Me.Controls.Find("T" & oData.Index.ToString(), False)
            If (oitems.Length > 0) Then
                DirectCast(oitems(0), TouchItem).oData = oData
            End If

        Next

    End Sub
    Private Sub TouchOnePage_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        InitData()
        InitEvent()
    End Sub

    Private Sub ItemClick(oItem As TouchItem)
        ' Clearing every item first leaves the clicked item as the only one selected.
        ClearIsSelected()
        oItem.isSelected = True
    End Sub
End Class
