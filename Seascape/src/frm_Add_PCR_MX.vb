''' <summary>
''' Lets the user look up a product by the code typed or scanned into text_Sr, shows its details,
''' and submits it with the quantity in text_Sl as one line of the label request identified by p_Pid
''' and p_Ny. Seek_Sp queries the local database, and butt_Seek_Click copies the chosen row into the
''' read-only fields. Add_PCR_MX then sends text_Spno to the remote service and clears the form on
''' success. is_Op records that at least one submission succeeded, so that Quit can return
''' DialogResult.OK.
''' </summary>
Public Class frm_Add_PCR_MX
    ''' <summary>
    ''' Set by the caller before the form is shown, and sent as the pid and xsny values of each
    ''' submission.
    ''' </summary>
    Public p_Pid As String = ""
    Public p_Ny As String = ""
    ''' <summary>
    ''' Becomes True after a successful submission and is never reset, so Quit reports OK even if
    ''' later submissions fail.
    ''' </summary>
    Public is_Op As Boolean = False
    Private Sub butt_Quit_Click(sender As System.Object, e As System.EventArgs) Handles butt_Quit.Click
        If is_Op Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub butt_Seek_Click(sender As Object, e As EventArgs) Handles butt_Seek.Click
        Dim MyRow As DataRow = Me.Seek_Sp()
        If MyRow Is Nothing Then
            Me.set_Focus()
            Return
        End If
        ' Clearing the search box means the next scan starts from empty, while the found product
        ' stays displayed.
        Me.text_Sr.Text = ""

        Me.text_Spno.Text = MyRow("spno").ToString
        Me.text_spgg.Text = MyRow("spgg").ToString
        Me.text_dw.Text = MyRow("dw").ToString
        Me.text_longmc.Text = MyRow("longmc").ToString
        Me.text_bz.Text = MyRow("bz").ToString
        Me.text_lsj.Text = MyRow("lsj").ToString
        Me.set_Focus()
    End Sub

    Private Sub set_Focus()
        Me.text_Sr.SelectAll()
        Me.text_Sr.Focus()
    End Sub
    Private Sub Clear()
        Me.text_Sr.Text = ""
        Me.text_Spno.Text = ""
        Me.text_spgg.Text = ""
        Me.text_dw.Text = ""
        Me.text_longmc.Text = ""
        Me.text_bz.Text = ""
        Me.text_lsj.Text = ""
        Me.set_Focus()
    End Sub
    ''' <summary>
    ''' Runs four queries in one batch and returns the first row found, or Nothing when the input is
    ''' blank or nothing matches.
    ''' </summary>
    Private Function Seek_Sp() As DataRow
        Dim ssql As String = ""
        Dim mBzTm As String = Me.text_Sr.Text.Trim
        If mBzTm = "" Then Me.text_Sr.Focus() : Return Nothing
        ' The result is used only as the spno key in the fourth query.
        Dim ShortPluNo As String = "" : ShortPluNo = smartOneLight.Tools.AutoBh(mBzTm, "0", 8)
        PublicDim.Acc.SetMode(IAccSqliteInterFace.E_SetMode.Normal)
        ssql = ""
        ' The substr term compares the last six characters of bz, so for bz 6901234567890 (length
        ' 13) it takes characters 8 to 13, 567890, which lets a short code match a full barcode.
        ssql &= "select * from {table} where (bz='{sr}' or substr(bz,length(bz)-5,6)='{sr}') and no1='{no1}' limit 0,1;"
        ssql &= "select * from tmz where bz='{sr}' or substr(bz,length(bz)-5,6)='{sr}' limit 0,1;"
        ' Resolves the code through tmz to a spno, then reads that product from the product table.
        ssql &= "select * from {table} where spno=(select  spno from tmz where bz='{sr}' or substr(bz,length(bz)-5,6)='{sr}' limit 0,1) and no1='{no1}' limit 0,1;"
        ssql &= "select * from {table} where spno='{spno}'  and no1='{no1}' limit 0,1"
        ssql = Replace(ssql, "{table}", PublicDim.XsUse.Para.SpTableName)
        ssql = Replace(ssql, "{sr}", Replace(mBzTm, "'", "''"))
        ssql = Replace(ssql, "{spno}", Replace(ShortPluNo, "'", "''"))
        ssql = Replace(ssql, "{no1}", PublicDim.XsUse.Para.Scno.Value)
        ' The four result tables are named in query order: bz, tmz, tmzspno, spno.
        Dim MyDs As DataSet = PublicDim.Acc.getDataSet(ssql, {"bz", "tmz", "tmzspno", "spno"})
        If MyDs.Tables("bz").Rows.Count <= 0 And MyDs.Tables("tmzspno").Rows.Count <= 0 And MyDs.Tables("spno").Rows.Count <= 0 Then
            Return Nothing
        Else
            ' Priority is a direct bz match, then a spno match, then a tmz lookup; the tmz table
            ' itself is never returned.
            If MyDs.Tables("BZ").Rows.Count > 0 Then
                Return MyDs.Tables("bz").Rows.Item(0)
            ElseIf MyDs.Tables("spno").Rows.Count > 0 Then
                Return MyDs.Tables("spno").Rows.Item(0)
            ElseIf MyDs.Tables("tmzspno").Rows.Count > 0 Then
                Return MyDs.Tables("tmzspno").Rows.Item(0)
            Else
                Return Nothing
            End If
        End If
    End Function

    Private Sub text_Sr_KeyPress(sender As Object, e As KeyPressEventArgs) Handles text_Sr.KeyPress
        ' Enter searches, "+" submits and Esc closes without setting DialogResult.
        If e.KeyChar = vbCr Then
            e.Handled = True
            Me.butt_Seek_Click(Nothing, Nothing)
        End If
        If e.KeyChar = "+" Then
            e.Handled = True
            Me.butt_Add_Click(Nothing, Nothing)
        End If
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub


    Private Sub frm_Add_PCR_MX_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Clear()

    End Sub


    Private Sub butt_Add_Click(sender As Object, e As EventArgs) Handles butt_Add.Click
        Me.Add_PCR_MX()
    End Sub
    Private Sub Add_PCR_MX()
        ' Nothing can be submitted until a search has filled text_Spno.
        If Me.text_Spno.Text.Trim = "" Then Me.text_Sr.SelectAll() : Me.text_Sr.Focus() : Return
        Dim mSpno As String = Me.text_Spno.Text.Trim
        Dim Sl As Integer = 1
        ' The request is a comma-separated key=value string, and the quantity is passed exactly as
        ' typed.
        Dim mystr As String = "xsny=" & Me.p_Ny & ",pid=" & Me.p_Pid & ",spno=" & mSpno & ",sl=" & Me.text_Sl.Text
        Dim MyCs As New GetWcfDataSet.AccWcfData(PublicDim.XsUse.Para.WcfSetupFile)
        Dim MyRet As String = ""
        Dim RetBy() As Byte
        Dim MyRetClass As smartOneLight.r_class
        PublicDim.XsUse.DisplayText = "正在进行【正在提交商品】..."
        Try
            mystr &= ",skj=" & PublicDim.XsUse.Skj & ",sky=" & PublicDim.XsUse.Sky & ",cdate=" & Format(Date.Now, "yyyy-MM-dd") & ",ctime=" & Format(Date.Now, "HH:mm:ss")
            Tools.ShowVipForm("【标签申请单】", "正在提交商品...", "", False)
            RetBy = MyCs.GetSeekZVip("标价签申请单.ADD_SP_MX", PublicDim.XsUse.Sc, PublicDim.XsUse.Jqh, PublicDim.XsUse.Sky, "标价签申请单", mystr)
            Tools.ShowVipForm("【标签申请单】", "正在提交商品...", "", True)
            If RetBy Is Nothing Then
                Tools.ShowVipFormFix("【标签申请单】", "请求【提交商品】出现网络问题,请稍后再试.", "", False)
                Me.set_Focus()
                Return
            End If
            ' A null reply, an object that fails to deserialize and a non-OK r_code each show a
            ' message and keep the form open for another try.
            MyRetClass = ZipDbClass.DSClass.BytesToObject_NoZip(RetBy)
            If MyRetClass Is Nothing Then
                Tools.ShowVipFormFix("【标签申请单】", "服务器返回【R_Class】is Nothing" & vbCrLf & "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf & "请稍后再试!", "", False)
                Me.set_Focus()
                Return
            End If
            If MyRetClass.r_code <> "OK" Then
                Tools.ShowVipFormFix("【标签申请单】", MyRetClass.r_msg, "", False)
                PublicDim.XsUse.DisplayText = MyRetClass.r_msg
                Me.set_Focus()
                Return
            End If
            Me.is_Op = True
            Me.Clear()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            Me.Close()
        Finally
            ' Runs on every path, including the early returns, so the status text never stays on
            ' the "submitting" message.
            PublicDim.XsUse.DisplayText = "显示【标签申请单】"
            RetBy = Nothing
            MyRetClass = Nothing
        End Try
    End Sub

    Private Sub MicroLabel2_Click(sender As Object, e As EventArgs) Handles MicroLabel2.Click
        ' Val yields 0 for non-numeric text, so this turns such text into 1.
        Me.text_Sl.Text = (Val(Me.text_Sl.Text) + 1)
        Me.text_Sl.Focus()
        text_Sl.SelectAll()
    End Sub

    Private Sub butt_Jian_Click(sender As Object, e As EventArgs) Handles butt_Jian.Click
        ' Stops decrementing at 1, so the minus button never produces a quantity below 1.
        If Val(Me.text_Sl.Text) <= 1 Then Return
        Me.text_Sl.Text = (Val(Me.text_Sl.Text) - 1)
        Me.text_Sl.Focus()
        text_Sl.SelectAll()
    End Sub
End Class
