Namespace GroupPageBrower
    ''' <summary>
    ''' Pager bar: shows a DataView page by page in the GmItem tiles of TouchListControl (one row a
    ''' tile, in the order the tiles were added), keeps one selected row, filters the view through
    ''' its RowFilter, and shows the position as MsFormat (@NOWROW@ @ALLROW@ @NOWPAGE@ @ALLPAGE@).
    ''' </summary>
    Public Class PageController
        Inherits UserControl

        ''' <summary>A tile was clicked; oSender is the control pressed (the tile or a child).</summary>
        Public Event e_ItemClick(ByVal oControl As GmItem, ByVal oSender As Control)
        ''' <summary>The selected row changed to the row of oControl.</summary>
        Public Event e_ItemSelectOK(ByVal oControl As GmItem)

        Private lab_Ms As New Label
        ''' <summary>
        ''' WithEvents, so the MouseUpOver handlers below can turn the pages.
        ''' </summary>
        Private WithEvents butt_PrevPage As New TouchPro.MicroLabel
        Private WithEvents butt_NextPage As New TouchPro.MicroLabel

        Private _TouchListControl As TouchList = Nothing
        ''' <summary>
        ''' Tile cache that getItems fills only while it is empty. It is cleared when
        ''' TouchListControl is set and when Init runs, so the next getItems reads the panel again.
        ''' </summary>
        Private _oItems As New List(Of GmItem)
        Private _DataSource As DataView = Nothing
        Private _Filter As New DataFilterClass
        ' True while the view's RowFilter is the one this controller set.
        Private _bOwnFilter As Boolean = False
        ''' <summary>
        ''' This is the 0-based index of the selected row in the DataView, and -1 means none is
        ''' selected; _nPage is the 0-based page shown. Bind resets both fields.
        ''' </summary>
        Private _nRow As Integer = -1
        Private _nPage As Integer = 0
        ''' <summary>
        ''' With the default format, page 2 of 5 shows as "2/5".
        ''' </summary>
        Private _MsFormat As String = "@NOWPAGE@/@ALLPAGE@"

        ''' <summary>Rows on a page (at most the number of tiles).</summary>
        Public Property OnePageCount As Integer = 10
        Public Property ItemNameBz As String = "D"
        ''' <summary>
        ''' This holds the view's row count as of the last Bind; MoveRow and paging do not update
        ''' it.
        ''' </summary>
        Public Property AllCount As Integer = 0
        ''' <summary>
        ''' Bind sets this to the same view as DataSource.
        ''' </summary>
        Public Property FilterDataSource As DataView = Nothing
        ''' <summary>
        ''' ShowColor applies these four colours, the selected pair to the selected tile and the
        ''' default pair to every other tile.
        ''' </summary>
        Public Property DefaultBackGroundColor As Color = Color.Transparent
        Public Property DefaultForeGroundColor As Color = Color.Black
        Public Property SelectBackColor As Color = Color.Green
        Public Property SelectForeColor As Color = Color.White
        Public Property HoverSelect As Boolean = False

        Public Sub New()
            MyBase.New()
            butt_PrevPage.Text = "上一页"
            butt_NextPage.Text = "下一页"
            For Each oButt As TouchPro.MicroLabel In {butt_PrevPage, butt_NextPage}
                oButt.Dock = DockStyle.Right
                oButt.Width = 80
                oButt.TextAlign = ContentAlignment.MiddleCenter
                oButt.Cursor = Cursors.Hand
                oButt.BackColor = Color.Transparent
                oButt.oldColor = Color.Transparent
                Me.Controls.Add(oButt)
            Next
            lab_Ms.Dock = DockStyle.Fill
            lab_Ms.TextAlign = ContentAlignment.MiddleLeft
            lab_Ms.BackColor = Color.Transparent
            Me.Controls.Add(lab_Ms)
            lab_Ms.BringToFront()
            Me.Size = New Size(400, 27)
        End Sub

        Public Property TouchListControl() As TouchList
            Get
                Return _TouchListControl
            End Get
            Set(ByVal value As TouchList)
                ' Only the cache is dropped; the tiles are not refilled until a Bind or ShowPage
                ' runs, for example by setting DataSource or calling Init(True).
                _TouchListControl = value
                _oItems.Clear()
            End Set
        End Property

        Public Property MsFormat() As String
            Get
                Return _MsFormat
            End Get
            Set(ByVal value As String)
                _MsFormat = value
                ' The label is redrawn at once with the new format.
                ShowMs()
            End Set
        End Property

        Public Property Filter() As DataFilterClass
            Get
                Return _Filter
            End Get
            Set(ByVal value As DataFilterClass)
                ' _Filter is never left Nothing, because FilterString, FilterString2 and
                ' ApplyFilter read it without a check.
                If value Is Nothing Then value = New DataFilterClass
                _Filter = value
            End Set
        End Property

        ''' <summary>Setting it binds the view and shows its first page, with no row selected.</summary>
        Public Property DataSource() As DataView
            Get
                Return _DataSource
            End Get
            Set(ByVal value As DataView)
                ' A different view starts as not owned, so ApplyFilter leaves any RowFilter the
                ' caller set on it. Setting the same view again keeps the flag, so a filter set
                ' here can still be cleared.
                If value IsNot _DataSource Then _bOwnFilter = False
                _DataSource = value
                ' The filter is applied before Bind, so the count and the first page reflect the
                ' filtered rows.
                ApplyFilter()
                Bind()
            End Set
        End Property

        Public Property FilterString() As String
            Get
                Return _Filter.FilterString
            End Get
            Set(ByVal value As String)
                _Filter.FilterString = value
                ' Each change applies both strings again and rebinds, which goes back to the first
                ' page with no selection.
                ReFilter()
            End Set
        End Property

        Public Property FilterString2() As String
            Get
                Return _Filter.FilterString2
            End Get
            Set(ByVal value As String)
                _Filter.FilterString2 = value
                ReFilter()
            End Set
        End Property

        ''' <summary>
        ''' Takes the tiles of TouchListControl afresh; with bClear the data is let go as well.
        ''' </summary>
        Public Sub Init(ByVal bClear As Boolean)
            _oItems.Clear()
            For Each oItem As GmItem In getItems()
                ' Only tiles that have no Parent_GmList are linked to this controller; a tile that
                ' already has one keeps it.
                If oItem.Parent_GmList Is Nothing Then oItem.Parent_GmList = Me
            Next
            ' Without bClear the tiles are not redrawn, so the cache is rebuilt but the page shown
            ' stays as it was.
            If bClear Then
                _DataSource = Nothing
                _bOwnFilter = False
                Bind()
            End If
        End Sub

        ''' <summary>Shows the view again from its first page, e.g. after its RowFilter was changed outside.</summary>
        Public Sub ReLoadDataSource()
            ' Bind does not call ApplyFilter, so the view's current RowFilter is used as it
            ' stands.
            Bind()
        End Sub

        ''' <summary>Selects the row at nIndex (kept within the view), turning to its page.</summary>
        Public Sub MoveRow(ByVal nIndex As Integer)
            ' Example: with 25 rows and a page size of 10, MoveRow(99) is clamped to 24, which is
            ' page 24\10=2. If page 0 was showing, ShowPage fills slots 0-4 with rows 20-24 and
            ' hides slots 5-9, and slot 4 becomes the selected tile.
            Dim nCount As Integer = getCount()
            ' For an empty view the selection is cleared and the colours and label are refreshed,
            ' but no select event is raised.
            If nCount <= 0 Then
                _nRow = -1
                ShowColor()
                Exit Sub
            End If
            If nIndex < 0 Then nIndex = 0
            If nIndex > nCount - 1 Then nIndex = nCount - 1
            _nRow = nIndex
            Dim nPage As Integer = nIndex \ getPageSize()
            ' ShowPage already ends in ShowColor, so only one of the two repaint paths runs.
            If nPage <> _nPage Then
                _nPage = nPage
                ShowPage()
            Else
                ShowColor()
            End If
            Dim oItem As GmItem = getSelectControl()
            ' getSelectControl returns Nothing when the panel has no tiles, because getPageSize
            ' then falls back to 1. In that case no event is raised.
            If oItem Is Nothing Then Exit Sub
            ' The tile is told first, then the controller's event is raised. Both happen even when
            ' the same row is selected again.
            oItem.RaiseSelectOK()
            RaiseEvent e_ItemSelectOK(oItem)
        End Sub

        Public Sub MoveNext()
            ' With no selection (-1) this selects row 0 if any rows exist; on the last row it does
            ' nothing.
            If _nRow < getCount() - 1 Then MoveRow(_nRow + 1)
        End Sub

        Public Sub MovePrev()
            If _nRow > 0 Then
                MoveRow(_nRow - 1)
            ElseIf _nRow < 0 Then
                MoveRow(0)
            End If
        End Sub

        Public Sub MoveNextPage()
            ' Example: on page 1 with a size of 10, nFirst is 20. With only 20 rows nothing
            ' happens, so the last page stays shown; otherwise the first row of the next page is
            ' selected.
            Dim nFirst As Integer = (_nPage + 1) * getPageSize()
            If nFirst < getCount() Then MoveRow(nFirst)
        End Sub

        Public Sub MovePrevPage()
            If _nPage > 0 Then MoveRow((_nPage - 1) * getPageSize())
        End Sub

        Public Function getSelectDataRow() As DataRow
            ' The index is checked against the current count, since the view can shrink when its
            ' RowFilter is changed from outside.
            If _nRow < 0 OrElse _nRow >= getCount() Then Return Nothing
            ' The DataView index follows the view's sort and filter, so this returns the row shown
            ' at that position.
            Return _DataSource(_nRow).Row
        End Function

        Public Function getSelectControl() As GmItem
            If _nRow < 0 Then Return Nothing
            ' This gives the selected row's place on the page shown. After MoveRow it lies between
            ' 0 and the page size minus 1.
            Dim nSlot As Integer = _nRow - _nPage * getPageSize()
            Dim oItems As List(Of GmItem) = getItems()
            If nSlot < 0 OrElse nSlot >= oItems.Count Then Return Nothing
            Return oItems(nSlot)
        End Function

        ''' <summary>
        ''' A click on a tile that shows no row is ignored. Otherwise e_ItemSelectOK (from MoveRow)
        ''' is raised before e_ItemClick.
        ''' </summary>
        Friend Sub ItemClicked(ByVal oItem As GmItem, ByVal oSender As Control)
            If Not SelectControl(oItem) Then Exit Sub
            RaiseEvent e_ItemClick(oItem, oSender)
        End Sub

        ''' <summary>Selects the row shown in oItem; False when oItem shows no row of this controller.</summary>
        Friend Function SelectControl(ByVal oItem As GmItem) As Boolean
            Dim nSlot As Integer = getItems().IndexOf(oItem)
            ' Tiles past the page size are hidden by ShowPage and hold no row.
            If nSlot < 0 OrElse nSlot >= getPageSize() Then Return False
            Dim nIndex As Integer = _nPage * getPageSize() + nSlot
            ' This catches a partly filled last page. Example: with 25 rows, a size of 10 and page
            ' 2, slot 7 gives index 27, which is not below 25, so the result is False.
            If nIndex >= getCount() Then Return False
            MoveRow(nIndex)
            Return True
        End Function

        Private Sub butt_PrevPage_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles butt_PrevPage.MouseUpOver
            MovePrevPage()
        End Sub

        Private Sub butt_NextPage_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles butt_NextPage.MouseUpOver
            MoveNextPage()
        End Sub

        Private Function getItems() As List(Of GmItem)
            ' Only direct children of the panel are taken, in the order of its Controls
            ' collection. While the panel has no GmItem, the cache stays empty and is scanned
            ' again on every call.
            If _oItems.Count = 0 AndAlso _TouchListControl IsNot Nothing Then
                For Each oControl As Control In _TouchListControl.Controls
                    If TypeOf oControl Is GmItem Then _oItems.Add(CType(oControl, GmItem))
                Next
            End If
            Return _oItems
        End Function

        Private Function getCount() As Integer
            If _DataSource Is Nothing Then Return 0
            Return _DataSource.Count
        End Function

        ''' <summary>Rows on a page: OnePageCount, but no more than there are tiles.</summary>
        Private Function getPageSize() As Integer
            Dim nSize As Integer = getItems().Count
            ' Example: 6 tiles with OnePageCount 10 gives 6, and OnePageCount 0 or below gives the
            ' tile count. With no tiles the result is 1, so the divisions in MoveRow and ShowMs
            ' never divide by zero.
            If OnePageCount > 0 AndAlso OnePageCount < nSize Then nSize = OnePageCount
            Return Math.Max(nSize, 1)
        End Function

        ''' <summary>
        ''' Sets the view's RowFilter from the filter strings; with both empty, a RowFilter set
        ''' outside is left alone, and only one set here is cleared.
        ''' </summary>
        Private Sub ApplyFilter()
            If _DataSource Is Nothing Then Exit Sub
            Dim sFilter As String = _Filter.getRowFilter(_DataSource.Table)
            ' A non-empty filter replaces whatever RowFilter the view had and marks it as owned.
            If sFilter <> "" Then
                _DataSource.RowFilter = sFilter
                _bOwnFilter = True
            ElseIf _bOwnFilter Then
                _DataSource.RowFilter = ""
                _bOwnFilter = False
            End If
        End Sub

        Private Sub ReFilter()
            ApplyFilter()
            ' Without a view there is nothing to redraw.
            If _DataSource IsNot Nothing Then Bind()
        End Sub

        Private Sub Bind()
            ' Every rebind drops the selection and returns to the first page.
            _nRow = -1
            _nPage = 0
            AllCount = getCount()
            FilterDataSource = _DataSource
            If _DataSource IsNot Nothing Then _Filter.dT = _DataSource.Table
            ShowPage()
        End Sub

        ''' <summary>
        ''' Example: with 25 rows, 12 tiles, OnePageCount 10 and page 2, slots 0-4 show rows 20-24
        ''' numbered 21-25, and slots 5-11 are hidden.
        ''' </summary>
        Private Sub ShowPage()
            Dim oItems As List(Of GmItem) = getItems()
            Dim nSize As Integer = getPageSize()
            Dim nCount As Integer = getCount()
            For nSlot As Integer = 0 To oItems.Count - 1
                Dim nIndex As Integer = _nPage * nSize + nSlot
                If nSlot < nSize AndAlso nIndex < nCount Then
                    ' The second argument is the 1-based position of the row in the whole view,
                    ' not on the page.
                    oItems(nSlot).SetRow(_DataSource(nIndex).Row, nIndex + 1)
                    oItems(nSlot).Visible = True
                Else
                    ' Hidden tiles have their row cleared so that none keeps a row from an earlier
                    ' page.
                    oItems(nSlot).dRow = Nothing
                    oItems(nSlot).Visible = False
                End If
            Next
            ShowColor()
        End Sub

        Private Sub ShowColor()
            Dim oSelect As GmItem = getSelectControl()
            For Each oItem As GmItem In getItems()
                ' isCheck is reset on every tile, so at most the one selected tile keeps it.
                oItem.isCheck = oItem Is oSelect
                oItem.BackColor = If(oItem.isCheck, SelectBackColor, DefaultBackGroundColor)
                oItem.ForeColor = If(oItem.isCheck, SelectForeColor, DefaultForeGroundColor)
            Next
            ShowMs()
        End Sub

        Private Sub ShowMs()
            Dim nCount As Integer = getCount()
            Dim nSize As Integer = getPageSize()
            ' This is ceiling division: 25 rows with a size of 10 gives (25+9)\10=3 pages, and 0
            ' rows gives 0 pages.
            Dim nAllPage As Integer = (nCount + nSize - 1) \ nSize
            ' With no rows the current page reads 0, so the default format shows "0/0".
            Dim nNowPage As Integer = If(nCount = 0, 0, _nPage + 1)
            ' @NOWROW@ shows 0 when no row is selected. The placeholders are matched
            ' case-sensitively.
            lab_Ms.Text = _MsFormat.Replace("@NOWROW@", (_nRow + 1).ToString).Replace("@ALLROW@", nCount.ToString) _
                .Replace("@NOWPAGE@", nNowPage.ToString).Replace("@ALLPAGE@", nAllPage.ToString)
        End Sub
    End Class
End Namespace
