''' <summary>
''' Shows one MenuItemClass as a label and an optional picture, hidden when Image is Nothing. It
''' keeps the object for ProcMs and reports its screen rectangle for marker placement.
''' </summary>
Public Class MenuItem
    Public oMenuItemClass As MenuItemClass
    Sub New(ByVal oMIC As MenuItemClass)
        ' 此调用是 Windows ® 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        oMenuItemClass = oMIC
        labSm.Text = oMIC.text
        PicShow.Image = oMIC.Image
        If oMIC.Image Is Nothing Then
            PicShow.Visible = False
        End If
    End Sub
    '获取本身的screen 尺寸
    Public Function GetScreenPoint() As Rectangle
        Dim oPoint As Point
        oPoint = Me.PointToScreen(oPoint)
        Return (New Rectangle(oPoint, Me.Size))
    End Function
End Class
