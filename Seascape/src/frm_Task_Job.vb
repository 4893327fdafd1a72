''' <summary>
''' Lists the front-end tasks returned by a WCF request, lets the user delete the selected task, and
''' runs print tasks by fetching a data set and a print template, then printing or previewing it.
''' Load only starts Timer1, and its first tick calls Init_Data, so loading happens after the form
''' is shown. Show_Task_Job copies the returned table into dTA_Table and binds it to PC. Selecting
''' an item fills the log box and sets which buttons are visible, and the delete and run paths both
''' act on PC's selected row. Every request follows the same steps: GetSeekZVip, a null check,
''' deserialising, then requiring r_code "OK".
''' </summary>
Public Class frm_Task_Job
    ''' <summary>
    ''' Holds the last table loaded. An OK reply without tag_data leaves the previous value in
    ''' place, and on the first load that value is Nothing.
    ''' </summary>
    Dim dTA_Table As DataTable = Nothing
    Dim sAddress As String = ""
    Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。


    End Sub

    Private Sub Init_Data()
        Try

            ShowVipForm("前端任务", "正在得到推送的前端任务...", "", False)

            ' Both buttons stay hidden until PC_e_ItemSelectOK shows them for a selected row.
            butt_del_task_job.Visible = False
            butt_View_Print.Visible = False

            Show_Task_Job()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ' Runs whether loading succeeds or throws, so the wait form opened at the start is
            ' always followed by this call.
            ShowVipForm("外卖", "正在得到外卖订单...", "", True)
        End Try
    End Sub

    '显示【前端任务】
    Public Function Show_Task_Job() As Boolean
        ' Returns True only once the table is bound. A null reply, an undecodable reply or a
        ' non-OK code returns False, and after a caught exception the function falls through to
        ' Boolean's default, False.
        Dim dAccWcf As New GetWcfDataSet.AccWcfData(xsUse.Para.WcfSetupFile)
        Dim st As String = ""

        Dim rClass As smartOneLight.r_class = Nothing
        Dim dB() As Byte

        xsUse.DisplayText = "正在进行【加载前端任务】..."
        Try
            ShowVipForm("【前端任务】", "正在请加载【前端任务】...", "", False)

            ' The last argument here is the literal "ALL". Deletion passes "id=" plus a row id,
            ' and printing passes a built parameter string.
            dB = dAccWcf.GetSeekZVip("加载前端任务", xsUse.Sc, xsUse.Jqh, xsUse.Sky, "加载前端任务", "ALL")
            ShowVipForm("【前端任务】", "正在加载【前端任务】...", "", True)


            If dB Is Nothing Then
                ShowVipFormFix("【前端任务】", "请求【前端任务】出现网络问题,请稍后再试.", "", False)
                Return False
            End If

            rClass = ZipDbClass.DSClass.BytesToObject_NoZip(dB)
            If rClass Is Nothing Then
                ShowVipFormFix("【前端任务】", "服务器返回【R_Class】is Nothing" & vbCrLf & "" & _
                               "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf & _
                               "请稍后再试!", "", False)
                Return False
            End If

            ' The server's message goes to both the dialog and the status text, but the Finally
            ' block overwrites the status text straight away.
            If rClass.r_code <> "OK" Then
                ShowVipFormFix("【前端任务】", rClass.r_msg, "", False)
                xsUse.DisplayText = rClass.r_msg
                Return False
            End If
            '提取表
            If Not rClass.tag_data Is Nothing Then
                ' Copy keeps the bound table separate from the reply object, which is dropped in
                ' Finally.
                dTA_Table = CType(rClass.tag_data, DataTable).Copy()
            End If

            ' PC is re-initialised before each bind so a reload replaces the old items, and
            ' MoveRow(0) moves to the first row.
            PC.Init(True)
            PC.Filter.FilterFields = "*"
            PC.DataSource = dTA_Table.DefaultView
            PC.MoveRow(0)
            Return True
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            xsUse.DisplayText = "显示【前端任务】"
            dB = Nothing
            rClass = Nothing
        End Try
    End Function

    Private Sub frm_Take_Away_Show_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Reuses the Quit handler, which ignores its arguments, so passing Nothing is
            ' harmless.
            butt_Quit_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub frm_Take_Away_Show_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes the timer one-shot, so a slow Init_Data cannot be re-entered by
        ' another tick.
        Timer1.Stop()
        Init_Data()
    End Sub

    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub
    'delete_task_job

    Private Sub butt_del_task_job_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_del_task_job.Click
        del_task_Job_click()
    End Sub

    '删除打印任务
    Private Sub del_task_Job_click()
        Dim dB() As Byte
        Dim dAccWcf As GetWcfDataSet.AccWcfData
        Dim rClass As smartOneLight.r_class = Nothing

        Dim dRow As DataRow = Nothing
        Dim ID As String

        ' Confirmation comes before the selection check, so with nothing selected the user
        ' confirms and then nothing happens. Any answer other than "Y" cancels.
        If smartOneLight.GetMsg.YesNo("是否删除选择的任务?", "NO", "系统提示") <> "Y" Then
            Exit Sub
        End If
        dRow = PC.getSelectDataRow()

        If dRow Is Nothing Then Exit Sub

        ID = dRow.Item("id").ToString()

        dAccWcf = New GetWcfDataSet.AccWcfData(xsUse.Para.WcfSetupFile)
        Dim st As String = ""

        xsUse.DisplayText = "正在【删除前端任务】..."
        Try
            ShowVipForm("【前端任务】", "正在【删除前端任务】...", "", False)


            ' The id is concatenated as text, e.g. id 17 sends "id=17".
            dB = dAccWcf.GetSeekZVip("删除前端任务", xsUse.Sc, xsUse.Jqh, xsUse.Sky, "删除前端任务", "id=" & ID)

            ShowVipForm("【前端任务】", "正在【删除前端任务】...", "", True)

            If dB Is Nothing Then
                ShowVipFormFix("【前端任务】", "请求【前端任务】出现网络问题,请稍后再试.", "", False)

                Exit Sub
            End If

            rClass = ZipDbClass.DSClass.BytesToObject_NoZip(dB)
            If rClass Is Nothing Then
                ShowVipFormFix("【前端任务】", "服务器返回【R_Class】is Nothing" & vbCrLf & "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf & "请稍后再试!", "", False)
                Exit Sub
            End If

            If rClass.r_code <> "OK" Then
                ShowVipFormFix("【前端任务】", rClass.r_msg, "", False)
                xsUse.DisplayText = rClass.r_msg
                Exit Sub
            End If

            ' The list is reloaded only after an OK reply, so a failed delete leaves the current
            ' list and selection as they were.
            Show_Task_Job()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            xsUse.DisplayText = "显示【前端任务】"
            dB = Nothing
            rClass = Nothing
        End Try

    End Sub
    Private Sub PC_e_ItemSelectOK(ByVal oControl As GroupPageBrower.GmItem) Handles PC.e_ItemSelectOK
        ' Assumes every item PC reports is a frm_Task_Job_info. Any other type would throw here,
        ' because this handler has no Try.
        Dim dRow As DataRow = DirectCast(oControl, frm_Task_Job_info).dRow

        ' With task_desc "D", table "T" and where_keyvalue "k=1", the box shows D, a blank line,
        ' "Task_database_table=T", then k=1.
        text_print_log.Text = dRow.Item("task_desc").ToString() & vbCrLf & vbCrLf & _
            "Task_database_table=" & dRow.Item("Task_database_table").ToString() & vbCrLf & _
            dRow.Item("where_keyvalue").ToString
        text_print_log.SelectedText = ""

        butt_del_task_job.Visible = True
        ' Delete applies to any task, but preview is offered only for "打印" tasks, the only kind
        ' Run_Task_Job executes.
        If dRow.Item("task_gm").ToString = "打印" Then
            butt_View_Print.Visible = True
        Else
            butt_View_Print.Visible = False
        End If

    End Sub

    Private Sub butt_accept_and_Run_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles butt_accept_and_Run.Click
        ' False prints straight to the printer, while the preview button passes True.
        Run_Task_Job(False)
    End Sub

    '执行任务
    Private Sub Run_Task_Job(ByVal dView_Mode As Boolean)
        Dim dRow As DataRow = PC.getSelectDataRow()

        If dRow Is Nothing Then
            MsgBox("数据集为空(Nothing)")
            Exit Sub
        End If
        Dim task_gm As String

        task_gm = dRow.Item("task_gm").ToString()

        ' Tasks of any other type are ignored without a message.
        If task_gm = "打印" Then
            '执行打印任务
            If Print_Task_Job(dRow, dView_Mode) = False Then Exit Sub
        End If
    End Sub

    '执行打印任务
    Private Function Print_Task_Job(ByVal dRow As DataRow, ByVal dView_Mode As Boolean) As Boolean
        If dRow Is Nothing Then
            MsgBox("数据集为空(Nothing)")
            Return False
        End If
        Dim id As String = dRow.Item("id").ToString
        Dim task_print_bz As String = dRow.Item("task_print_bz").ToString

        If task_print_bz = "" Then
            MsgBox("此任务没有发现【打印】模板文件设置(Task_Print_Bz)")

            Return False
        End If


        ' The template folder is WcfPath\Gmpara\Task_Job\<task_print_bz>, e.g. task_print_bz "A"
        ' gives "...\Gmpara\Task_Job\A". It is created if missing, so get_First_File always gets
        ' an existing folder.
        Dim sPath As String = xsUse.Para.WcfPath.Value & "\Gmpara\Task_Job\" & task_print_bz

        If My.Computer.FileSystem.DirectoryExists(sPath) = False Then
            My.Computer.FileSystem.CreateDirectory(sPath)
        End If
        Dim filename As String = get_First_File(sPath)
        ' The MD5 of the folder's first file is sent with the task id in the request below.
        Dim Md5Str As String = ZipDbClass.DSClass.getMd5FromFile(filename)

        Dim dAccWcf As New GetWcfDataSet.AccWcfData(xsUse.Para.WcfSetupFile)
        Dim st As String = ""
        Dim rClass As smartOneLight.r_class = Nothing
        Dim sr_value As String = ""
        Dim dB() As Byte

        Dim ds As DataSet = Nothing

        xsUse.DisplayText = "正在【获取打印任务】..."
        Try
            ShowVipForm("【前端任务】", "正在【执行打印任务】...", "", False)

            ' The parameter string starts empty, and each set_r_return_para call adds one
            ' key/value pair to it.
            sr_value = smartOneLight.r_class_tools.set_r_return_para(sr_value, "md5", Md5Str)
            sr_value = smartOneLight.r_class_tools.set_r_return_para(sr_value, "id", id)

            dB = dAccWcf.GetSeekZVip("执行任务", xsUse.Sc, xsUse.Jqh, xsUse.Sky, "执行任务", sr_value)

            If dB Is Nothing Then
                ShowVipFormFix("【前端任务】", "正在【执行打印任务】...", "", False)
                Return False
            End If

            rClass = ZipDbClass.DSClass.BytesToObject_NoZip(dB)
            If rClass Is Nothing Then
                ShowVipFormFix("【前端任务】", "服务器返回【R_Class】is Nothing" & vbCrLf & "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf & "请稍后再试!", "", False)

                Return False
            End If

            If rClass.r_code <> "OK" Then
                ShowVipFormFix("【前端任务】", rClass.r_msg, "", False)
                xsUse.DisplayText = rClass.r_msg
                Return False
            End If

            If rClass.tag_data Is Nothing Then
                ShowVipFormFix("", "没有发现打印数据集", "", False)
                Return False
            End If

            ' tag_data must be a DataSet here. Any other type fails the cast and is reported by
            ' the Catch.
            ds = CType(rClass.tag_data, DataSet).Copy()

            ' When the reply carries template bytes, they replace the local template. Otherwise
            ' filename stays the first file found in the folder.
            If Not rClass.tag_data_1 Is Nothing Then
                filename = rClass.getValue("print_file_name")
                ' An empty print_file_name falls back to "(无).frx".
                filename = If(filename = "", "(无).frx", filename)
                filename = sPath & "\" & filename

                ' The name is checked before Del_Path_File runs, so a rejected name leaves the
                ' folder untouched.
                If Is_In_Folder(sPath, filename) = False Then
                    ShowVipFormFix("【前端任务】", "打印模板文件名无效(" & filename, "", False)
                    Return False
                End If

                Del_Path_File(sPath)

                '增加写磁盘
                My.Computer.FileSystem.WriteAllBytes(filename, CType(rClass.tag_data_1, Byte()), False)
            End If

            ' This check covers both cases, the file just written and the pre-existing first file.
            If My.Computer.FileSystem.FileExists(filename) = False Then
                ShowVipFormFix("【前端任务】", "没有发现打印模板(" & filename, "", False)
                Return False
            End If

            Dim frx As Esc_Print.FRX_Class = Nothing

            frx = New Esc_Print.FRX_Class()
            frx.PrinterName = xsUse.Para.useDrivePrintName.Value
            frx.FastPrintFile = filename

            ' The init call must match the final call: InitPrint_View goes with Print_View, and
            ' InitPrint goes with ForcePrint.
            If dView_Mode = True Then
                frx.InitPrint_View()
            Else
                frx.InitPrint()
            End If


            ' Each table is added as its own copy, taken from the copied DataSet.
            For Each dt As DataTable In ds.Tables
                frx.Add_DataTable(dt.Copy())
            Next

            frx.add_para("no1", xsUse.Sc)
            frx.add_para("jqh", xsUse.Skj)
            frx.add_para("sky", xsUse.Sky)
            frx.add_para("xs_ny", xsUse.Ny)

            If dView_Mode = True Then
                frx.Print_View()
            Else
                frx.ForcePrint()
            End If
            Return True


        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            xsUse.DisplayText = "显示【前端任务】"
            dB = Nothing
            ' Releasing tag_data and tag_data_1 drops the references to the data set and template
            ' bytes once printing is done.
            If Not rClass Is Nothing Then
                rClass.tag_data = Nothing
                rClass.tag_data_1 = Nothing
                rClass = Nothing
            End If

            ' Runs on every exit path, including the early Return False cases inside the Try.
            ShowVipForm("【前端任务】", "正在【获取打印任务】...", "", True)
        End Try
    End Function

    Private Sub butt_View_Print_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles butt_View_Print.Click
        Run_Task_Job(True)
    End Sub

    '文件是否位于指定目录之内
    Private Function Is_In_Folder(ByVal sFolder As String, ByVal sFile As String) As Boolean
        ' The trailing separator stops a sibling folder such as "Task_Job\A2" from passing as inside
        ' "Task_Job\A". GetFullPath resolves ".." first, so a name that climbs out of the folder
        ' returns False.
        Dim sBase As String = System.IO.Path.GetFullPath(sFolder).TrimEnd("\"c, "/"c) & System.IO.Path.DirectorySeparatorChar
        Dim sFull As String = System.IO.Path.GetFullPath(sFile)
        ' Ordinal, case-insensitive matching fits Windows paths, where "Task_Job\a" and
        ' "Task_Job\A" are the same folder.
        Return sFull.StartsWith(sBase, StringComparison.OrdinalIgnoreCase)
    End Function
End Class
