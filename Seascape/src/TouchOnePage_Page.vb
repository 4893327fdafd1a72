' A user control that manages a fixed row of child TouchItem controls named "T0", "T1" and so on
' up to maxCount minus one. It pairs each child with a TouchItemData entry in dataList and passes
' the children's clicks on as its own events. On Load it builds the data first and then wires the
' handlers. Every method looks up children by name with Controls.Find and skips a name that isn't
' found.
Imports System.Collections.Generic
Public Class TouchOnePage_Page
    Inherits System.Windows.Forms.UserControl
    '显示 的仓位
    Public maxCount As Integer = 10
    ''' <summary>
    ''' InitData fills this list so that entry n has Index n. ClearData reads it by position 0 to
    ''' maxCount minus 1, so it needs at least maxCount entries.
    ''' </summary>
    Public dataList As New System.Collections.Generic.List(Of TouchItemData)

    Public Event ShowItem(ByVal oData As TouchItemData)
    Public Event itemAdded(ByVal oItem As TouchItem)
    Public Event itemDeleted(ByVal oItem As TouchItem)
    Public Event itemChanged(ByVal oItem As TouchItem)
    Public Event ItemSelected(ByVal oItem As TouchItem)
    ''' <summary>
    ''' Each call appends maxCount new entries to dataList and binds each child it finds to the new
    ''' entry.
    ''' </summary>
    Public Sub InitData()
        Dim nIndex As Integer

        For nIndex = 0 To maxCount - 1
            Dim oData As New TouchItemData
            dataList.Add(oData)
            Dim findControls() As Control
            ' With False the search covers only direct children, so for nIndex 3 only a child
            ' named "T3" matches.
            findControls = Me.Controls.Find("T" + nIndex.ToString, False)
            oData.Index = nIndex
            If findControls.Length > 0 Then
                CType(findControls(0), TouchItem).oData = oData

            End If
        Next

    End Sub
    ''' <summary>
    ''' For example, getItem(3) returns the direct child "T3", or Nothing when no such child exists.
    ''' </summary>
    Public Function getItem(ByVal nIndex As Integer) As TouchItem
        Dim findControls() As Control

        findControls = Me.Controls.Find("T" + nIndex.ToString, False)
        If findControls.Length > 0 Then
            Return findControls(0)
        Else
            Return Nothing
        End If
    End Function
    Public Sub ClearIsSelected()
        Dim nIndex As Integer
        Dim findControls() As Control
        Dim oItem As TouchItem
        For nIndex = 0 To maxCount - 1
            findControls = Me.Controls.Find("T" + nIndex.ToString, False)
            If findControls.Length > 0 Then
                oItem = findControls(0)
                oItem.isSelected = False
            End If
        Next


    End Sub
    Public Sub InitEvent()
        Dim nIndex As Integer
        Dim findControls() As Control
        Dim oItem As TouchItem
        For nIndex = 0 To maxCount - 1
            findControls = Me.Controls.Find("T" + nIndex.ToString, False)
            If findControls.Length > 0 Then
                oItem = findControls(0)
                ' Removing before adding leaves one subscription per handler, so calling InitEvent
                ' again does not make one click raise the event twice.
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
    Public Sub ItemDelete(ByVal oItem As TouchItem)
        RaiseEvent itemDeleted(oItem)
    End Sub
    Public Sub itemAdd(ByVal oItem As TouchItem)
        RaiseEvent itemAdded(oItem)
    End Sub
    Public Sub itemChg(ByVal oItem As TouchItem)
        RaiseEvent itemChanged(oItem)
    End Sub
    Public Sub ClearData()
        Dim nIndex As Integer
        Dim findControls() As Control
        For nIndex = 0 To maxCount - 1
            dataList(nIndex).clearMe()
            findControls = Me.Controls.Find("T" + nIndex.ToString, False)
            If findControls.Length > 0 Then
                CType(findControls(0), TouchItem).Clear()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Matches each entry to a child by its Index rather than its list position, so entries that
    ''' are reordered or replaced still reach their own "T" control.
    ''' </summary>
    Public Sub setBindData()
        Dim findControls() As Control
        For Each oTouchData As TouchItemData In dataList
            findControls = Me.Controls.Find("T" + oTouchData.Index.ToString, False)
            If findControls.Length > 0 Then
                CType(findControls(0), TouchItem).oData = oTouchData
            End If
        Next
    End Sub

    Private Sub TouchOnePage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitData()
        InitEvent()
    End Sub

    ''' <summary>
    ''' Clears every item's flag before marking this one, so at most one item appears selected.
    ''' </summary>
    Private Sub ItemClick(ByVal oItem As TouchItem)
        ClearIsSelected()
        oItem.isSelected = True
        RaiseEvent ItemSelected(oItem)
    End Sub
End Class
