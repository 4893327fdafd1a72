Imports System.Drawing.Drawing2D

Namespace GroupTools
    ''' <summary>
    ''' A scrolling group of iGroupItem tiles (its direct children, in the order added) with one
    ''' selected tile. SetRowType places them: LeftRight in one row, Fixed in rows that wrap at
    ''' the width, the others one under another; LayoutStyle.Stretch widens them to the group.
    ''' </summary>
    Public Class IGroupI
        Inherits UserControl

        ''' <summary>
        ''' In the code shown, Down and MouseDown select a tile on press, OneClickCancel makes a
        ''' second click on the selected tile clear the selection, and the other values select on
        ''' click.
        ''' </summary>
        Public Enum SelectStyle
            Item = 0
            Down = 1
            OneClickCancel = 2
            Frame_and_Image = 3
            MouseDown = 4
            Line = 5
        End Enum

        ''' <summary>
        ''' Of these values, ReBulidXy tests only Stretch.
        ''' </summary>
        Public Enum LayoutStyle
            Flow = 0
            Auto = 1
            Stretch = 2
            H = 3
        End Enum

        ''' <summary>
        ''' LeftRight and Fixed place tiles side by side, and only Fixed wraps at the width; every
        ''' other value stacks tiles one under another.
        ''' </summary>
        Public Enum RowType
            LeftRight = 0
            FromTopToDown = 1
            OneRow = 2
            C = 3
            Fixed = 4
        End Enum

        ''' <summary>The selected tile changed; sender is the new one (Nothing when none).</summary>
        Public Event ItemAfterSelected(ByVal oldSender As Object, ByVal sender As Object)

        ''' <summary>
        ''' The order of this list gives each tile's ItemIndex and its layout order; the Controls
        ''' collection is not used for either.
        ''' </summary>
        Private _Items As New List(Of iGroupItem)
        Private _SelectItem As iGroupItem = Nothing
        ''' <summary>
        ''' This is the gap in pixels between tiles and around the group's edge.
        ''' </summary>
        Private _Mig As Integer = 2
        Private _SetLayOut As LayoutStyle = LayoutStyle.Flow
        Private _SetRowType As RowType = RowType.FromTopToDown
        Private _SelectColor As Color = Color.Teal
        Private _NoSelectColor As Color = Color.Transparent

        Public Property AllowPaging As Boolean = False
        ''' <summary>
        ''' When this is False, ItemPressed and ItemClicked change nothing.
        ''' </summary>
        Public Property AllowSelected As Boolean = True
        Public Property AutoHeight As Boolean = False
        Public Property Page As Integer = 1
        Public Property OpaCity As Short = 100
        Public Property SelectMode As SelectStyle = SelectStyle.Item
        Public Property SelectBorderColor As Color = Color.Blue
        Public Property SelectBorderWidth As Short = 2
        Public Property SelectBorderstyle As DashStyle = DashStyle.Solid
        Public Property SelectShowBorderStyle As Boolean = False
        Public Property SelectImage As Image = Nothing
        Public Property SelectImageLayout As ImageLayout = ImageLayout.Stretch
        Public Property ShowScrollbar As Boolean = True

        ''' <summary>
        ''' This returns the live list. Adding to it directly skips Controls, ItemIndex and layout,
        ''' which Additem handles.
        ''' </summary>
        Public ReadOnly Property Items() As List(Of iGroupItem)
            Get
                Return _Items
            End Get
        End Property

        Public Property Mig() As Integer
            Get
                Return _Mig
            End Get
            Set(ByVal value As Integer)
                _Mig = value
                ' Each of these setters lays the tiles out again at once.
                ReBulidXy()
            End Set
        End Property

        Public Property SetLayOut() As LayoutStyle
            Get
                Return _SetLayOut
            End Get
            Set(ByVal value As LayoutStyle)
                _SetLayOut = value
                ReBulidXy()
            End Set
        End Property

        Public Property SetRowType() As RowType
            Get
                Return _SetRowType
            End Get
            Set(ByVal value As RowType)
                _SetRowType = value
                ReBulidXy()
            End Set
        End Property

        Public Property SelectColor() As Color
            Get
                Return _SelectColor
            End Get
            Set(ByVal value As Color)
                _SelectColor = value
                ' Both colour setters repaint every tile at once.
                ShowSelect()
            End Set
        End Property

        Public Property NoSelectColor() As Color
            Get
                Return _NoSelectColor
            End Get
            Set(ByVal value As Color)
                _NoSelectColor = value
                ShowSelect()
            End Set
        End Property

        ''' <summary>The selected tile; setting another one raises ItemAfterSelected.</summary>
        Public Property SelectItem() As iGroupItem
            Get
                Return _SelectItem
            End Get
            Set(ByVal value As iGroupItem)
                ' Setting the same tile again repaints nothing and raises nothing, and neither
                ' does setting Nothing when no tile is selected.
                If value Is _SelectItem Then Exit Property
                Dim oOld As iGroupItem = _SelectItem
                _SelectItem = value
                ' Colours are updated before the event, so handlers already see the new selection
                ' painted.
                ShowSelect()
                RaiseEvent ItemAfterSelected(oOld, value)
            End Set
        End Property

        ''' <summary>Place of the selected tile in Items, -1 for none.</summary>
        Public Property SelectIndex() As Short
            Get
                Return CShort(_Items.IndexOf(_SelectItem))
            End Get
            Set(ByVal value As Short)
                ' An out-of-range value such as -1 clears the selection instead of throwing.
                If value >= 0 AndAlso value < _Items.Count Then
                    SelectItem = _Items(value)
                Else
                    SelectItem = Nothing
                End If
            End Set
        End Property

        ''' <summary>Adds the tile after the others and places it at once.</summary>
        Public Sub Additem(ByVal oItem As iGroupItem)
            _Items.Add(oItem)
            ' Adding the tile to Controls makes the group its Parent, which is how the tile's
            ' mouse handlers find the group.
            Me.Controls.Add(oItem)
            oItem.BackColor = _NoSelectColor
            ' Setting ItemIndex raises the tile's IndexChanged event.
            oItem.ItemIndex = _Items.Count - 1
            ReBulidXy()
        End Sub

        ''' <summary>Takes the tile out, numbers the rest again and closes the gap.</summary>
        Public Sub RemoveItem(ByVal oItem As iGroupItem)
            Dim nAt As Integer = _Items.IndexOf(oItem)
            ' A tile that is not in the group is ignored.
            If nAt < 0 Then Exit Sub
            _Items.RemoveAt(nAt)
            Me.Controls.Remove(oItem)
            ' The tiles after the gap are renumbered. Example: removing index 1 of 4 makes the
            ' former tiles 2 and 3 become 1 and 2.
            For n As Integer = nAt To _Items.Count - 1
                _Items(n).ItemIndex = n
            Next
            ' The tile that takes the removed one's place is selected in its stead.
            If oItem Is _SelectItem Then
                If _Items.Count = 0 Then
                    SelectItem = Nothing
                Else
                    ' Example: removing the selected tile at index 3 of 4 leaves 3 tiles, and
                    ' Min(3,2)=2 selects the new last tile.
                    SelectItem = _Items(Math.Min(nAt, _Items.Count - 1))
                End If
            End If
            ReBulidXy()
        End Sub

        Public Sub SelectDown()
            ' With no selection (-1) this selects the first tile; on the last tile it does
            ' nothing.
            Dim n As Integer = SelectIndex
            If n < _Items.Count - 1 Then SelectItem = _Items(n + 1)
        End Sub

        Public Sub SelectUp()
            Dim n As Integer = SelectIndex
            If n > 0 Then
                SelectItem = _Items(n - 1)
            ElseIf n < 0 AndAlso _Items.Count > 0 Then
                SelectItem = _Items(0)
            End If
        End Sub

        Public Sub ScrollTo(ByVal oItem As Control)
            ' Scrolling happens only when AutoScroll is on.
            If oItem IsNot Nothing AndAlso Me.AutoScroll Then Me.ScrollControlIntoView(oItem)
        End Sub

        ''' <summary>Places every tile again (after a removal or a change of size).</summary>
        Public Sub ReBulidXy()
            ' Fixed example: with a width of 200, a gap of 2 and tiles 90 wide, tiles go at x 2
            ' and 94. The third would end at 186+90+2=278, past 200, so it wraps to x 2, one row
            ' height plus the gap lower.
            Dim nX As Integer = _Mig
            Dim nY As Integer = _Mig
            Dim nRowHeight As Integer = 0
            Dim nWidth As Integer = Me.ClientSize.Width
            ' AutoScrollPosition is zero or negative, so adding it turns layout coordinates into
            ' client coordinates for the current scroll.
            Dim oScroll As Point = Me.AutoScrollPosition
            For Each oItem As iGroupItem In _Items
                ' Tiles are widened only when the group is wider than the two margins.
                If _SetLayOut = LayoutStyle.Stretch AndAlso nWidth > 2 * _Mig Then oItem.Width = nWidth - 2 * _Mig
                Select Case _SetRowType
                    Case RowType.LeftRight, RowType.Fixed
                        ' The nX > _Mig test keeps the first tile of a row from wrapping, even
                        ' when it is wider than the group.
                        If _SetRowType = RowType.Fixed AndAlso nX > _Mig AndAlso nX + oItem.Width + _Mig > nWidth Then
                            nX = _Mig
                            nY += nRowHeight + _Mig
                            nRowHeight = 0
                        End If
                        oItem.Location = New Point(nX + oScroll.X, nY + oScroll.Y)
                        nX += oItem.Width + _Mig
                        ' The tallest tile of the row sets how far down the next row starts.
                        nRowHeight = Math.Max(nRowHeight, oItem.Height)
                    Case Else
                        ' Stacked tiles all keep x at the gap, and y grows by each tile's height.
                        oItem.Location = New Point(nX + oScroll.X, nY + oScroll.Y)
                        nY += oItem.Height + _Mig
                End Select
            Next
            ' The repaint lets the selection frame drawn in OnPaint follow the moved tile.
            Me.Invalidate()
        End Sub

        Friend Sub ItemPressed(ByVal oItem As iGroupItem)
            ' Selection on press happens only in these two modes. When ItemClicked follows, it
            ' sets the same tile again, which raises nothing more.
            If AllowSelected AndAlso (SelectMode = SelectStyle.MouseDown OrElse SelectMode = SelectStyle.Down) Then SelectItem = oItem
        End Sub

        Friend Sub ItemClicked(ByVal oItem As iGroupItem)
            If Not AllowSelected Then Exit Sub
            ' In OneClickCancel mode, clicking the tile that is already selected clears the
            ' selection.
            If SelectMode = SelectStyle.OneClickCancel AndAlso oItem Is _SelectItem Then
                SelectItem = Nothing
            Else
                SelectItem = oItem
            End If
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            ' Laying out again on resize lets Fixed wrapping and Stretch widths follow the new
            ' client width.
            ReBulidXy()
        End Sub

        ''' <summary>The frame round the selected tile, when SelectShowBorderStyle is on.</summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not SelectShowBorderStyle OrElse _SelectItem Is Nothing OrElse SelectBorderWidth <= 0 Then Exit Sub
            Using oPen As New Pen(SelectBorderColor, SelectBorderWidth)
                oPen.DashStyle = SelectBorderstyle
                ' Bounds is in the group's client coordinates, so the frame is drawn on the group
                ' around the tile. Example: a border width of 2 inflates the rectangle by 2\2+1=2
                ' pixels on each side.
                Dim oRect As Rectangle = _SelectItem.Bounds
                oRect.Inflate(SelectBorderWidth \ 2 + 1, SelectBorderWidth \ 2 + 1)
                e.Graphics.DrawRectangle(oPen, oRect)
            End Using
        End Sub

        Private Sub ShowSelect()
            For Each oItem As iGroupItem In _Items
                oItem.BackColor = If(oItem Is _SelectItem, _SelectColor, _NoSelectColor)
            Next
            ' The repaint moves the selection frame to the new tile.
            Me.Invalidate()
        End Sub
    End Class
End Namespace
