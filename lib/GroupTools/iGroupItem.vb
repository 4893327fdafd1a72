Namespace GroupTools
    ''' <summary>
    ''' A tile of an IGroupI. A click anywhere on it (the tile or any child) selects it in the
    ''' group and raises ItemClick; the group numbers its tiles and raises IndexChanged.
    ''' </summary>
    Public Class iGroupItem
        Inherits UserControl

        Public Event ItemClick(ByVal sender As Object, ByVal index As Integer, ByVal e As MouseEventArgs)
        ''' <summary>The tile's 0-based place in its group was set.</summary>
        Public Event IndexChanged(ByVal index As Integer)

        Private _nIndex As Integer = -1
        Private _bPressed As Boolean = False

        Friend Property ItemIndex() As Integer
            Get
                Return _nIndex
            End Get
            Set(ByVal value As Integer)
                _nIndex = value
                RaiseEvent IndexChanged(value)
            End Set
        End Property

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ChildWatch.WatchMouse(e.Control, AddressOf Part_MouseDown, AddressOf Part_MouseUp)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Part_MouseDown(Me, e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Part_MouseUp(Me, e)
        End Sub

        Private Sub Part_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            _bPressed = True
            Dim oGroup As IGroupI = TryCast(Me.Parent, IGroupI)
            If oGroup IsNot Nothing Then oGroup.ItemPressed(Me)
        End Sub

        Private Sub Part_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            If Not _bPressed Then Exit Sub
            _bPressed = False
            Dim oGroup As IGroupI = TryCast(Me.Parent, IGroupI)
            If oGroup IsNot Nothing Then oGroup.ItemClicked(Me)
            RaiseEvent ItemClick(Me, _nIndex, e)
        End Sub
    End Class
End Namespace
