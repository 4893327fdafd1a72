''' <summary>
''' A selectable item that highlights while pressed and reports presses made inside its own area.
''' Mouse down paints clickColor, checks the cursor against its screen bounds and raises
''' MouseUpOver, and mouse up repaints oldColor. The label and both picture boxes pass their mouse
''' events here, so the whole item reacts the same way. Its text comes from the bound row's mc
''' column whenever the base raises E_SetValue.
''' </summary>
Public Class Kw_SelectItem
    Inherits GroupPageBrower.GmItem
    Private _ClickColor As Color = Color.Red
    Private _OldColor As Color = Me.BackColor


    Public Event MouseUpOver(oItem As Kw_SelectItem)
    Public Property showBottomLine() As Boolean
        Get
            Return pic_Bottom.Visible
        End Get
        Set(value As Boolean)
            pic_Bottom.Visible = value
        End Set
    End Property
    Public Overrides Property ForeColor() As System.Drawing.Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            Me.lab_Show.ForeColor = value
            MyBase.ForeColor = value
        End Set
    End Property

    Public Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As System.Drawing.Font)
            Me.lab_Show.Font = value
            MyBase.Font = value
        End Set
    End Property
    Public Property oldColor As Color
        Get
            Return Me._OldColor
        End Get
        Set(value As Color)
            Me._OldColor = value
        End Set
    End Property
    Public Property clickColor As Color
        Get
            Return Me._ClickColor
        End Get
        Set(value As Color)
            Me._ClickColor = value
        End Set
    End Property


    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        Me.BackColor = Me._ClickColor
        ' Lets the highlight paint before the event handlers run.
        Application.DoEvents()
        If Me.Parent IsNot Nothing Then
            ' Bounds is in the parent's coordinates, so the parent converts it to screen
            ' coordinates to match MousePosition. With the parent at screen (100,200) and the item
            ' at (10,5) with width 80, X must fall between 110 and 190.
            Dim p As Point = Me.Parent.PointToScreen(Me.Bounds.Location)
            Dim mp As Point = MousePosition
            If mp.X >= p.X And mp.X <= p.X + Me.Width And mp.Y >= p.Y And mp.Y <= p.Y + Me.Height Then
                RaiseEvent MouseUpOver(Me)
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Without a parent, the color is not restored and the base handlers do not run.
        If Me.Parent Is Nothing Then Exit Sub
        Me.BackColor = Me._OldColor
        Application.DoEvents()
        Try
            MyBase.OnMouseUp(e)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private _ObjMe As Control = Nothing
    Public Property ObjMe As Control
        Get
            Return _ObjMe
        End Get
        Set(value As Control)
            _ObjMe = value
        End Set
    End Property
    Private Sub quickSaleItem_E_SetValue() Handles MyBase.E_SetValue
        Me.lab_Show.Text = Me.dRow("mc").ToString
    End Sub

    ''' <summary>
    ''' The child's event arguments hold coordinates relative to that child, but OnMouseDown tests
    ''' MousePosition instead, so the offset does not matter.
    ''' </summary>
    Private Sub lab_longmc_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lab_Show.MouseDown, pic_Top.MouseDown, pic_Bottom.MouseDown
        Me.OnMouseDown(e)
    End Sub

    Private Sub lab_longmc_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lab_Show.MouseUp, pic_Top.MouseUp, pic_Bottom.MouseUp
        Me.OnMouseUp(e)
    End Sub
End Class
