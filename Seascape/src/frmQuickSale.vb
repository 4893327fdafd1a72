Public Class frmQuickSale
  ''' <summary>
  ''' Selected product code, read by the caller after the form closes. It stays as it was unless a
  ''' row is picked, and it gets a "P:" prefix when the pick came from a control whose parent Tag is
  ''' "称重".
  ''' </summary>
  Public sSpno As String = ""
  Private dSpTab As DataTable
  Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
    Me.Close()
  End Sub

  Private Sub frmQuickSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    ' Chr(27) is Escape. It closes the form without setting DialogResult or touching sSpno.
    If e.KeyChar = Chr(27) Then
      e.Handled = True
      Me.Close()
    End If

    ' Pressing "+" picks the current row as a normal, non-weighed item.
    If e.KeyChar = "+" Then
      e.Handled = True
      Call SelectSpno(False)
    End If
  End Sub

  Private Sub frmQuickSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    CB.ObjMe = text_Sr
    Call LoadData()
  End Sub

  Private Sub LoadData()
    Dim sSql As String = ""
    Try
      ' The SQL depends on app version and database type. The AcessDb branches take one category
      ' name with "limit 0,1" and the others with "top 1". Rows with ifxs = 'N' are always
      ' excluded.
      If meVer = XsClass.XsSetInfo.AppVer.快客户端 Then
        If myDbType = DbFactory.DbFactory.DbType.AcessDb Then
          sSql = "select spno,longmc,bz,spgg,dw,bzbz1,mrcs,lsj,flno,(select  mc from zsp where zsp0.flno=zsp.flno limit 0,1) as flnomc  from zsp0 where ifxs<>'N' order by spno"
        Else
          sSql = "select spno,longmc,bz,spgg,dw,bzbz1,mrcs,lsj,flno,(select  top 1 mc from zsp where zsp0.flno=zsp.flno  ) as flnomc  from zsp0 where ifxs<>'N' order by spno"
        End If
      Else
        ' The source table is SC0 filtered by no1, or Zsp0 when XsUse.Sc is "ALL_" in any case.
        ' The {0} placeholders are filled by String.Format at the end of this branch. Single
        ' quotes are doubled so the literal stays intact, e.g. O'B becomes O''B.
        Dim sScTable As String = " SC0 "
        If UCase(XsUse.Sc) = "ALL_" Then
          sScTable = " Zsp0 "
        End If
        If myDbType = DbFactory.DbFactory.DbType.AcessDb Then
          sSql = "select spno,longmc,bz,spgg,dw,bzbz1,mrcs,lsj,flno,(select  mc from zsp where {0}.flno=zsp.flno limit 0,1) as flnomc  from {0} where no1='" & Replace(XsUse.Para.Scno.Value, "'", "''") & "' and ifxs<>'N'  order by spno"
        Else
          sSql = "select spno,longmc,bz,spgg,dw,bzbz1,mrcs,lsj,flno,(select  top 1 mc from zsp where {0}.flno=zsp.flno  ) as flnomc  from {0} where no1='" & Replace(XsUse.Para.Scno.Value, "'", "''") & "' and ifxs<>'N' Order by spno"
        End If
        sSql = String.Format(sSql, sScTable)
      End If
      ' Called with False before loading and with True in Finally. The second call runs even after
      ' an exception or the Exit Sub below.
      Call ShowVipForm("快速查询商品", "正在加载数据...", "", False)
      dSpTab = Acc.GetDataTable(sSql, "Table")
      ' On Nothing the form stays empty, and both TextChanged handlers then skip filtering.
      If dSpTab Is Nothing Then
        Exit Sub
      End If
      Me.PC.Init(True)
      ' "*" goes with FilterString, set from text_Sr. "lsj" goes with FilterString2, set from
      ' text_Lsj.
      Me.PC.Filter.FilterFields = "*"
      Me.PC.Filter.FilterFields2 = "lsj"
      Me.PC.DataSource = dSpTab.DefaultView
      Me.PC.MoveRow(0)
    Catch ex As Exception
      smartOneLight.Tools.ShowErr(ex, "")
    Finally
      Call ShowVipForm("快速查询商品", "正在加载数据...", "", True)
    End Try
  End Sub

  Private Sub text_Sr_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_Sr.GotFocus
    CB.ObjMe = text_Sr
  End Sub
  Private Sub text_Lsj_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles text_Lsj.GotFocus
    CB.ObjMe = text_Lsj
  End Sub

  ''' <summary>
  ''' Shared by both text boxes, so row navigation works while typing in either one.
  ''' </summary>
  Private Sub text_Sr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles text_Sr.KeyDown, text_Lsj.KeyDown
    If e.KeyCode = Keys.Up Then
      PC.MovePrev()
      e.Handled = True 'true 不出现提示音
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

  Private Sub text_Sr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles text_Sr.KeyPress, text_Lsj.KeyPress
  End Sub

  ''' <summary>
  ''' Weighed mode is used only when the clicked control's parent Tag equals "称重". Each nested check
  ''' stops a Nothing from breaking the chain.
  ''' </summary>
  Private Sub PC_e_ItemClick(ByVal oControl As GroupPageBrower.GmItem, ByVal oSender As System.Windows.Forms.Control) Handles PC.e_ItemClick
    Dim bcz As Boolean = False
    If oSender IsNot Nothing Then
      If oSender.Parent IsNot Nothing Then
        If oSender.Parent.Tag IsNot Nothing Then
          If oSender.Parent.Tag = "称重" Then
            bcz = True
          End If
        End If
      End If
    End If
    Call SelectSpno(bcz)
  End Sub

  Private Sub SelectSpno(ByVal dCz As Boolean)
    ' With no selected row nothing happens, and the form stays open.
    Dim dRow As DataRow = PC.getSelectDataRow
    If dRow Is Nothing Then
      Exit Sub
    End If
    ' DialogResult is set before Close so a ShowDialog caller sees OK. For example, code "1002"
    ' becomes "P:1002" in weighed mode.
    Me.DialogResult = Windows.Forms.DialogResult.OK
    sSpno = dRow("spno").ToString
    If dCz = True Then
      sSpno = "P:" & sSpno
    End If
    Me.Close()
  End Sub

  Private Sub text_Sr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_Sr.TextChanged
    If dSpTab Is Nothing Then
      Exit Sub
    End If
    ' Each change re-filters the rows and jumps back to the first row.
    Me.PC.FilterString = text_Sr.Text
    PC.MoveRow(0)
  End Sub

  Private Sub butt_Sale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Sale.Click
    SelectSpno(False)
  End Sub


  Private Sub text_Lsj_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles text_Lsj.TextChanged
    If dSpTab Is Nothing Then
      Exit Sub
    End If
    Me.PC.FilterString2 = text_Lsj.Text
    PC.MoveRow(0)
  End Sub


  Private Sub butt_del_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_del_2.Click
    Dim iValue As Double
    ' Non-numeric text is ignored. The result is rounded to 2 decimals, e.g. 5.25 halves to 2.625,
    ' which rounds to even as 2.62. Setting the text fires text_Lsj_TextChanged and re-filters the
    ' rows.
    If Not IsNumeric(text_Lsj.Text) Then
      Exit Sub
    End If
    iValue = Val(text_Lsj.Text)
    iValue = iValue / 2
    text_Lsj.Text = System.Math.Round(iValue, 2)
    text_Lsj.SelectAll()
    text_Lsj.Focus()
  End Sub


  Private Sub butt_Add_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Add_2.Click
    Dim iValue As Double
    If Not IsNumeric(text_Lsj.Text) Then
      Exit Sub
    End If
    iValue = Val(text_Lsj.Text)
    ' Doubling is not rounded, e.g. 3.5 becomes "7".
    iValue = iValue * 2
    text_Lsj.Text = iValue
    text_Lsj.SelectAll()
    text_Lsj.Focus()
  End Sub


  Private Sub butt_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Clear.Click
    ' Clearing both boxes fires both TextChanged handlers, which resets both filters.
    text_Sr.Text = ""
    text_Lsj.Text = ""
  End Sub

End Class
