''' <summary>
''' Lets the user pick a customer requirement from a two-level list and hands back its name. On
''' load, LoadData reads two result sets from zspUser: two-character group codes go to PC and
''' four-character detail codes go to PCMX. Choosing a group filters the detail view to codes
''' starting with that group's code. Clicking a detail row stores its mc in sKwMs, sets DialogResult
''' to OK and closes, so callers should read sKwMs only after an OK result.
''' </summary>
Public Class frm_Select_KW
    ''' <summary>
    ''' Stays empty unless a detail row is chosen.
    ''' </summary>
    Public sKwMs As String = ""
    Dim dKwSet As DataSet
    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Close()
    End Sub

    Private Sub frmQuickSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes without setting DialogResult to OK, so no selection is returned.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Close()
        End If
        If e.KeyChar = "+" Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmQuickSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadData()
    End Sub
    Private Sub LoadData()
        Dim sSql As String = ""
        Try
            ' Without the table the form shows a message and closes before any query runs.
            If Not Acc.CheckTableExist("zspUser") Then
                ShowVipFormFix("顾客需求", "您的收款机中没有【顾客需求】的数据集,请在服务器上设置", "", False)
                Close()
                Exit Sub
            End If
            sSql = "select  flno ,mc from zspUser where bz='ZSP' and userid='C_Require' and length(flno)=2;"
            sSql = sSql + "select  flno, mc from zspUser where bz='ZSP' and userid='C_Require' and length(flno)=4;"
            ShowVipForm("顾客需求", "正在加载数据...", "", False)
            ' The two semicolon-separated queries fill tables in the order named, Kw0 then Kw1.
            dKwSet = Acc.getDataSet(sSql, "Kw0,kw1".Split(","c))
            If dKwSet Is Nothing Then Return
            PC.Init(True)
            PC.Filter.FilterFields = "*"
            PC.DataSource = dKwSet.Tables("Kw0").DefaultView
            PC.MoveRow(0)
            PCMX.Init(True)
            PCMX.Filter.FilterFields = "*"
            PCMX.DataSource = dKwSet.Tables("Kw1").DefaultView
            PCMX.MoveRow(0)
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ' Runs on every exit from the Try block, including the early Return when no data set
            ' comes back.
            ShowVipForm("快速查询商品", "正在加载数据...", "", True)
        End Try
    End Sub
    ''' <summary>
    ''' Arrow keys move one item and page keys one page, only in the group list.
    ''' </summary>
    Private Sub text_Sr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            PC.MovePrev()
            e.Handled = True
        End If
        If e.KeyCode = Keys.Down Then
            PC.MoveNext()
            e.Handled = True
        End If
        If e.KeyCode = Keys.PageUp Then
            PC.MovePrevPage()
            e.Handled = True
        End If
        If e.KeyCode = Keys.PageDown Then
            PC.MoveNextPage()
            e.Handled = True
        End If
    End Sub
    Private Sub SetKw()
        Dim dRow As DataRow = PCMX.getSelectDataRow()
        If dRow Is Nothing Then Exit Sub
        ' Set before Close so the caller sees OK.
        DialogResult = Windows.Forms.DialogResult.OK
        sKwMs = dRow("mc").ToString()
        Close()
    End Sub
    Private Sub PC_e_ItemSelectOK(ByVal oControl As GroupPageBrower.GmItem) Handles PC.e_ItemSelectOK
        Dim sFlno As String = oControl.dRow.Item("flno").ToString
        ' For example, group "01" keeps detail code "0103"; quotes are doubled for the filter
        ' syntax.
        dKwSet.Tables("kw1").DefaultView.RowFilter = "substring(Flno,1,2)='" & sFlno.Replace("'", "''") & "'"
        PCMX.DataSource = dKwSet.Tables("Kw1").DefaultView
        PCMX.ReLoadDataSource()
    End Sub

    Private Sub PCMX_e_ItemClick(ByVal oControl As GroupPageBrower.GmItem, ByVal oSender As System.Windows.Forms.Control) Handles PCMX.e_ItemClick
        SetKw()
    End Sub

End Class
