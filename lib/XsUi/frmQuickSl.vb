Namespace XsUi
    ''' <summary>
    ''' 屏幕数字键盘(不是顶层窗口): 数字键打到 SetObject 给的输入框里, 功能键(数量、取消、小计、现金)
    ''' 按功能键表 Kpro 发出对应的按键. SetTop_Left 把它放在输入框所在窗口的右下角("收")或左下角("让").
    ''' </summary>
    Public Class frmQuickSl
        Inherits Form

        ''' <summary>
        ''' Title bar holding the caption and the close button. SetPSet hides it when the keypad is
        ''' embedded.
        ''' </summary>
        Private ReadOnly pTop As New Panel With {.Dock = DockStyle.Top, .Height = 32, .BackColor = Color.DimGray}
        Private ReadOnly labTitle As New Label With {.Dock = DockStyle.Fill, .ForeColor = Color.White, .TextAlign = ContentAlignment.MiddleLeft}
        ''' <summary>
        ''' Holds the function-key labels. The Kpro setter rebuilds it.
        ''' </summary>
        Private ReadOnly pGn As New FlowLayoutPanel With {.Dock = DockStyle.Right, .Width = 96, .FlowDirection = FlowDirection.TopDown}
        Private ReadOnly oNum As New TouchPro.NumKey With {.Dock = DockStyle.Fill}
        Private _Kpro As ProcInfoClass.ProcInfo
        ''' <summary>
        ''' Kept so that function keys created later by the Kpro setter get the same target, and so
        ''' SetTop_Left can find the host window.
        ''' </summary>
        Private oObj As Control

        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.None
            Me.ShowInTaskbar = False
            Me.Size = New Size(360, 360)
            Me.BackColor = Color.Black
            Dim butClose As New Button With {.Text = "关闭", .Dock = DockStyle.Right, .Width = 70, .BackColor = Color.LightGray}
            ' Hide, not Close, so the instance and its target stay available for reuse.
            AddHandler butClose.Click, Sub(s As Object, e As EventArgs) Me.Hide()
            pTop.Controls.AddRange({labTitle, butClose})
            ' Docking runs from the last control added back to the first. pTop takes the top, pGn
            ' the right side, and oNum, added first, fills what is left.
            Me.Controls.AddRange({oNum, pGn, pTop})
            SetText("")
        End Sub

        Public Sub SetText(ByVal sText As String)
            ' An empty text gives the default title "数字键盘".
            labTitle.Text = If(sText = "", "数字键盘", sText)
        End Sub

        ''' <summary>键打到这个输入框.</summary>
        Public Sub SetObject(ByVal c As Control)
            ' Updates keys that already exist. Keys built later copy oObj, so SetObject and Kpro
            ' may be called in either order.
            oObj = c
            oNum.ObjMe = c
            For Each o As TouchPro.MicroLabel In pGn.Controls
                o.ObjMe = c
            Next
        End Sub

        ''' <summary>功能键表: 功能键的按键从这里取.</summary>
        Public Property Kpro As ProcInfoClass.ProcInfo
            Get
                Return _Kpro
            End Get
            Set(ByVal value As ProcInfoClass.ProcInfo)
                _Kpro = value
                ' Old keys are removed even when the new table is Nothing. In that case the panel
                ' stays empty.
                pGn.Controls.Clear()
                If value Is Nothing Then Exit Property
                ' Each pair is a button caption and a function id. A function with no key assigned
                ' gets no button; for example, if "QXXS" has no key, only three buttons appear.
                For Each a() As String In {({"数量", "XSBZ"}), ({"取消", "QXXS"}), ({"小计", "JZMORE"}), ({"现金", "XJJZ"})}
                    Dim sSend As String = value.GetKeySend(value.GetKeysById(a(1)))
                    If sSend = "" Then Continue For
                    ' Tag carries the key text found in the table for that function.
                    pGn.Controls.Add(New TouchPro.MicroLabel With {.Text = a(0), .Tag = sSend, .touchSendText = True, .ObjMe = oObj, .Size = New Size(88, 60),
                        .TextAlign = ContentAlignment.MiddleCenter, .BackColor = Color.SteelBlue, .oldColor = Color.SteelBlue, .ForeColor = Color.White,
                        .Font = FontBig, .BorderStyle = BorderStyle.FixedSingle})
                Next
            End Set
        End Property

        ''' <summary>放到输入框所在窗口里: "收" 右下角, "让" 左下角(让开右边的快捷销售).</summary>
        Public Sub SetTop_Left(ByVal sWhere As String)
            ' With no parent yet, the keypad takes the window of the input box as its parent. With
            ' no box or window, the next line exits.
            If Me.Parent Is Nothing AndAlso oObj IsNot Nothing AndAlso oObj.FindForm() IsNot Nothing Then Me.Parent = oObj.FindForm()
            If Me.Parent Is Nothing Then Exit Sub
            Dim oArea As Rectangle = Me.Parent.ClientRectangle
            ' Example: a parent client area of 800x600 and width 360 gives left 440, top 240 for
            ' "收", and left 0 for "让".
            Dim nLeft As Integer = If(sWhere = "让", oArea.Left, oArea.Right - Me.Width)
            ' Math.Max keeps the keypad at 0 or more when the parent is smaller than 360x360.
            Me.Location = New Point(Math.Max(0, nLeft), Math.Max(0, oArea.Bottom - Me.Height))
            Me.BringToFront()
        End Sub

        ''' <summary>显示或隐藏标题条(嵌在别的窗口里时不要).</summary>
        Public Sub SetPSet(ByVal bShow As Boolean)
            pTop.Visible = bShow
        End Sub

        ''' <summary>显示或隐藏功能键.</summary>
        Public Sub SetGnVisible(ByVal bShow As Boolean)
            pGn.Visible = bShow
        End Sub
    End Class
End Namespace
