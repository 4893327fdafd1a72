' A touch button drawn as a rounded, gradient-filled panel. On press it switches to the click
' colour, and on release it returns to the normal colour. If the release lands inside its own
' screen bounds, it can type its text into a target control and then raises MouseUpOver. The
' current colour is `_nowDrawColor`, and `setARGB` caches its ARGB channels; `FillGradients` and
' `GetColor` derive every shade from that cache. So each colour change must go through `setARGB`
' before `Invalidate`. `DrawArc` builds the shape for painting and also for the window Region, and
' GroupPosition squares off chosen corners so adjacent buttons can join.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
<System.ComponentModel.DefaultEvent("MouseUpOver")> _
Public Class Sp_Touch_Item
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Cached channels of `_nowDrawColor`, refreshed only by `setARGB`; painting reads these rather
    ''' than the colour itself, so a colour change that skips `setARGB` paints the old shade.
    ''' </summary>
    Dim A0, R0, G0, B0 As Integer
    Dim xmouse As Integer = 0
    Dim ymouse As Integer = 0
    Dim i_mode As Integer = 0
    Dim mouse As Boolean = False
    ''' <summary>
    ''' Raised from `_MouseUp` only when the pointer is released inside this control's screen
    ''' rectangle, after any text has been sent through `Sr`.
    ''' </summary>
    Public Event MouseUpOver(ByVal oItem As Sp_Touch_Item)


    Private _splitdistance As Integer = 0
    <Browsable(True), Category("MBGlassButton Split Settings"), Description("Set Split Distance for MBGlassButton"), DefaultValue(0)> _
    Public Property SplitDistance() As Integer
        Get
            Return _splitdistance
        End Get
        Set(ByVal value As Integer)
            _splitdistance = value
            Refresh()
        End Set
    End Property

    Private _parentid As String = ""
    Public Property parentid As String
        Get
            Return _parentid
        End Get
        Set(ByVal v As String)
            _parentid = v
        End Set
    End Property

    Private _sSendKey As String = ""
    Public Property SK() As String
        Get
            Return _sSendKey
        End Get
        Set(ByVal value As String)
            _sSendKey = value
        End Set
    End Property

    Private _splitbutton As MB_SplitButton = MB_SplitButton.No

    Private _checkedColor As Color = Color.Red

    Public Property checkedColor() As Color
        Get
            Return _checkedColor
        End Get
        Set(ByVal Value As Color)
            _checkedColor = Value
        End Set
    End Property
    Private _isChecked As Boolean = False

    Public Property isChecked As Boolean

        Get
            Return _isChecked
        End Get
        Set(value As Boolean)

            Dim flag As Boolean = False

            ' Repaint happens only on an actual change, so assigning the same value repeatedly
            ' costs nothing.
            If _isChecked = value Then
                flag = False
            Else
                flag = True
            End If

            _isChecked = value

            If flag = True Then
                setARGB()
                Invalidate()
            End If
        End Set

    End Property

    <Browsable(True), Category("MBGlassButton Split Settings"), Description("Split MBGlassButton into Two Parts"), DefaultValue(MB_SplitButton.No)> _
    Public Property SplitButton() As MB_SplitButton
        Get
            Return _splitbutton
        End Get
        Set(ByVal value As MB_SplitButton)
            _splitbutton = value
            Me.Refresh()
        End Set
    End Property
    Public Enum MB_SplitButton
        Yes
        No
    End Enum

    Private _splitlocation As MB_SplitLocation

    <Browsable(True), DefaultValue(MB_SplitLocation.Bottom), Description("Split location for MBGlassButton"), Category("MBGlassButton Appearance")> _
    Public Property SplitLocation() As MB_SplitLocation
        Get
            Return _splitlocation
        End Get
        Set(ByVal Value As MB_SplitLocation)
            _splitlocation = Value
            Refresh()
        End Set
    End Property
    Public Enum MB_SplitLocation
        Bottom
        Right
        None
    End Enum

    Public Overrides Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal value As Font)
            ' Pushed to `lab_Show` as well, so the caption follows the control's font.
            lab_Show.Font = value
            MyBase.Font = value
        End Set
    End Property


    <Editor("System.ComponentModel.Design.MultilineStringEditor, System.Design, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property showtext() As String

        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            ' Text is kept in both places: `lab_Show` displays it, while `MyBase.Text` is what
            ' `_MouseUp` passes to `Sr` when `touchSendText` is set.
            lab_Show.Text = value
            MyBase.Text = value
        End Set
    End Property


    Private _drawColor As Color = Color.DarkGreen
    Public Property drawColor() As Color
        Get
            Return _drawColor
        End Get
        Set(ByVal value As Color)
            _drawColor = value
            ' The resting colour also becomes the current one immediately, so a change while the
            ' button is pressed replaces the click colour until the next press.
            _nowDrawColor = value
            setARGB()
            Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Field initializers run in declaration order, so this starts as DarkGreen, copied from
    ''' `_drawColor`. It holds `drawColor` at rest and `clickColor` while pressed.
    ''' </summary>
    Private _nowDrawColor As Color = _drawColor


    ''' <summary>
    ''' Passed to `DrawArc` as the arc box size, so the visible corner curve is about half this
    ''' value; `DrawArc` raises anything below 2 to 2.
    ''' </summary>
    Private _radius As Integer = 7
    Public Property radius() As Integer
        Get
            Return _radius
        End Get
        Set(ByVal value As Integer)
            _radius = value
            Invalidate()
        End Set
    End Property

    Private _opacity As Integer = 255
    Public Property opacity() As Integer
        Get
            Return _opacity
        End Get
        Set(ByVal value As Integer)
            _opacity = value
            Invalidate()
        End Set
    End Property

    Private Sub Sp_Touch_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Child controls such as `lab_Show` cover the face and would swallow clicks, so their
        ' press and release are routed to the same handlers. Removing first keeps a repeated Load
        ' from subscribing twice, and only direct children are wired.
        For Each obj As Control In Controls
            RemoveHandler obj.MouseDown, AddressOf _MouseDown
            RemoveHandler obj.MouseUp, AddressOf _MouseUp

            AddHandler obj.MouseDown, AddressOf _MouseDown
            AddHandler obj.MouseUp, AddressOf _MouseUp
            obj.Cursor = Cursors.Hand
        Next
    End Sub

    Private Sub Sp_Touch_Item_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        _MouseDown(sender, e)
    End Sub

    Private Sub Sp_Touch_Item_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        _MouseUp(sender, e)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim G As Graphics = e.Graphics
        G.SmoothingMode = SmoothingMode.HighQuality
        G.InterpolationMode = InterpolationMode.High
        Dim P As New GraphicsPath
        ' One pixel smaller than the client area so the right and bottom edges of the outline stay
        ' visible.
        Dim R As New Rectangle(New Point(0, 0), New Size(Width - 1, Height - 1))
        DrawArc(R, P)
        ' `FillGradients` builds its own paths from the control size, so `P` here only needs
        ' disposing.
        FillGradients(G, P)
        P.Dispose()
    End Sub

    Protected Function GetPath(rc As Rectangle, r As Integer) As GraphicsPath
        Dim x As Integer = rc.X, y As Integer = rc.Y, w As Integer = rc.Width, h As Integer = rc.Height
        ' The radius is doubled into an arc diameter and clamped to the rectangle, e.g. r=7 gives
        ' 14, cut to 10 when the height is 10.
        r <<= 1
        Dim p As New GraphicsPath
        If r > 0 Then
            If r > h Then r = h
            If r > w Then r = w
            p.AddArc(x, y, r, r, 180, 90)
            p.AddArc(x + w - r, y, r, r, 270, 90)
            p.AddArc(x + w - r, y + h - r, r, r, 0, 90)
            p.AddArc(x, y + h - r, r, r, 90, 90)
            p.CloseFigure()
        Else
            p.AddRectangle(rc)
        End If
        Return p
    End Function

    Private _touchSendText As Boolean = False
    Public Property touchSendText() As Boolean
        Get
            Return _touchSendText
        End Get
        Set(ByVal value As Boolean)
            _touchSendText = value
        End Set
    End Property

    Private _ClickColor As Color = Color.Red
    Public Property clickColor As Color
        Get
            Return _ClickColor
        End Get
        Set(ByVal value As Color)
            _ClickColor = value
            setARGB()
            Invalidate()
        End Set

    End Property


    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' The region rectangle starts at (-1,-1) and is enlarged by the radius. For a 100x40
        ' control with radius 7 it is (-1,-1,107,47); `DrawArc` places the right arcs at
        ' x=107-7=100 and the bottom arcs at y=47-7=40.
        Dim rc As Rectangle = New Rectangle(New Point(-1, -1), New Size(Width + _radius, Height + _radius))

        ' Nothing for a Size is Size.Empty, so the region is rebuilt unless both width and height
        ' are zero.
        If Not Size = Nothing Then
            Using p As GraphicsPath = New GraphicsPath
                DrawArc(rc, p)
                Region = New Region(p)
            End Using
        End If
        MyBase.OnResize(e)
    End Sub

    Private Sub _MouseDown(sender As Object, e As MouseEventArgs)
        ' Press feedback. The sender may be a child control, so only colours change here, and the
        ' channels are recached before repainting.
        _nowDrawColor = clickColor
        setARGB()
        Invalidate()
    End Sub

    Private Sub _MouseUp(sender As Object, e As MouseEventArgs)
        ' Without a parent the screen position of the control cannot be worked out, so the release
        ' is ignored and the press colour stays.
        If Me.Parent Is Nothing Then Exit Sub

        _nowDrawColor = drawColor
        setARGB()
        Invalidate()
        Try

            If Me.Parent Is Nothing = False Then
                ' `Bounds.Location` is in parent coordinates, and converting it through the parent
                ' gives screen coordinates comparable with `MousePosition`. Example: control at
                ' (10,20) in a parent at screen (100,200) with width 80 accepts X from 110 to 190,
                ' both ends inclusive.
                Dim drCon As Point = Me.Parent.PointToScreen(Me.Bounds.Location)
                Dim drTM As Point = MousePosition
                ' A release outside the rectangle acts as a cancel: the colour is restored but no
                ' text is sent and no event is raised.
                If drTM.X >= drCon.X And drTM.X <= drCon.X + Me.Width And drTM.Y >= drCon.Y And drTM.Y <= drCon.Y + Me.Height Then

                    If touchSendText Then Sr(Me, Text)

                    RaiseEvent MouseUpOver(Me)
                End If
            End If

        Catch ex As Exception
            ' Failures from sending keys or from MouseUpOver handlers are shown in a message box
            ' rather than propagated.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Control that receives the keystrokes or clearing from `Sr`; while it is Nothing, `Sr` does
    ''' nothing.
    ''' </summary>
    Private _ObjMe As Control = Nothing

    Public Property ObjMe As Control
        Get
            Return _ObjMe
        End Get
        Set(value As Control)
            _ObjMe = value
        End Set
    End Property
    ''' <summary>
    ''' Raised after each action `Sr` performs, carrying the upper-cased text that selected it.
    ''' </summary>
    Public Event CrEnter(ByVal sStr As String)

    ''' <summary>
    ''' Turns the button text into an action on `ObjMe`. Each branch focuses `ObjMe` first because
    ''' `SendKeys` types into whichever control has focus.
    ''' </summary>
    Private Sub Sr(oT As Control, sMode As String)

        If ObjMe Is Nothing Then Exit Sub
        If oT Is Nothing Then Exit Sub
        Try
            ' Matching is on the upper-cased text, so "cr" and "Esc" also hit the named keys; each
            ' Chinese label shares its branch with the label listed beside it.
            Select Case UCase(sMode)
                Case "CR", "回车"
                    If ObjMe Is Nothing = False Then

                        ObjMe.Focus()
                        SendKeys.Send("{Enter}")
                        RaiseEvent CrEnter(UCase(sMode))
                    End If
                Case "清", "清除"
                    If ObjMe Is Nothing = False Then

                        ObjMe.Focus()
                        ObjMe.Text = ""
                        RaiseEvent CrEnter(UCase(sMode))
                    End If
                Case "ESC", "取消"
                    If ObjMe Is Nothing = False Then
                        ObjMe.Focus()
                        SendKeys.Send("{ESC}")
                        RaiseEvent CrEnter(UCase(sMode))
                    End If
                Case "+"
                    If ObjMe Is Nothing = False Then
                        ObjMe.Focus()
                        ' A bare "+" means Shift to `SendKeys`, so it is wrapped in braces to type
                        ' the character itself.
                        SendKeys.Send("{+}")
                        RaiseEvent CrEnter(UCase(sMode))
                    End If
                Case Else
                    If ObjMe Is Nothing = False Then

                        ObjMe.Focus()
                        ' Any other text is typed in lower case, e.g. a button reading "A" sends
                        ' "a" and raises CrEnter("A"). `SendKeys` special characters such as ^, %
                        ' or braces in the text act as key codes.
                        SendKeys.Send(sMode.ToLower())
                        RaiseEvent CrEnter(UCase(sMode))
                    End If
            End Select
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try

    End Sub

    Private _grouppos As MB_GroupPos

    ''' <summary>
    ''' Position within a row or column of joined buttons; it decides which corners `DrawArc` and
    ''' `DrawShadow` draw square.
    ''' </summary>
    <Browsable(True), DefaultValue(MB_GroupPos.None), Description("分组界限")> _
    Public Property GroupPosition As MB_GroupPos
        Get
            Return _grouppos
        End Get
        Set(ByVal value As MB_GroupPos)
            _grouppos = value
            Refresh()
        End Set
    End Property
    Public Enum MB_GroupPos
        None
        Left
        Center
        Right
        Top
        Bottom
    End Enum
    Public Sub DrawArc(re As Rectangle, pa As GraphicsPath)

        ' The floor is written back into `_radius`, so it persists and also undoes temporary
        ' reductions made by callers.
        If _radius < 2 Then _radius = 2

        Dim lt As Integer = _radius
        Dim rt As Integer = _radius
        Dim rb As Integer = _radius
        Dim lb As Integer = _radius

        ' A corner set to 1 is effectively square. Left keeps only the left corners round, Right
        ' only the right, Top only the top and Bottom only the bottom. Center squares all four,
        ' and None keeps all four round.
        Select Case _grouppos
            Case MB_GroupPos.Left
                rt = 1
                rb = 1
            Case MB_GroupPos.Center
                lt = 1
                lb = 1
                rt = 1
                rb = 1
            Case MB_GroupPos.Right
                lt = 1
                lb = 1
            Case MB_GroupPos.Top
                lb = 1
                rb = 1
            Case MB_GroupPos.Bottom
                lt = 1
                rt = 1
        End Select


        pa.AddArc(re.X, re.Y, lt, lt, 180, 90)
        ' The right arcs are placed at `re.Width` minus their size and the bottom arcs at
        ' `re.Height` minus theirs, measured from zero rather than from `re.X` or `re.Y`.
        pa.AddArc(re.Width - rt, re.Y, rt, rt, 270, 90)
        pa.AddArc(re.Width - rb, re.Height - rb, rb, rb, 0, 90)
        pa.AddArc(re.X, re.Height - lb, lb, lb, 90, 90)
        pa.CloseFigure()
    End Sub


    Public Sub FillGradients(gr As Graphics, pa As GraphicsPath)

        ' The integer divisions round, e.g. a height of 40 gives p1=13 and p3=14.
        Dim p1 As Integer = Me.Height / 3
        Dim p3 As Integer = (Me.Height - p1) / 2

        Dim re As Rectangle = New Rectangle(New Point(0, 0), New Size(Width - 1, Height - 1))
        ' The incoming path is replaced, so callers' paths are not drawn here.
        pa = New GraphicsPath
        DrawArc(re, pa)

        Dim lbr As LinearGradientBrush = New LinearGradientBrush(re, Color.Transparent, Color.Transparent, LinearGradientMode.Vertical)

        ' Gradient stops top to bottom; the third colour is the exact current colour, and the band
        ' from 0 to 0.3 and the short step to 0.35 use offset shades.
        Dim p As Single() = New Single(3) {0.0, 0.3, 0.35, 1.0}

        Dim c As Color() = Nothing

        If i_mode = 0 Then
            ' Each shade adds fixed offsets to the cached channels with clamping. With opaque
            ' DarkGreen (255,0,100,0), the first stop becomes (255,35,124,9) and the second
            ' (255,13,108,3).
            c = New Color(3) {GetColor(0, 35, 24, 9), GetColor(0, 13, 8, 3), Color.FromArgb(A0, R0, G0, B0), GetColor(0, 28, 29, 14)}
        Else
            c = New Color(3) {GetColor(0, 0, 50, 100), GetColor(0, 0, 0, 30), Color.FromArgb(A0, R0, G0, B0), GetColor(0, 0, 50, 100)}
        End If

        Dim cb As ColorBlend = New ColorBlend

        cb.Colors = c
        cb.Positions = p

        lbr.InterpolationColors = cb
        gr.FillPath(lbr, pa)

        ' Lighting Up

        re = New Rectangle(New Point(0, 0), New Size(Width, Height / 3))
        pa.Dispose()
        pa = New GraphicsPath

        ' The gloss uses a radius one smaller, and the previous value is restored afterwards so
        ' later borders and the region keep the real radius.
        Dim prev As Integer = _radius

        _radius = _radius - 1

        DrawArc(re, pa)
        ' Translucent white over the top third gives the glass highlight, e.g. the top 13 pixels
        ' of a 40-pixel button.
        Using hlBrush As New SolidBrush(Color.FromArgb(60, 255, 255, 255))
            gr.FillPath(hlBrush, pa)
        End Using
        _radius = prev

        ' Split Part

        If _splitbutton = MB_SplitButton.Yes And mouse = True Then
            ' Highlights the half of a split button under the pointer, drawn over the gloss but
            ' beneath the border.
            FillSplitPart(gr)
        End If
        '' Lighting Down

        pa.Dispose()
        If i_mode = 2 Then
            re = New Rectangle(1, 1, Width - 2, Height)
            pa = New GraphicsPath
            DrawShadow(re, pa)
            Dim sPen As Pen = New Pen(Color.FromArgb(50, 20, 20, 20), 2)
            gr.DrawPath(sPen, pa)
            sPen.Dispose()
        Else
            re = New Rectangle(1, 1, Width - 2, Height - 1)
            pa = New GraphicsPath
            DrawShadow(re, pa)

            ' The light inner edge is drawn only when the current colour's alpha exceeds 80, so
            ' faint colours get no bright rim.
            If A0 > 80 Then
                Dim sPen As Pen = New Pen(Color.FromArgb(100, 250, 250, 250), 3)
                gr.DrawPath(sPen, pa)
                sPen.Dispose()
            End If
        End If

        If _splitbutton = MB_SplitButton.Yes Then
            ' The divider uses the current colour, so it turns to the click colour while pressed.
            ' It sits `SplitDistance` pixels from the bottom or right edge.
            Using splitPen As New Pen(_nowDrawColor)
                If _splitlocation = MB_SplitLocation.Bottom Then
                    Select Case i_mode
                        Case 1
                            gr.DrawLine(splitPen, New Point(1, Height - _splitdistance), New Point(Width - 1, Height - _splitdistance))
                        Case 2
                            gr.DrawLine(splitPen, New Point(1, Height - _splitdistance), New Point(Width - 1, Height - _splitdistance))
                    End Select
                ElseIf _splitlocation = MB_SplitLocation.Right Then
                    Select Case i_mode
                        Case 1
                            gr.DrawLine(splitPen, New Point(Width - _splitdistance, 0), New Point(Width - _splitdistance, Height))
                        Case 2
                            gr.DrawLine(splitPen, New Point(Width - _splitdistance, 0), New Point(Width - _splitdistance, Height))
                    End Select
                End If
            End Using
        End If
        ' Border
        re = New Rectangle(New Point(0, 0), New Size(Width - 1, Height - 1))
        pa.Dispose()
        pa = New GraphicsPath
        DrawArc(re, pa)

        ' The border uses the current colour and is drawn last so it lies over the fills. A
        ' checked button adds a 3-pixel outline in `checkedColor` over it.
        Using borderPen As New Pen(_nowDrawColor, 0.9)
            gr.DrawPath(borderPen, pa)
        End Using

        If isChecked Then
            Using checkedPen As New Pen(_checkedColor, 3)
                gr.DrawPath(checkedPen, pa)
            End Using
        End If

        pa.Dispose()
        lbr.Dispose()
    End Sub

    ''' <summary>
    ''' Adds the offsets to the cached A0..B0 channels, capping each at 255. E.g. offset 35 on a red
    ''' channel of 240 gives 255, not 275.
    ''' </summary>
    Function GetColor(A As Integer, R As Integer, G As Integer, B As Integer)

        If A + A0 > 255 Then
            A = 255
        Else
            A = A + A0
        End If

        If R + R0 > 255 Then
            R = 255
        Else
            R = R + R0
        End If


        If G + G0 > 255 Then
            G = 255
        Else
            G = G + G0
        End If

        If B + B0 > 255 Then
            B = 255
        Else
            B = B + B0
        End If


        Return Color.FromArgb(A, R, G, B)
    End Function

    ''' <summary>
    ''' The split line is at `Width - SplitDistance` or `Height - SplitDistance`. The fill is white
    ''' at alpha 200 with a temporary radius of 4, restored after each path is built.
    ''' </summary>
    Public Sub FillSplitPart(g As Graphics)
        Dim b02 As Color = Color.FromArgb(200, 255, 255, 255)
        Select Case _splitlocation
            Case MB_SplitLocation.Right
                Dim X As Integer = Me.Width - _splitdistance
                Dim y As Integer = 0
                ' When `xmouse` lies left of the split line, the path starts just right of it at
                ' X+1; otherwise the part from the left edge up to the line is filled.
                Select Case xmouse < Me.Width - _splitdistance And mouse = True
                    Case True
                        Using br As New SolidBrush(b02)
                            Dim tmpRect As Rectangle = New Rectangle(X + 1, 1, Width - 2, Height - 1)
                            Dim pa As GraphicsPath = New GraphicsPath
                            Dim prev As Integer = _radius
                            _radius = 4
                            DrawArc(tmpRect, pa)
                            _radius = prev
                            g.FillPath(br, pa)
                        End Using
                    Case Else
                        If mouse = True Then
                            Select Case _splitlocation
                                Case MB_SplitLocation.Right
                                    Using br As New SolidBrush(b02)
                                        Dim tmpRect As Rectangle = New Rectangle(y + 1, 1, Width - _splitdistance - 1, Height - 1)
                                        Dim pa As GraphicsPath = New GraphicsPath
                                        Dim prev As Integer = _radius
                                        _radius = 4
                                        DrawArc(tmpRect, pa)
                                        _radius = prev

                                        g.FillPath(br, pa)
                                    End Using
                            End Select
                        End If
                End Select
            Case MB_SplitLocation.Bottom
                Dim X As Integer = Me.Width - _splitdistance
                Dim y As Integer = 0
                Dim Y2 As Integer = Me.Height - _splitdistance
                ' Same choice vertically: when `ymouse` is above the line, the path starts at
                ' Y2+1; otherwise the part from the top down to the line is filled.
                Select Case ymouse < Me.Height - _splitdistance And mouse = True
                    Case True
                        Using br As New SolidBrush(b02)
                            Dim tmpRect2 As Rectangle = New Rectangle(1, Y2 + 1, Width - 1, Height - 1)
                            Dim pa As GraphicsPath = New GraphicsPath
                            Dim prev As Integer = _radius
                            _radius = 4
                            DrawArc(tmpRect2, pa)
                            _radius = prev
                            g.FillPath(br, pa)
                        End Using
                    Case Else
                        If mouse = True Then
                            Select Case _splitlocation
                                Case MB_SplitLocation.Bottom

                                    Using br As New SolidBrush(b02)
                                        Dim tmpRect As Rectangle = New Rectangle(1, y + 1, Width - 1, Height - _splitdistance - 1)
                                        Dim pa As GraphicsPath = New GraphicsPath
                                        Dim prev As Integer = _radius
                                        _radius = 4
                                        DrawArc(tmpRect, pa)
                                        _radius = prev

                                        g.FillPath(br, pa)
                                    End Using
                            End Select
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Same corner rules as `DrawArc` but without the minimum radius, used for the inner edge drawn
    ''' on the inset rectangle.
    ''' </summary>
    Public Sub DrawShadow(re As Rectangle, pa As GraphicsPath)
        Dim lt As Integer = _radius
        Dim rt As Integer = _radius
        Dim rb As Integer = _radius
        Dim lb As Integer = _radius

        Select Case _grouppos
            Case MB_GroupPos.Left

                rt = 1
                rb = 1
            Case MB_GroupPos.Center

                lt = 1
                lb = 1
                rt = 1
                rb = 1
            Case MB_GroupPos.Right

                lt = 1
                lb = 1
            Case MB_GroupPos.Top

                lb = 1
                rb = 1
            Case MB_GroupPos.Bottom

                lt = 1
                rt = 1
        End Select

        pa.AddArc(re.X, re.Y, lt, lt, 180, 90)
        pa.AddArc(re.Width - rt, re.Y, rt, rt, 270, 90)
        pa.AddArc(re.Width - rb, re.Height - rb, rb, rb, 0, 90)
        pa.AddArc(re.X, re.Height - lb, lb, lb, 90, 90)
        pa.CloseFigure()
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' Once the handle exists the size is final, so the channel cache and rounded region are
        ' set before the first paint.
        setARGB()
    End Sub

    Private Sub setARGB()
        A0 = _nowDrawColor.A
        R0 = _nowDrawColor.R
        G0 = _nowDrawColor.G
        B0 = _nowDrawColor.B
        ' The region is rebuilt here as in `OnResize`, so radius or colour changes routed through
        ' this method also reshape the clipping.
        Dim rc As Rectangle = New Rectangle(New Point(-1, -1), New Size(Width + _radius, Height + _radius))

        If Not Size = Nothing Then
            Using p As GraphicsPath = New GraphicsPath
                DrawArc(rc, p)
                Region = New Region(p)
            End Using
        End If
    End Sub


End Class
