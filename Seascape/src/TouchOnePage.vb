''' <summary>
''' Keeps a page of up to maxCount TouchItem child controls, found by the names "T0" to "T17", each
''' paired with a TouchItemData held in dataList. On Load, InitData builds one data object per slot
''' and hands it to its control, then InitEvent wires each control's clicks. Add, delete and change
''' clicks pass straight out as the page's own events, while a plain item click clears every
''' selection and selects only the clicked item. ClearData indexes dataList by slot, so it needs
''' InitData to have filled it first.
''' </summary>
Public Class TouchOnePage
    Public maxCount As Integer = 18
    Public dataList As New List(Of TouchItemData)

    Public Event ShowItem(ByVal oData As TouchItemData)
    Public Event itemAdded(ByVal oItem As TouchItem)
    Public Event itemDeleted(ByVal oItem As TouchItem)
    Public Event itemChanged(ByVal oItem As TouchItem)
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub
    ''' <summary>
    ''' A data object is added for every slot even when no control matches, but only matched ones
    ''' get their Index set. Calling this again appends another maxCount entries.
    ''' </summary>
    Public Sub InitData()
        For i As Integer = 0 To maxCount - 1
            Dim itempData As New TouchItemData
            dataList.Add(itempData)
            Dim TouchItem() As Control = Me.Controls.Find("T" & i.ToString, False)
            If TouchItem.Length > 0 Then
                itempData.Index = i
                DirectCast(TouchItem(0), TouchItem).oData = itempData
            End If
        Next
    End Sub

    Public Sub ClearIsSelected()
        For i As Integer = 0 To maxCount - 1
            Dim TouchItem() As Control = Me.Controls.Find("T" & i.ToString, False)
            If TouchItem.Length > 0 Then
                Dim myItem As TouchItem = DirectCast(TouchItem(0), TouchItem)
                myItem.isSelected = False
            End If
        Next
    End Sub

    Public Sub InitEvent()
        For i As Integer = 0 To maxCount - 1
            Dim TouchItem() As Control = Me.Controls.Find("T" & i.ToString, False)
            If TouchItem.Length > 0 Then
                Dim myItem As TouchItem = DirectCast(TouchItem(0), TouchItem)
                ' Removing before adding keeps each handler attached once when InitEvent runs more
                ' than once.
                RemoveHandler myItem.ItemClick, AddressOf ItemClick
                AddHandler myItem.ItemClick, AddressOf ItemClick
                RemoveHandler myItem.AddClick, AddressOf itemAdd
                AddHandler myItem.AddClick, AddressOf itemAdd

                RemoveHandler myItem.delClick, AddressOf ItemDelete
                AddHandler myItem.delClick, AddressOf ItemDelete
                RemoveHandler myItem.ChgClick, AddressOf itemChg
                AddHandler myItem.ChgClick, AddressOf itemChg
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
    ''' <summary>
    ''' Throws if dataList holds fewer than maxCount entries, as before Load has run.
    ''' </summary>
    Public Sub ClearData()
        For i As Integer = 0 To maxCount - 1
            dataList.Item(i).clearMe()
            Dim TouchItem() As Control = Me.Controls.Find("T" & i.ToString, False)
            If TouchItem.Length > 0 Then
                DirectCast(TouchItem(0), TouchItem).Clear()
            End If
        Next
    End Sub
    Public Sub setBindData()
        Dim index As Integer = 0
        For Each oData As TouchItemData In dataList
            ' Matches by each entry's stored Index, not list position, so if two entries share an
            ' Index, the later one stays bound.
            Dim TouchItem() As Control = Me.Controls.Find("T" & oData.Index.ToString, False)
            If TouchItem.Length > 0 Then
                DirectCast(TouchItem(0), TouchItem).oData = oData
            End If
        Next
    End Sub


    Private Sub TouchOnePage_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        InitData()
        InitEvent()
    End Sub

    Private Sub ItemClick(ByVal oItem As TouchItem)
        ClearIsSelected()
        oItem.isSelected = True
    End Sub
End Class
