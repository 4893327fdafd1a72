''' <summary>
''' A list tile that shows one row of sale data in its labels and acts as a button. Pressing it
''' switches the background to clickColor. Releasing it restores oldColor, and MouseUpOver is raised
''' only if the pointer is still over the tile. Presses on the child labels and pictures are sent to
''' the same handlers, so the whole tile reacts as one unit.
''' </summary>
Public Class SeekSaleItem
    Inherits GroupPageBrower.GmItem


    Private _ClickColor As Color = Color.Red
    ''' <summary>
    ''' Taken from BackColor when the object is built, so later BackColor changes are not picked up
    ''' unless oldColor is set.
    ''' </summary>
    Private _OldColor As Color = Me.BackColor
    Public Event MouseUpOver(ByVal oItem As SeekSaleItem)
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

    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.BackColor = _ClickColor
        ' Pumps pending messages so the new color is painted before the base handler runs.
        Application.DoEvents()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)

        ' The hit test needs the parent to map Bounds to the screen, so with no parent nothing is
        ' done, not even the base handler.
        If Parent Is Nothing Then
            Exit Sub
        End If
        Me.BackColor = _OldColor
        Application.DoEvents()
        Try
            If Parent IsNot Nothing Then
                ' Bounds is in parent coordinates, so it is converted to match
                ' Control.MousePosition. For example, a parent at screen (100,200) with the tile
                ' at (10,20) and 80 wide accepts X from 110 to 190, inclusive.
                Dim spLeft As Point = Parent.PointToScreen(Me.Bounds.Location)
                Dim mousePosition As Point = Control.MousePosition
                If mousePosition.X >= spLeft.X And mousePosition.X <= spLeft.X + Me.Width And mousePosition.Y >= spLeft.Y And mousePosition.Y <= spLeft.Y + Me.Height Then
                    RaiseEvent MouseUpOver(Me)
                End If

            End If
            MyBase.OnMouseUp(e)
        Catch ex As Exception
            ' Errors from the hit test or the base handler are shown to the user and do not
            ' propagate.
            MsgBox(ex.Message)
        End Try

    End Sub

    Private _ObjMe As Control = Nothing
    Public Property ObjMe() As Control
        Get
            Return _ObjMe
        End Get
        Set(ByVal value As Control)
            _ObjMe = value
        End Set
    End Property

    ''' <summary>
    ''' Runs when the base raises E_SetValue. dRow must have every column read here, and each value
    ''' is concatenated as ToString text.
    ''' </summary>
    Private Sub quickSaleItem_E_SetValue() Handles MyBase.E_SetValue

        lab_Spno.Text = dRow("spno").ToString() & "[" & dRow("bz").ToString() & "]"
        lab_Spgg.Text = dRow("spgg").ToString() & "[" & dRow("dw").ToString() & "]"
        lab_longmc.Text = dRow("longmc").ToString()
        lab_XsSl_lsj.Text = dRow("xssl").ToString() & " * " & dRow("xsdj").ToString() & "(折扣:" & dRow("zkje").ToString() & ")"
        lab_Lsj.Text = "金额: " & dRow("xsje").ToString()

    End Sub

    ''' <summary>
    ''' Child controls receive presses over them; these handlers pass them to the tile's own handlers.
    ''' </summary>
    Private Sub lab_longmc_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_Bottom.MouseDown, pic_Top.MouseDown, lab_Spno.MouseDown, lab_Spgg.MouseDown, lab_longmc.MouseDown, lab_Lsj.MouseDown
        Me.OnMouseDown(e)
    End Sub

    Private Sub lab_longmc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_Bottom.MouseUp, pic_Top.MouseUp, lab_Spno.MouseUp, lab_Spgg.MouseUp, lab_longmc.MouseUp, lab_Lsj.MouseUp
        Me.OnMouseUp(e)
    End Sub
End Class
