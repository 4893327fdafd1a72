''' <summary>
''' Form that shows the rows of the notifyaccept_W table in the PC paging control, and closes with
''' the quit button or Escape. LoadData runs when the form loads and again whenever a NotifyItem in
''' QL raises SeekOver. Each run queries the whole table again and rebinds PC at its first row. A
''' busy form is shown around the query and hidden in Finally, so it closes even when the query
''' throws.
''' </summary>
Public Class frmShowNotify
    Public sSpno As String = ""
    ''' <summary>
    ''' Holds the latest query result and is replaced on every load. PC is bound to its DefaultView.
    ''' </summary>
    Dim dSpTab As System.Data.DataTable


    Private Sub butt_Quit_Click(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) _
                             Handles butt_Quit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and a typed plus sign is marked handled so it is swallowed.
    ''' </summary>
    Private Sub frmQuickSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
        If CStr(e.KeyChar) = "+" Then e.Handled = True
    End Sub

    Private Sub frmQuickSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Private Sub LoadData()
        Dim sCmd As String = ""
        Dim ObjItem As NotifyItem
        Try
            sCmd = "select * from notifyaccept_W "
            Seascape.Tools.ShowVipForm("正在查询消息商品", "正在加载数据...", "", False)
            dSpTab = PublicDim.Acc.GetDataTable(sCmd, "Table")
            ' A null table ends the load early and leaves PC as it was. Finally still hides the
            ' busy form.
            If dSpTab Is Nothing Then Exit Sub
            PC.Init(True)
            PC.Filter.FilterFields = "*"
            PC.DataSource = dSpTab.DefaultView
            PC.MoveRow(0)
            ' Every control in QL must be a NotifyItem, or the loop cast throws and goes to the
            ' Catch. Removing the handler before adding it keeps one subscription per item across
            ' repeated loads.
            For Each ObjItem In QL.Controls
                RemoveHandler ObjItem.SeekOver, AddressOf seekover
                AddHandler ObjItem.SeekOver, AddressOf seekover
            Next
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            Tools.ShowVipForm("正在查询消息商品", "正在加载数据...", "", True)
        End Try

    End Sub
    Private Sub seekover()
        LoadData()
    End Sub


    ''' <summary>
    ''' Up and Down move PC by one row. PageDown advances a whole page.
    ''' </summary>
    Private Sub text_Sr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            PC.MovePrev()
            e.Handled = True
        End If
        If e.KeyCode = Keys.Down Then
            PC.MoveNext()
            e.Handled = True
        End If
        If e.KeyCode = Keys.PageUp Then
            PC.MovePrev()
            e.Handled = True
        End If
        If e.KeyCode = Keys.PageDown Then
            PC.MoveNextPage()
            e.Handled = True
        End If
    End Sub

    Private Sub text_Sr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub


    Private Sub PC_e_ItemClick(ByVal oControl As GroupPageBrower.GmItem, ByVal oSender As System.Windows.Forms.Control) Handles PC.e_ItemClick

    End Sub
End Class
