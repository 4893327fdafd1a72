Namespace GroupPageBrower
    ''' <summary>
    ''' A tile of a PageController page, bound to one DataRow. Pressing and releasing anywhere on
    ''' it (the tile or any child) selects its row and makes Parent_GmList raise e_ItemClick with
    ''' the control that was pressed.
    ''' </summary>
    Public Class GmItem
        Inherits UserControl

        ''' <summary>Raised after dRow is bound to a row; subclasses copy its columns to labels.</summary>
        Public Event E_SetValue()
        ''' <summary>Raised when the tile's row becomes the selected row.</summary>
        Public Event ItemSelectOK(ByVal oControl As GmItem)

        Private _oPressed As Control = Nothing
        Private _bPressed As Boolean = False

        Public Property dRow As DataRow = Nothing
        Public Property Parent_GmList As PageController = Nothing
        ''' <summary>1-based position of the row in the controller's view (the number shown).</summary>
        Public Property RowIndex As Integer = 0
        ''' <summary>0-based index of the row in its DataTable.</summary>
        Public Property rowInTableIndex As Integer = 0
        ''' <summary>True while the tile's row is the selected row.</summary>
        Public Property isCheck As Boolean = False

        Friend Sub SetRow(ByVal oRow As DataRow, ByVal nRowIndex As Integer)
            dRow = oRow
            RowIndex = nRowIndex
            rowInTableIndex = oRow.Table.Rows.IndexOf(oRow)
            RaiseEvent E_SetValue()
        End Sub

        Friend Sub RaiseSelectOK()
            RaiseEvent ItemSelectOK(Me)
        End Sub

        ''' <summary>
        ''' Children are watched too: subclasses forward some children's presses to OnMouseDown and
        ''' OnMouseUp, the others (such as a button on the tile) reach the tile only here.
        ''' </summary>
        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            GroupTools.ChildWatch.WatchMouse(e.Control, AddressOf Child_MouseDown, AddressOf Child_MouseUp)
        End Sub

        ' These run after the subclass's own handlers of the same child, so the pressed control is
        ' the child even when the subclass forwarded the press to OnMouseDown first.
        Private Sub Child_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            _oPressed = CType(sender, Control)
            _bPressed = True
        End Sub

        Private Sub Child_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            ' Still pressed: the subclass did not forward this release to OnMouseUp.
            If _bPressed Then Released()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            _oPressed = Me
            _bPressed = True
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _bPressed Then Released()
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            MyBase.OnMouseEnter(e)
            If Parent_GmList IsNot Nothing AndAlso Parent_GmList.HoverSelect Then Parent_GmList.SelectControl(Me)
        End Sub

        Private Sub Released()
            _bPressed = False
            If Parent_GmList IsNot Nothing Then Parent_GmList.ItemClicked(Me, _oPressed)
        End Sub
    End Class
End Namespace
