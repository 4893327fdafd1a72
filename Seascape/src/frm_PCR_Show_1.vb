' Shows the detail rows of one label application, identified by p_Ny and p_Pid, in the PC browser
' control, and lets the user add or delete rows. Each server call goes through GetSeekZVip with a
' comma-separated key=value argument string, and the reply is deserialized into an r_class whose
' r_code must be "OK". Init_Data loads the rows into dMX_Tab and binds them, and it runs again
' after every successful add or delete. is_op records that something changed, so closing the form
' returns DialogResult.OK to the caller.
Imports Seascape.PublicDim
Imports smartOneLight.Tools.GetMsg
Public Class frm_PCR_Show_1
    ''' <summary>
    ''' Holds a copy of the first table returned by the server; it stays Nothing until a load
    ''' succeeds.
    ''' </summary>
    Dim dMX_Tab As DataTable = Nothing
    Property Theme As String = "主题"
    ''' <summary>
    ''' Set after any successful add or delete; butt_Quit_Click turns it into DialogResult.OK.
    ''' </summary>
    Public is_op As Boolean = False
    Public p_Pid As String = ""
    Public p_Ny As String = ""

    ''' <summary>
    ''' Returns "OK" only when the reply arrived, deserialized, and carried r_code "OK". Any failure
    ''' shows a message, closes the form and returns "ERR", leaving dMX_Tab as it was.
    ''' </summary>
    Function show_PCR_Mx() As String
        Dim WcfS As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
        Dim ErrStr As String = ""
        Dim p_args As String = ""
        Dim RButeData() As Byte
        Dim RClassData As smartOneLight.r_class
        XsUse.DisplayText = "正在进行【正在获得标签申请单明细】..."
        Try
            ' With p_Ny "A" and p_Pid "7", this gives
            ' "xsny=A,skj=…,sky=…,cdate=yyyy-MM-dd,ctime=HH:mm:ss,pid=7", with the current date
            ' and time filled in.
            p_args = "xsny=" & p_Ny & ",skj=" & XsUse.Skj & ",sky=" & XsUse.Sky _
                            & ",cdate=" & Format(Now, "yyyy-MM-dd") & ",ctime=" & Format(Now, "HH:mm:ss")
            p_args = p_args & ",pid=" & p_Pid
            ' The False/True pair shows the progress form before the call and clears it
            ' afterwards.
            Tools.ShowVipForm("【标签申请单】", "正在获得标签申请单明细...", "", False)
            RButeData = WcfS.GetSeekZVip("标价签申请单.GET_PCR_MX", XsUse.Sc, XsUse.Jqh, XsUse.Sky, "标价签申请单", p_args)
            Tools.ShowVipForm("【标签申请单】", "正在获得标签申请单明细...", "", True)
            If RButeData Is Nothing Then
                Tools.ShowVipFormFix("【标签申请单】", "请求【正在获得标签申请单明细】出现网络问题,请稍后再试.", "", False)
                Me.Close()
                Return "ERR"
            End If
            RClassData = ZipDbClass.DSClass.BytesToObject_NoZip(RButeData)
            If RClassData Is Nothing Then
                Tools.ShowVipFormFix("【正在获得标签申请单明细】", "服务器返回【R_Class】is Nothing" & vbNewLine & _
                               "可能因网络故障,堵塞,或服务器问题造成." & vbNewLine & "请稍后再试!", "", False)
                Me.Close()
                Return "ERR"
            End If
            If RClassData.r_code <> "OK" Then
                Tools.ShowVipFormFix("【正在获得标签申请单明细】", RClassData.r_msg, "", False)
                XsUse.DisplayText = RClassData.r_msg
                Me.Close()
                Return "ERR"
            End If
            ' Copy detaches the table from the reply, so the reply can be released in Finally.
            dMX_Tab = RClassData.tag_DataSet.Tables(0).Copy

            Return "OK"
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            Me.Close()
            Return "ERR"
        Finally
            ' Runs on every path, so the status text is restored even after an error or a server
            ' message.
            XsUse.DisplayText = "显示【标签申请单】"
            RButeData = Nothing
            RClassData = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same request and check sequence as show_PCR_Mx, but it calls DELETE_PCR_ONE for the whole
    ''' application given by sNy and sPid and loads no data. On failure it also closes the form.
    ''' </summary>
    Function Delete_Server_PCR_Info(ByVal sNy As String, ByVal sPid As String) As String
        Dim WcfS As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
        Dim ErrStr As String = ""
        Dim p_args As String = ""
        Dim RButeData() As Byte
        Dim RClassData As smartOneLight.r_class
        XsUse.DisplayText = "正在进行【正在提交删除】..."
        Try
            p_args = "xsny=" & sNy & ",skj=" & XsUse.Skj & ",sky=" & XsUse.Sky _
                            & ",cdate=" & Format(Now, "yyyy-MM-dd") & ",ctime=" & Format(Now, "HH:mm:ss")
            p_args = p_args & ",pid=" & sPid
            Tools.ShowVipForm("【删除申请单】", "正在提交删除...", "", False)
            RButeData = WcfS.GetSeekZVip("标价签申请单.DELETE_PCR_ONE", XsUse.Sc, XsUse.Jqh, XsUse.Sky, "标价签申请单", p_args)
            Tools.ShowVipForm("【删除申请单】", "正在获得标签申请单...", "", True)
            If RButeData Is Nothing Then
                Tools.ShowVipFormFix("【删除申请单】", "请求【正在提交删除...】出现网络问题,请稍后再试.", "", False)
                Me.Close()
                Return "ERR"
            End If
            RClassData = ZipDbClass.DSClass.BytesToObject_NoZip(RButeData)
            If RClassData Is Nothing Then
                Tools.ShowVipFormFix("【删除申请单】", "服务器返回【R_Class】is Nothing" & vbNewLine & _
                               "可能因网络故障,堵塞,或服务器问题造成." & vbNewLine & "请稍后再试!", "", False)
                Me.Close()
                Return "ERR"
            End If
            If RClassData.r_code <> "OK" Then
                Tools.ShowVipFormFix("【删除申请单】", RClassData.r_msg, "", False)
                XsUse.DisplayText = RClassData.r_msg
                Me.Close()
                Return "ERR"
            End If
            Return "OK"
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            Me.Close()
            Return "ERR"
        Finally
            RButeData = Nothing
            RClassData = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Loads the data, then rebinds the browser and selects the first row. Binding is skipped only
    ''' if no load has ever succeeded.
    ''' </summary>
    Private Sub Init_Data()
        Me.show_PCR_Mx()
        Application.DoEvents()
        If dMX_Tab Is Nothing Then Exit Sub
        ' The browser is reinitialised before the new DataSource is set, so each reload starts
        ' from a fresh state.
        Me.PC.Init(True)
        Me.PC.Filter.FilterFields = "*"
        Me.PC.DataSource = dMX_Tab.DefaultView
        Me.PC.MoveRow(0)

    End Sub

    ''' <summary>
    ''' Escape, Add, Multiply and Subtract are marked handled before their actions run; the
    ''' navigation keys pass through unhandled.
    ''' </summary>
    Private Sub frm_Take_Away_Show_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            butt_Quit_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Down Then
            Me.PC.MoveNext()
        End If
        If e.KeyCode = Keys.Up Then
            Me.PC.MovePrev()
        End If
        If e.KeyCode = Keys.PageDown Then
            Me.PC.MoveNextPage()
        End If
        If e.KeyCode = Keys.PageUp Then
            Me.PC.MovePrevPage()
        End If
        ' Add and Multiply both open the add-row dialog.
        If e.KeyCode = Keys.Add Then
            e.Handled = True
            butt_accept_and_Print_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Multiply Then
            e.Handled = True
            butt_accept_and_Print_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Subtract Then
            e.Handled = True
            butt_Delete_One_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub frm_Take_Away_Show_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init_Data()
    End Sub

    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        ' Without this, the caller would get the default dialog result even after rows were added
        ' or deleted.
        If is_op Then Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Passes the same ny and pid to the add dialog, and reloads only when that dialog reports a
    ''' change through is_Op.
    ''' </summary>
    Private Sub butt_accept_and_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_New_Mx.Click
        Dim f As New frm_Add_PCR_MX
        f.p_Ny = p_Ny
        f.p_Pid = p_Pid
        f.ShowDialog()
        If f.is_Op Then
            is_op = f.is_Op
            Init_Data()
        End If
        f.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the quick-sale picker and forwards the chosen sSpno, either into oText followed by
    ''' Enter, or typed into the focused control when oText is Nothing. A cancelled picker returns
    ''' without sending anything.
    ''' </summary>
    Public Sub ShowSeekQuick(ByVal oText As TextBox)
        Dim tmpF As New frmQuickSale
        tmpF.ShowDialog()
        If tmpF.DialogResult <> Windows.Forms.DialogResult.OK Then
            tmpF.Dispose()
            Return
        End If
        Dim sSpno As String = tmpF.sSpno
        If tmpF.IsDisposed = False Then tmpF.Dispose()
        If oText IsNot Nothing Then
            oText.Text = sSpno
            ' SendKeys goes to whichever control has focus, so the Enter relies on focus still
            ' being where the user left it.
            Windows.Forms.SendKeys.Send("{enter}")
        Else
            Windows.Forms.SendKeys.Send(sSpno & "{enter}")

        End If
    End Sub

    Private Sub butt_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_refresh.Click
        Init_Data()
    End Sub

    ''' <summary>
    ''' The delete button appears only after the browser reports a selected item.
    ''' </summary>
    Private Sub PC_e_ItemSelectOK(ByVal oControl As GroupPageBrower.GmItem) Handles PC.e_ItemSelectOK
        butt_Delete_One.Visible = True
    End Sub

    Private Sub butt_Delete_One_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Delete_One.Click
        ' If nothing is selected, the button is hidden again so it cannot be pressed without a
        ' selection.
        Dim ctlx As GroupPageBrower.GmItem = PC.getSelectControl
        If ctlx Is Nothing Then
            butt_Delete_One.Visible = False
            Exit Sub
        End If
        ' Anything other than "Y" from the confirmation aborts the delete; the row's longmc text
        ' is shown so the user can see which item will go.
        If smartOneLight.GetMsg.YesNo("是否删除选择的【商品】?" & ctlx.dRow("longmc").ToString, "YES", "系统提示") <> "Y" Then Exit Sub
        Dim ctny As String = ctlx.dRow("ny").ToString
        Dim spID As String = ctlx.dRow("id").ToString
        Dim rStr As String = ""
        ' DEL_PCR_MX reads the current selection again itself; only an "OK" result sets is_op and
        ' reloads.
        rStr = DEL_PCR_MX()
        If rStr = "OK" Then
            is_op = True
            Init_Data()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected detail row by its id. Unlike the other server calls, every failure here
    ''' returns "ERR" without closing the form.
    ''' </summary>
    Private Function DEL_PCR_MX() As String
        Dim ctlx As GroupPageBrower.GmItem = PC.getSelectControl
        If ctlx Is Nothing Then
            Return "ERR"
        End If
        Dim spID As String = ctlx.dRow("id").ToString
        Dim spFLAG As Integer = 1
        ' Key order here is xsny, pid, id, and the session and time keys are appended in the Try.
        ' For example, spID "15" begins "xsny=A,pid=7,id=15,skj=…".
        Dim Args1 As String = $"xsny={p_Ny},pid={p_Pid},id={spID}"
        Dim WcfS As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
        Dim retStr As String = ""
        Dim RButeData() As Byte
        Dim RClassData As smartOneLight.r_class
        XsUse.DisplayText = "正在进行【正在提交商品】..."
        Try
            Args1 = $"{Args1},skj={XsUse.Skj},sky={XsUse.Sky},cdate={Format(Now, "yyyy-MM-dd")},ctime={Format(Now, "HH:mm:ss")}"

            Tools.ShowVipForm("【标签申请单】", $"正在提交删除...", "", False)
            RButeData = WcfS.GetSeekZVip("标价签申请单.DEL_PCR_MX", XsUse.Sc, XsUse.Jqh, XsUse.Sky, "标价签申请单", Args1)
            Tools.ShowVipForm("【标签申请单】", $"正在提交删除...", "", True)
            If RButeData Is Nothing Then
                Tools.ShowVipFormFix("【标签申请单】", "请求【正在提交删除】出现网络问题,请稍后再试.", "", False)
                Return "ERR"
            End If
            RClassData = ZipDbClass.DSClass.BytesToObject_NoZip(RButeData)
            If RClassData Is Nothing Then
                Tools.ShowVipFormFix("【正在提交删除】", "服务器返回【R_Class】is Nothing" & vbNewLine & _
                               "可能因网络故障,堵塞,或服务器问题造成." & vbNewLine & "请稍后再试!", "", False)
                Return "ERR"
            End If
            If RClassData.r_code <> "OK" Then
                Tools.ShowVipFormFix("【正在提交删除】", RClassData.r_msg, "", False)
                XsUse.DisplayText = RClassData.r_msg
                Return "ERR"
            End If
            Return "OK"
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            Return "ERR"
        Finally
            ' Restores the same status text as show_PCR_Mx, whether the call succeeded or failed.
            XsUse.DisplayText = "显示【标签申请单】"
            RButeData = Nothing
            RClassData = Nothing
        End Try
    End Function
End Class
