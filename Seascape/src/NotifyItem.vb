''' <summary>
''' A list item control that shows one notification row and lets the user open or clear it. When the
''' base item raises E_SetValue, the title label takes the row's title. Presses on the label and
''' pictures are routed through the item's own mouse handlers, which show the click colour and then
''' restore the saved colour; MouseUpOver fires only when the release lands inside the item's screen
''' rectangle. The delete button removes the message from the local database, the cached table and
''' the server, then raises SeekOver. The show button fetches the full message from the server and
''' opens a window chosen by its target type.
''' </summary>
Public Class NotifyItem
    Inherits GroupPageBrower.GmItem
    Public Event MouseUpOver(ByVal oItem As NotifyItem)
    Public Event SeekOver()
    ''' <summary>
    ''' Background shown while a button is held down; OnMouseUp switches back to _OldColor.
    ''' </summary>
    Private _ClickColor As Color = Color.Red
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures BackColor before
    ''' InitializeComponent, and a designer colour is kept only if oldColor is assigned afterwards.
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
    Protected Overrides Sub OnMouseDown(e As System.Windows.Forms.MouseEventArgs)
        Me.BackColor = _ClickColor
        ' DoEvents lets the new colour paint before the base handler and its subscribers run.
        Application.DoEvents()
        MyBase.OnMouseDown(e)
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Without a parent the screen position cannot be computed, so the colour stays unchanged
        ' and no event is raised.
        If Me.Parent Is Nothing Then
            Exit Sub
        End If
        Me.BackColor = _OldColor
        Application.DoEvents()
        Try
            If Not Me.Parent Is Nothing Then
                ' Bounds is in parent coordinates, so converting its location gives the item's
                ' top-left on screen, comparable with MousePosition; at (10,20) in a parent whose
                ' client origin is at (300,400), that is (310,420), and a release at (350,430) on
                ' a 100×40 item raises MouseUpOver.
                Dim pt As Point = Me.Parent.PointToScreen(Me.Bounds.Location)
                Dim ptNow As Point = MousePosition
                If ptNow.X >= pt.X And ptNow.X <= pt.X + Me.Width And ptNow.Y >= pt.Y And ptNow.Y <= pt.Y + Me.Height Then
                    RaiseEvent MouseUpOver(Me)
                End If
            End If

            ' The base handler runs whether or not the pointer is inside, and a subscriber's
            ' exception goes to a message box.
            MyBase.OnMouseUp(e)
        Catch ex As Exception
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
    Public Sub New()
        ' 此调用是设计器所必需的。

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        InitializeComponent()
    End Sub
    Private Sub quickSaleItem_E_SetValue() Handles Me.E_SetValue
        lab_Title.Text = dRow("title").ToString
    End Sub
    ''' <summary>
    ''' Child controls take their own mouse events, so forwarding makes a press on them act like a
    ''' press on the item; OnMouseUp uses MousePosition, so the child-relative coordinates in e do
    ''' not matter.
    ''' </summary>
    Private Sub lab_longmc_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lab_Title.MouseDown, pic_Bottom.MouseDown, pic_Top.MouseDown
        Me.OnMouseDown(e)
    End Sub

    Private Sub lab_longmc_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lab_Title.MouseUp, pic_Bottom.MouseUp, pic_Top.MouseUp
        Me.OnMouseUp(e)
    End Sub

    Private Sub butt_Del_Click(sender As System.Object, e As System.EventArgs) Handles butt_Del.Click
        If dRow Is Nothing Then
            Exit Sub
        End If
        ' Button2, No, is the default, so pressing Enter does not clear the message.
        If MessageBox.Show("是否清除此消息??", "消息盒子", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim Id As String = dRow("id").ToString
        Dim userID As String = dRow("acceptuserid").ToString
        ' Doubled single quotes keep the values inside the quoted SQL literals.
        Dim sqlId As String = Id.Replace("'", "''")
        Dim sqlUserID As String = userID.Replace("'", "''")
        Try
            Tools.ShowVipForm("正在清除此消息...", "正在清除此消息...." + Id, "", False)
            PublicDim.Acc.RunSqlIud("delete from notifyaccept_w where id='" + sqlId + "'")
            If Not PublicDim.XsSet.notifyAccept_WTab Is Nothing Then
                Dim rows() As DataRow = PublicDim.XsSet.notifyAccept_WTab.Select("id='" + sqlId + "'")
                For Each r As DataRow In rows
                    r.Delete()
                Next
                ' AcceptChanges removes the deleted rows from the table instead of keeping them in
                ' the Deleted state.
                PublicDim.XsSet.notifyAccept_WTab.AcceptChanges()
            End If
            Dim oWcf As New GetWcfDataSet.AccWcfData(PublicDim.XsUse.Para.WcfSetupFile)
            oWcf.RunSql("exec deletenotifyaccept_w '" + sqlUserID + "','" + sqlId + "',''")
            ' Raised only after the database, cache and server steps all succeed.
            RaiseEvent SeekOver()
        Catch ex As Exception
            smartOneLight.Tools.WriteError(ex, "")
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ' Finally repeats the progress call with True even when a step above throws.
            Tools.ShowVipForm("正在清除此消息...", "正在清除此消息...." + Id, "", True)
        End Try
    End Sub

    Private Sub butt_Show_Click(sender As System.Object, e As System.EventArgs) Handles butt_Show.Click
        If dRow Is Nothing Then
            Exit Sub
        End If
        Dim Id As String = dRow("id").ToString
        Try
            Tools.ShowVipForm("显示详细...", "正在打开服务器的消息...." + Id, "", False)
            Dim oWcf As New GetWcfDataSet.AccWcfData(PublicDim.XsUse.Para.WcfSetupFile)
            ' The server returns the table compressed; only its first row is used.
            Dim zip() As Byte = oWcf.GetZipDataTable("select  * from notifymessage where id='" + Id.Replace("'", "''") + "'")
            Dim dTab As DataTable = ZipDbClass.DSClass.UnZipDataTable(zip)
            If dTab.Rows.Count <= 0 Then
                ' Leaving from inside Try still runs the Finally block.
                Exit Sub
            End If
            showInfo(dTab.Rows(0))
        Catch ex As Exception
            smartOneLight.Tools.WriteError(ex, "")
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            Tools.ShowVipForm("显示详细...", "正在打开服务器的消息...." + Id, "", True)
        End Try
    End Sub
    Private Sub showInfo(ByVal dShowRow As DataRow)
        If dShowRow Is Nothing Then
            Exit Sub
        End If
        Dim targetType As String = ""
        Dim title As String = ""
        Dim ms As String = ""
        Dim Id As String = ""
        Try
            targetType = dShowRow("targettype").ToString
            title = dShowRow("title").ToString
            ms = dShowRow("ms").ToString
            Id = dShowRow("id").ToString
            ' UCase makes the English aliases case-insensitive; any other target type shows
            ' nothing.
            Select Case UCase(targetType)
                Case "URL", "WEB", "网页", "网址", "网站"
                    Dim oWeb As New frmWebBrow
                    oWeb.sHtmlFile = Tools.replPara(ms)
                    oWeb.setTitle(title)
                    oWeb.WindowState = FormWindowState.Maximized
                    oWeb.ShowDialog()
                Case "MSG", "文本", "TXT", "TEXT", "STR", "STRING", "字符串"
                    If My.Computer.FileSystem.DirectoryExists(PublicDim.AppPath + "\Message") Then
                        My.Computer.FileSystem.DeleteDirectory(PublicDim.AppPath + "\Message", FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Else
                        My.Computer.FileSystem.CreateDirectory(PublicDim.AppPath + "\Message")
                    End If
                    Dim ofrm As New frmshowNotifyText
                    ofrm.setTitle(title, Tools.replPara(ms))
                    ofrm.WindowState = FormWindowState.Maximized
                    ofrm.ShowDialog()
            End Select
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        End Try

    End Sub
End Class
