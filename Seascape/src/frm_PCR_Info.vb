Imports ZipDbClass.DSClass
Imports GetWcfDataSet
Imports smartOneLight.Remote_InterFace
Imports smartOneLight

''' <summary>
''' A form that, on load, fills the date, period and location labels from shared session values,
''' then asks the remote service for the first label-request record and shows its title in
''' lab_theme. Pressing the accept button sends that title back with the same period and time
''' parameters. Only an "OK" result sets DialogResult.OK and closes the form, so the caller can tell
''' a sent request from a quit. Both remote calls take the same path: bytes from GetSeekZVip become
''' an r_class, and a null buffer, a null object or an r_code other than "OK" ends the call with a
''' message. PublicDim.XsUse.DisplayText is shared status text that each call overwrites in its
''' Finally block.
''' </summary>
Public Class frm_PCR_Info

    ''' <summary>
    ''' Runs from the Load handler. Exceptions from the fetch are shown rather than rethrown, and
    ''' the closing ShowVipForm call with True sits in Finally so it always pairs with the opening
    ''' call.
    ''' </summary>
    Private Sub init_Data()
        lab_Rq.Text = Format(Date.Now, "yyyy-MM-dd")
        lab_xsny.Text = PublicDim.XsUse.Ny
        ' Joins three session fields with dots, so values A, 3 and 12 give "A.3.12".
        lab_md_info.Text = PublicDim.XsUse.Sc & "." & PublicDim.XsUse.Skj & "." & PublicDim.XsUse.Jqh
        Try
            Call ShowVipForm("标签申请单", "正在获得标签申请信息...")
            Call show_Server_PCR_Info()
        Catch ex As Exception
            Call ShowErr(ex)
        Finally
            Call ShowVipForm("标签申请单", "正在获得标签申请信息...", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' On any failure this closes the form itself, which can happen while the form is still in its
    ''' Load event. The title is read only after all three checks pass.
    ''' </summary>
    Public Sub show_Server_PCR_Info()
        Dim wcfObj As New AccWcfData(PublicDim.XsUse.Para.WcfSetupFile),
           buf() As Byte,
           r_Class As r_class,
            inputPara As String = "",
            retPara As String = ""
        PublicDim.XsUse.DisplayText = "正在进行【正在获得标签申请信息】..."
        Try

            ' Parameters travel as one comma-separated key=value string, for example
            ' "xsny=…,skj=…,sky=…,cdate=…,ctime=…". These values are appended as they are.
            inputPara &= "xsny=" & PublicDim.XsUse.Ny &
                                      ",skj=" & PublicDim.XsUse.Skj &
                                      ",sky=" & PublicDim.XsUse.Sky &
                                      ",cdate=" & Format(Date.Now, "yyyy-MM-dd") &
                                      ",ctime=" & Format(Date.Now, "HH:mm:ss")
            Tools.ShowVipForm("【标签申请单】", "正在获得标签申请信息...")
            buf = wcfObj.GetSeekZVip("标价签申请单.Get_First_Info", PublicDim.XsUse.Sc,
                                     PublicDim.XsUse.Jqh,
                                     PublicDim.XsUse.Sky,
                                     "标价签申请单",
                                     inputPara)
            ' The progress display ends as soon as the call returns, before the result is checked.
            Tools.ShowVipForm("【标签申请单】", "正在获得标签申请信息...", "", True)

            If buf Is Nothing Then
                Call ShowVipFormFix("【标签申请单】", "请求【标签申请单信息】出现网络问题,请稍后再试.")
                Me.Close()
                Exit Sub
            End If

            r_Class = BytesToObject_NoZip(buf)
            If r_Class Is Nothing Then
                Call ShowVipFormFix("【标签申请单】", "服务器返回【R_Class】is Nothing" & vbCrLf _
                                 & "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf _
                                 & "请稍后再试!")
                Me.Close()
                Exit Sub
            End If
            ' A refusal from the service stores its message in DisplayText, but the Finally block
            ' below then replaces it with fixed text.
            If r_Class.r_code <> "OK" Then
                Call ShowVipFormFix("【标签申请单】", r_Class.r_msg)
                PublicDim.XsUse.DisplayText = r_Class.r_msg
                Me.Close()
                Exit Sub
            End If
            lab_theme.Text = r_Class.getValue("title")

        Catch ex As Exception
            Call ShowErr(ex)
            Me.Close()
        Finally
            PublicDim.XsUse.DisplayText = "显示【标签申请单】"
            buf = Nothing : r_Class = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Returns the plain string "OK" or "ERR". A blank or whitespace-only title stops before any
    ''' remote call is made.
    ''' </summary>
    Public Function Add_PCR_Info() As String
        If lab_theme.Text.Trim = "" Then
            Call ShowVipFormFix("【标签申请单】", "缺少标签主题,请重新创建")
            Return "ERR"
        End If
        Dim wcfObj As New AccWcfData(PublicDim.XsUse.Para.WcfSetupFile),
           buf() As Byte, r_Class As r_class, inputPara As String = "", retPara As String = ""
        Try

            inputPara &= "xsny=" & PublicDim.XsUse.Ny &
                                      ",skj=" & PublicDim.XsUse.Skj &
                                      ",sky=" & PublicDim.XsUse.Sky &
                                      ",cdate=" & Format(Date.Now, "yyyy-MM-dd") &
                                      ",ctime=" & Format(Date.Now, "HH:mm:ss")

            ' Only the free-text title passes through ReplacePara before it is appended to the
            ' comma-separated string.
            inputPara &= ",theme=" & ReplacePara(lab_theme.Text)
            Tools.ShowVipForm("【标签申请单】", "正在提交标签申请单...")
            buf = wcfObj.GetSeekZVip("标价签申请单.Add_PCR_INFO", PublicDim.XsUse.Sc,
                                     PublicDim.XsUse.Jqh,
                                     PublicDim.XsUse.Sky,
                                     "标价签申请单",
                                     inputPara)
            Tools.ShowVipForm("【标签申请单】", "正在提交标签申请单...", "", True)

            If buf Is Nothing Then
                Call ShowVipFormFix("【标签申请单】", "请求【提交标签申请单】出现网络问题,请稍后再试.")
                Return "ERR"
            End If

            r_Class = BytesToObject_NoZip(buf)
            If r_Class Is Nothing Then
                Call ShowVipFormFix("【提交标签申请单】", "服务器返回【R_Class】is Nothing" & vbCrLf _
                                 & "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf _
                                 & "请稍后再试!")

                Return "ERR"
            End If
            If r_Class.r_code <> "OK" Then
                Call ShowVipFormFix("【提交标签申请单】", r_Class.r_msg)
                ' As in the fetch, the Finally block overwrites this message in DisplayText.
                PublicDim.XsUse.DisplayText = r_Class.r_msg
                Return "ERR"
            End If

            Return "OK"

        Catch ex As Exception
            ' An exception thrown inside GetSeekZVip skips the normal closing call, so the
            ' progress display is ended here before the error is shown.
            Tools.ShowVipForm("【标签申请单】", "正在提交标签申请单...", "", True)
            Call ShowErr(ex)
            Return "ERR"
        Finally
            PublicDim.XsUse.DisplayText = "提交【标签申请单】"

            buf = Nothing : r_Class = Nothing
        End Try

    End Function

    Private Sub butt_quit_Click(sender As Object, e As EventArgs) Handles butt_quit.Click
        Me.Close()
    End Sub

    Private Sub frm_PCR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call init_Data()
    End Sub

    ''' <summary>
    ''' On "ERR" the form stays open, so the user can edit, retry or quit.
    ''' </summary>
    Private Sub butt_accept_and_Send_Click(sender As Object, e As EventArgs) Handles butt_accept_and_Send.Click
        Dim Rtn As String = Add_PCR_Info()
        If Rtn = "OK" Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub
        End If

    End Sub


End Class
