' Builds a column of eight MenuItem entries, each with a fixed Id, near the right edge of the
' login form that owns it. On each ItemAfterSelected event, MoveSelector moves a Selector marker
' beside the chosen item and shows the item's text and Ms in a ProcMs panel. The marker and panel
' are created on the form at the first selection, kept in fields across selections, and disposed
' with the group. The form passed in must be a frmLogin, and AddProc fills the menu.
Imports System.Windows.Forms
Imports GroupTools

Public Class MenuItemClass
    ''' <summary>
    ''' Defaults to a fixed label so an entry whose text is never set still shows one; Image, Id and
    ''' Ms start as Nothing.
    ''' </summary>
    Private _Text As String = "示例软件公司"
    Private _Image As Image = Nothing
    Private _Ms As String
    Private _Id As String

    Public Property text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _Image
        End Get
        Set(ByVal value As Image)
            _Image = value
        End Set
    End Property

    Public Property Id() As String
        Get
            Return _Id
        End Get
        Set(ByVal value As String)
            _Id = value
        End Set
    End Property

    Public Property Ms() As String
        Get
            Return _Ms
        End Get
        Set(ByVal value As String)
            _Ms = value
        End Set
    End Property

    End Class
Public Class MainMenuGroup
    Dim oSelecter As Selector

    Dim _Form As frmLogin
    Dim _SelectImage As Image
    ''' <summary>
    ''' Places the group 20 px in from oForm's right edge: a 1024-wide form and a 300-wide group
    ''' give Left 704. The CType throws InvalidCastException for any other form type.
    ''' </summary>
    Public Sub New(ByVal oForm As System.Windows.Forms.Form, ByVal oImage As Image)

        ' 此调用是 Windows ® 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.Left = oForm.Width - Me.Width - 20
        Me.Top = 120
        _Form = CType(oForm, frmLogin)
        _SelectImage = oImage
    End Sub

    '获取本身的screen 尺寸
    Public Function GetScreenPoint() As Rectangle
        ' An unset Point is (0,0), the client origin, which PointToScreen maps to screen
        ' coordinates.
        Dim oPoint As Point
        oPoint = Me.PointToScreen(oPoint)
        Return (New Rectangle(oPoint, Me.Size))
    End Function

    ''' <summary>
    ''' Each entry gets a fresh MenuItemClass because MenuItem keeps the reference for ProcMs to
    ''' read. Reusing one instance would make every entry report the last text. Ms is never set, so
    ''' the panel body stays empty.
    ''' </summary>
    Public Sub AddProc()
        Dim iTop As Short = 0
        Dim oItemC As New MenuItemClass
        oItemC.text = "开始收款"
        oItemC.Id = "XS"
        Dim oItem As New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "进行日结改日期"
        oItemC.Id = "JZ"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "收款报表查询"
        oItemC.Id = "REPORT"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "收款员交班系统"
        oItemC.Id = "OUT"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "切换收款员"
        oItemC.Id = "LOGOUT"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "收款机参数设置"
        oItemC.Id = "PARA"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "自定义按键功能"
        oItemC.Id = "KEYPROC"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        oItemC = New MenuItemClass
        oItemC.text = "关机退出系统"
        oItemC.Id = "QUIT"
        oItem = New MenuItem(oItemC)
        Additem(oItem)
        ' Sizes the group to end 20 px below the last item added.
        Me.Height = oItem.Top + oItem.Height + 20
        SelectItem = Me.Controls(0)
    End Sub


    Dim oLabMs As ProcMs
    ''' <summary>
    ''' The marker and panel were added to the form's controls, not this group's, so they are
    ''' released here.
    ''' </summary>
    Private Sub MainMenuGroup_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        oSelecter.Dispose()
        oSelecter = Nothing
        oLabMs.Dispose()
        oLabMs = Nothing
    End Sub
    ''' <summary>
    ''' Creates the marker and panel on the first selection only; later selections reposition and
    ''' refill them.
    ''' </summary>
    Private Sub MoveSelector(ByVal sender As Object)
        If oSelecter Is Nothing Then
            oSelecter = New Selector
            oSelecter.BackgroundImage = _SelectImage
            _Form.Controls.Add(oSelecter)
        End If
        If oLabMs Is Nothing Then
            oLabMs = New ProcMs
            oLabMs.Left = 10
            oLabMs.Top = 120
            ' With Left 704 and a 768-high form, the panel is 624 wide and 628 high, filling the
            ' space left of the menu.
            oLabMs.Width = Me.Left - 80
            oLabMs.Height = _Form.Height - oLabMs.Top - 20
            _Form.Controls.Add(oLabMs)
        End If
        Dim oRect As New Rectangle
        oSelecter.Visible = True
        ' This is a late-bound call, so sender must expose GetScreenPoint; the CType below also
        ' requires a MenuItem.
        oRect = sender.GetScreenPoint

        ' The marker is a 50x50 square 55 px left of the item: an item at (400, 200) gives Left
        ' 345, Top 200.
        oRect.X = oRect.X - 50
        oRect.Width = 50
        oRect.Height = 50
        oSelecter.Left = oRect.X - 5
        oSelecter.Top = oRect.Y
        oSelecter.Width = oRect.Width
        oSelecter.Height = oRect.Height
        oLabMs.oMenuItem = CType(sender, MenuItem).oMenuItemClass
        oLabMs.ShowMs()
    End Sub

    Private Sub MainMenuGroup_ItemAfterSelected1(ByVal oldSender As Object, ByVal sender As Object) Handles MyBase.ItemAfterSelected
        MoveSelector(sender)
    End Sub
End Class
