''' <summary>
''' A product tile derived from GmItem. On press it shows the click colour, and on release it
''' restores oldColor and raises MouseUpOver. The event carries False when the release is over the
''' tile and True when it is over butt_PC_Sale. The labels and pictures forward their mouse events
''' to the same overrides, so the whole tile acts as one target. E_SetValue fills the labels from
''' dRow.
''' </summary>
Public Class quickSaleItem
    Inherits GroupPageBrower.GmItem

    Event MouseUpOver(ByVal oItem As quickSaleItem, ByVal dC As Boolean)
    Private _ClickColor As Color = Color.Red
    ''' <summary>
    ''' This captures BackColor when the object is initialised. Later BackColor changes are not
    ''' reflected unless oldColor is set.
    ''' </summary>
    Private _OldColor As Color = Me.BackColor
    Public Property oldColor() As Color
        Get
            Return _OldColor
        End Get
        Set(ByVal value As Color)
            _OldColor = value
        End Set
    End Property

    Public Property clickColor() As Color
        Get
            Return _ClickColor
        End Get
        Set(ByVal value As Color)
            _ClickColor = value
        End Set
    End Property
    Private _dC As Boolean = False
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' DoEvents repaints the new colour at once, before the base handler runs.
        Me.BackColor = _ClickColor
        Application.DoEvents()
        MyBase.OnMouseDown(e)

    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Without a parent nothing happens, not even the base OnMouseUp.
        If Me.Parent Is Nothing Then
        Else
            Me.BackColor = _OldColor
            Application.DoEvents()
            Try
                If Not Me.Parent Is Nothing Then
                    ' The tile's Bounds are relative to its parent, so the parent converts them.
                    ' The button is a child of the tile, so Me converts its position.
                    ' MousePosition gives the screen position, which avoids the coordinates in e,
                    ' since those are relative to whichever child forwarded the event.
                    Dim oP As Point = Me.Parent.PointToScreen(Me.Bounds.Location)
                    Dim oDc As Point = Me.PointToScreen(Me.butt_PC_Sale.Bounds.Location)
                    Dim sP As Point = MousePosition()
                    ' The bounds are inclusive. For example, a tile at screen (100,200) sized
                    ' 80×60 accepts a release at (180,260) but not at (181,260).
                    If sP.X >= oP.X And sP.X <= oP.X + Me.Width _
                    And sP.Y >= oP.Y And sP.Y <= oP.Y + Me.Height Then
                        RaiseEvent MouseUpOver(Me, False)
                        _dC = False
                    End If
                    ' This test is independent of the one above. If the button lies inside the
                    ' tile's area, a release over it raises the event twice, first with False and
                    ' then with True.
                    If sP.X >= oDc.X And sP.X <= oDc.X + Me.butt_PC_Sale.Width _
                    And sP.Y >= oDc.Y And sP.Y <= oDc.Y + Me.butt_PC_Sale.Height Then
                        RaiseEvent MouseUpOver(Me, True)
                    End If
                End If
                MyBase.OnMouseUp(e)
            Catch ex As Exception
                ' Errors are only shown in a message box and are not rethrown.
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Public Property ObjMe As Control
        Get
            Return _ObjMe
        End Get
        Set(ByVal value As Control)
            _ObjMe = value
        End Set
    End Property
    Private _ObjMe As Control = Nothing
    Private Sub quickSaleItem_E_SetValue() Handles Me.E_SetValue
        '将数据记录集放在类中以便可以后面可以添加或改变、删除等方便
        Me.lab_Spno.Text = dRow.Item("spno").ToString() & "[" & dRow.Item("bz").ToString() & "]"
        Me.lab_Spgg.Text = dRow.Item("spgg").ToString() & "[" & dRow.Item("dw").ToString() & "]"
        Me.lab_longmc.Text = dRow.Item("longmc").ToString()
        Me.lab_Lsj.Text = "零售价: " & dRow.Item("lsj").ToString()
    End Sub
    Private Sub lab_longmc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lab_longmc.MouseDown _
    , lab_Spno.MouseDown _
    , pic_Top.MouseDown _
    , lab_Lsj.MouseDown _
    , lab_Spgg.MouseDown _
    , pic_Bottom.MouseDown
        ' The event arguments are relative to the child control, which is harmless because
        ' OnMouseUp uses MousePosition.
        OnMouseDown(e)
    End Sub
    Private Sub lab_longmc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lab_longmc.MouseUp _
        , lab_Spno.MouseUp _
    , pic_Top.MouseUp _
    , lab_Lsj.MouseUp _
    , lab_Spgg.MouseUp _
    , pic_Bottom.MouseUp
        OnMouseUp(e)
    End Sub

    Private Sub butt_PC_Sale_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butt_PC_Sale.MouseDown
        ' Pressing the button leaves the colour unchanged and only sets the flag and Tag. The flag
        ' is cleared in OnMouseUp only when the release lands within the tile.
        _dC = True
        Me.Tag = "DC"
    End Sub
    Private Sub butt_PC_Sale_MouseUpOver(ByVal oItem As Seascape.Sp_Touch_Item)
    End Sub
End Class
