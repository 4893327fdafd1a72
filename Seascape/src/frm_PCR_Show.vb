' Shows a list of label application sheets fetched from a WCF service and lets the user add, edit,
' delete and print-preview them. Each server call follows the same path. It builds a
' comma-separated key=value condition string and sends it through GetSeekZVip. It then turns the
' returned bytes into an r_class and goes on only when r_code is "OK". The fetched table is kept
' in dPCR_Tab, which Init_Data binds on load, on refresh and after a successful add, edit or
' delete. Printing finds a template folder under WcfPath\Gmpara\Task_Job and may replace its
' template with one sent back by the server.
Imports GroupPageBrower
Imports smartOneLight.Tools
Imports System.IO
Imports System.IO.Ports
Imports XsClass.PublicDim
Public Class frm_PCR_Show
    ''' <summary>
    ''' Holds a copy of the first table from the last successful fetch. A failed fetch leaves the
    ''' previous value in place, and Init_Data skips binding while it is Nothing.
    ''' </summary>
    Private dPCR_Tab As DataTable = Nothing
    Private sAddress As String = ""
#Region "Show_Server_PCR_Info"
    '显示标签申请单
    Public Function show_Server_PCR_Info() As String
        Dim bReceive As Byte() = Nothing
        Dim oR_Class As smartOneLight.r_class = Nothing
        Dim oAccWcfData As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
        Dim dResultInfo As String = ""
        Dim dWhereString As String = ""
        XsUse.DisplayText = "正在进行【正在获得标签申请单】..."

        Try
            ' Produces text such as
            ' "xsny=<Ny>,skj=<Skj>,sky=<Sky>,cdate=yyyy-MM-dd,ctime=HH:mm:ss" from the session
            ' values and the current clock.
            dWhereString = "xsny=" & XsUse.Ny & ",skj=" & XsUse.Skj & ",sky=" & XsUse.Sky & ",cdate=" & Format(Now(), "yyyy-MM-dd") & ",ctime=" & Format(Now(), "HH:mm:ss")
            ShowVipForm("【标签申请单】", "正在获得标签申请单...", "", False)
            bReceive = oAccWcfData.GetSeekZVip("标价签申请单.Get_PCR_LIST", XsUse.Sc, XsUse.Jqh, XsUse.Sky, "标价签申请单", dWhereString)
            ShowVipForm("【标签申请单】", "正在获得标签申请单...", "", True)
            ' A Nothing reply is treated as a network problem. Every failure path closes the form
            ' and returns "ERR", because there is nothing to display.
            If bReceive Is Nothing Then
                ShowVipFormFix("【标签申请单】", "请求【标签申请单信息】出现网络问题,请稍后再试.", "", False)
                Me.Close()
                Return "ERR"
            End If
            ' The bytes are turned back into an object without decompression and cast to r_class.
            ' A cast that fails is handled by the Catch below.
            oR_Class = CType(ZipDbClass.DSClass.BytesToObject_NoZip(bReceive), smartOneLight.r_class)
            If oR_Class Is Nothing Then
                ShowVipFormFix("【标签申请单】", "服务器返回【R_Class】is Nothing" & vbCrLf &
                                        "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf &
                                        "请稍后再试!", "", False)
                Me.Close()
                Return "ERR"
            End If
            ' Any r_code other than "OK" shows the server's r_msg. The status text set here is
            ' replaced again by the Finally block.
            If oR_Class.r_code <> "OK" Then
                ShowVipFormFix("【标签申请单】", oR_Class.r_msg, "", False)
                XsUse.DisplayText = oR_Class.r_msg
                Me.Close()
                Return "ERR"
            End If
            ' Copy detaches the table from the reply's data set before the reply reference is
            ' dropped in Finally.
            dPCR_Tab = oR_Class.tag_DataSet.Tables(0).Copy()
            Return "OK"
        Catch ex As Exception
            ' Repeats the True call made after the request, so the progress display is ended even
            ' when the request itself throws.
            ShowVipForm("【标签申请单】", "正在获得标签申请单...", "", True)
            smartOneLight.Tools.ShowErr(ex, "")
            Me.Close()
            Return "ERR"
        Finally
            XsUse.DisplayText = "显示【标签申请单】"
            bReceive = Nothing
            oR_Class = Nothing
        End Try
    End Function
#End Region
#Region "Print_Bjq_Job"
    ''' <summary>
    ''' Returns False on each early failure. dView_Mode True previews and False sends the job
    ''' straight to the printer; the only caller passes True.
    ''' </summary>
    Private Function Print_Bjq_Job(ByVal dView_Mode As Boolean) As Boolean
        Dim r As DataRow = PC.getSelectDataRow()
        If r Is Nothing Then
            MsgBox("数据集为空(Nothing)")
            Return False
        End If
        Dim sID As String = r("id").ToString
        Dim sTask_Print_Bz As String = r("task_print_bz").ToString
        ' task_print_bz names the template subfolder for this row. An empty value means there is
        ' no folder to use.
        If sTask_Print_Bz = "" Then
            MsgBox("此任务没有发现【打印】模板文件设置(Task_Print_Bz)")
            Return False
        End If
        Dim sPara_File_Path As String = XsUse.Para.WcfPath.Value & "\Gmpara\Task_Job\" & sTask_Print_Bz
        ' Rejects folder names such as "..\other" that resolve outside Task_Job.
        If Is_Under_Path(XsUse.Para.WcfPath.Value & "\Gmpara\Task_Job", sPara_File_Path) = False Then
            MsgBox("此任务的【打印】模板文件设置无效(Task_Print_Bz)")
            Return False
        End If
        If My.Computer.FileSystem.DirectoryExists(sPara_File_Path) = False Then
            My.Computer.FileSystem.CreateDirectory(sPara_File_Path)
        End If
        Dim sPrintFileName As String = get_First_File(sPara_File_Path)
        ' The MD5 of the local template file is sent to the server together with the row id and
        ' TASK=BJQ.
        Dim sMd5Value As String = ZipDbClass.DSClass.getMd5FromFile(sPrintFileName)
        '----------------------------------
        Dim oAccWcfData As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
        Dim sResultInfo As String = ""
        Dim hR_Class As smartOneLight.r_class = Nothing
        Dim sWhere As String = ""
        Dim ds As DataSet = Nothing
        Dim bR As Byte() = Nothing
        XsUse.DisplayText = "正在【获取打印任务】..."
        Try
            '正在执行任务
            ShowVipForm("【前端任务】", "正在【执行打印任务】...", "", False)
            ' Each set_r_return_para call adds one key/value pair to the condition string.
            sWhere = smartOneLight.r_class_tools.set_r_return_para(sWhere, "md5", sMd5Value)
            sWhere = smartOneLight.r_class_tools.set_r_return_para(sWhere, "id", sID)
            sWhere = smartOneLight.r_class_tools.set_r_return_para(sWhere, "TASK", "BJQ")
            bR = oAccWcfData.GetSeekZVip("执行任务", XsUse.Sc, XsUse.Jqh, XsUse.Sky, "执行任务", sWhere)
            If bR Is Nothing Then
                ShowVipFormFix("【前端任务】", "正在【执行打印任务】...", "", False)
                Return False
            End If
            hR_Class = CType(ZipDbClass.DSClass.BytesToObject_NoZip(bR), smartOneLight.r_class)
            If hR_Class Is Nothing Then
                ShowVipFormFix("【前端任务】", "服务器返回【R_Class】is Nothing" & vbCrLf &
                                               "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf &
                                               "请稍后再试!", "", False)
                Return False
            End If
            If hR_Class.r_code <> "OK" Then
                '没有任务
                ShowVipFormFix("【前端任务】", hR_Class.r_msg, "", False)
                XsUse.DisplayText = hR_Class.r_msg
                Return False
            End If
            ' tag_data must carry the print DataSet. When tag_data_1 is present, it carries
            ' template file bytes.
            If hR_Class.tag_data Is Nothing Then
                '没有发现任务
                ShowVipFormFix("", "没有发现打印数据集", "", False)
                Return False
            End If
            ds = CType(hR_Class.tag_data, DataSet).Copy()
            ''---------------------------------------------
            If hR_Class.tag_data_1 IsNot Nothing Then
                sPrintFileName = hR_Class.getValue("print_file_name")
                sPrintFileName = If(sPrintFileName = "", "(无).frx", sPrintFileName)
                sPrintFileName = sPara_File_Path & "\" & sPrintFileName
                If Is_Under_Path(sPara_File_Path, sPrintFileName) = False Then
                    ShowVipFormFix("【前端任务】", "打印模板文件名无效(" & sPrintFileName, "", False)
                    Return False
                End If
                '清空目录文件
                Del_Path_File(sPara_File_Path)
                My.Computer.FileSystem.WriteAllBytes(sPrintFileName, CType(hR_Class.tag_data_1, Byte()), False)
            End If
            ' Whether the template was downloaded or already local, printing stops when the file
            ' is missing.
            If My.Computer.FileSystem.FileExists(sPrintFileName) = False Then
                '没有发现任务
                ShowVipFormFix("【前端任务】", "没有发现打印模板(" & sPrintFileName, "", False)
                Return False
            End If
            ' The printer object gets its printer name and template, and is initialised in view or
            ' print mode. Tables and parameters are then added, and printing or preview runs last.
            Dim sp As Esc_Print.FRX_Class = Nothing
            sp = New Esc_Print.FRX_Class
            sp.PrinterName = XsUse.Para.useDrivePrintName.Value
            sp.FastPrintFile = sPrintFileName
            If dView_Mode Then sp.InitPrint_View() Else sp.InitPrint()
            '-------------------------------------------------------
            Dim ssdt As DataTable
            ' Each table is copied, so the printer object does not share table instances with ds.
            For Each ssdt In ds.Tables
                sp.Add_DataTable(ssdt.Copy)
            Next
            sp.add_para("no1", XsUse.Sc)
            sp.add_para("jqh", XsUse.Skj)
            sp.add_para("sky", XsUse.Sky)
            sp.add_para("xs_ny", XsUse.Ny)
            '-------------------------------------------------------------

            If dView_Mode Then sp.Print_View() Else sp.ForcePrint()
        Catch ex As Exception
            ' An exception only shows the error dialog. Cleanup still runs in Finally.
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            XsUse.DisplayText = "显示【前端任务】"
            bR = Nothing
            ' Clearing tag_data and tag_data_1 drops the references to the data set and template
            ' bytes held by the reply.
            If hR_Class IsNot Nothing Then
                hR_Class.tag_data = Nothing
                hR_Class.tag_data_1 = Nothing
                hR_Class = Nothing
            End If
            ShowVipForm("【前端任务】", "正在【获取打印任务】...", "", True)
        End Try
    End Function

    ''' <summary>
    ''' Both paths are made absolute before comparing. A separator is appended to the base, so
    ''' "C:\a\Task_Job2" does not match base "C:\a\Task_Job". The base folder itself,
    ''' "C:\a\Task_Job" with no trailing separator, also returns False. "C:\a\Task_Job\..\b"
    ''' resolves to "C:\a\b" and fails. The check ignores case.
    ''' </summary>
    Private Function Is_Under_Path(ByVal sBase As String, ByVal sPath As String) As Boolean
        Dim sFullBase As String = Path.GetFullPath(sBase).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim sFull As String = Path.GetFullPath(sPath)
        Return sFull.StartsWith(sFullBase, StringComparison.OrdinalIgnoreCase)
    End Function
#End Region
#Region "Delete_One"
    ''' <summary>
    ''' Uses the same request pattern as the fetch. The condition uses the given sNy instead of
    ''' XsUse.Ny and adds pid. Unlike the fetch, a failure here leaves the form open.
    ''' </summary>
    Public Function Delete_Server_PCR_Info(ByVal sNy As String, ByVal sPid As String) As String
        Dim bReceive As Byte() = Nothing
        Dim oR_Class As smartOneLight.r_class = Nothing
        Dim oAccWcfData As New GetWcfDataSet.AccWcfData(XsUse.Para.WcfSetupFile)
        Dim dResultInfo As String = ""
        Dim dWhereString As String = ""
        XsUse.DisplayText = "正在进行【正在提交删除】..."

        Try
            dWhereString = "xsny=" & sNy & ",skj=" & XsUse.Skj & ",sky=" & XsUse.Sky & ",cdate=" & Format(Now(), "yyyy-MM-dd") & ",ctime=" & Format(Now(), "HH:mm:ss")
            dWhereString = dWhereString & ",pid=" & sPid
            ShowVipForm("【删除申请单】", "正在提交删除...", "", False)
            bReceive = oAccWcfData.GetSeekZVip("标价签申请单.DELETE_PCR_ONE", XsUse.Sc, XsUse.Jqh, XsUse.Sky, "标价签申请单", dWhereString)
            ' Ends the progress display before the reply is checked, so every later return happens
            ' without it showing.
            ShowVipForm("【删除申请单】", "正在获得标签申请单...", "", True)
            If bReceive Is Nothing Then
                ShowVipFormFix("【删除申请单】", "请求【正在提交删除...】出现网络问题,请稍后再试.", "", False)
                Return "ERR"
            End If
            oR_Class = CType(ZipDbClass.DSClass.BytesToObject_NoZip(bReceive), smartOneLight.r_class)
            If oR_Class Is Nothing Then
                ShowVipFormFix("【删除申请单】", "服务器返回【R_Class】is Nothing" & vbCrLf &
                                        "可能因网络故障,堵塞,或服务器问题造成." & vbCrLf &
                                        "请稍后再试!", "", False)
                Return "ERR"
            End If
            If oR_Class.r_code <> "OK" Then
                ShowVipFormFix("【删除申请单】", oR_Class.r_msg, "", False)
                XsUse.DisplayText = oR_Class.r_msg
                Return "ERR"
            End If
            Return "OK"
        Catch ex As Exception
            ShowVipForm("【删除申请单】", "正在获得标签申请单...", "", True)
            smartOneLight.Tools.ShowErr(ex, "")
            Return "ERR"
        Finally
            bReceive = Nothing
            oR_Class = Nothing
        End Try
    End Function
#End Region

    ''' <summary>
    ''' The fetch result string is ignored, and only dPCR_Tab decides whether to bind. The edit and
    ''' print buttons appear only when at least one row exists.
    ''' </summary>
    Private Sub Init_Data()
        show_Server_PCR_Info()
        If dPCR_Tab Is Nothing Then Exit Sub
        ' Lets pending window messages run before the data is handed to PC.
        Application.DoEvents()
        PC.Init(True)
        PC.Filter.FilterFields = "*"
        PC.DataSource = dPCR_Tab.DefaultView
        PC.MoveRow(0)
        If dPCR_Tab.Rows.Count > 0 Then
            butt_chg_mx.Visible = True
            butt_Print_Bjq.Visible = True
        Else
            butt_chg_mx.Visible = False
            butt_Print_Bjq.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Esc quits, + opens a new sheet, * edits the selection, and - deletes only while the delete
    ''' button is visible. Arrow keys and PageUp/PageDown (Keys.Prior/Keys.Next) move through PC.
    ''' </summary>
    Private Sub frm_Take_Away_Show_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            butt_Quit_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Add Then   '+号键
            e.Handled = True
            butt_accept_and_Print_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Multiply Then   '*号键
            e.Handled = True
            butt_Chg_mx_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Subtract AndAlso butt_Delete_One.Visible Then   '-号键
            e.Handled = True
            butt_Delete_One_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.Down Then PC.MoveNext()
        If e.KeyCode = Keys.Up Then PC.MovePrev()
        If e.KeyCode = Keys.Next Then PC.MoveNextPage()
        If e.KeyCode = Keys.Prior Then PC.MovePrevPage()
    End Sub

    Private Sub frm_Take_Away_Show_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init_Data()
    End Sub

    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub
    '实现添加标签申请单
    Private Sub butt_accept_and_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_New_PCR.Click
        Dim ofrm As New frm_PCR_Info
        ofrm.ShowDialog()
        If ofrm.DialogResult = Windows.Forms.DialogResult.OK Then
            Init_Data()
        End If
        ofrm.Dispose()
    End Sub

    Private Sub butt_refresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_refresh.Click
        Init_Data()
    End Sub

    Private Sub PC_e_ItemSelectOK(ByVal oControl As GmItem) Handles PC.e_ItemSelectOK
        '如果数量为0则可以删除申请单~
        If Val(oControl.dRow("sp_count").ToString) <= 0 Then
            butt_Delete_One.Visible = True
        Else
            butt_Delete_One.Visible = False
        End If
    End Sub

    Private Sub butt_Delete_One_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Delete_One.Click
        Dim oControl As GmItem = PC.getSelectControl()
        ' With nothing selected, the button is hidden, so it cannot be pressed again until a new
        ' selection shows it.
        If oControl Is Nothing Then
            butt_Delete_One.Visible = False
            Return
        End If
        ' The delete goes ahead only when the dialog answers "Y". The row's ny and id identify the
        ' sheet on the server.
        If smartOneLight.GetMsg.YesNo("是否删除选择的【申请单】?", "YES", "系统提示") <> "Y" Then Exit Sub
        Dim sSelect_Ny As String = oControl.dRow("ny").ToString
        Dim sSelect_ID As String = oControl.dRow("id").ToString
        Dim sReturn As String = ""
        sReturn = Delete_Server_PCR_Info(sSelect_Ny, sSelect_ID)
        If sReturn = "OK" Then
            MsgBox("删除成功!")
            Init_Data()
        End If
    End Sub

    Private Sub butt_Chg_mx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_chg_mx.Click
        Dim oControl As GmItem = PC.getSelectControl()
        If oControl Is Nothing Then
            butt_chg_mx.Visible = False
            Return
        End If
        Dim sSelect_Ny As String = oControl.dRow("ny").ToString
        Dim sSelect_ID As String = oControl.dRow("id").ToString
        Dim sSelect_Theme As String = oControl.dRow("theme").ToString
        ' The detail form receives the theme, ny and id of the selected row. The list reloads only
        ' if that form sets is_op.
        Dim ofrm As New frm_PCR_Show_1
        ofrm.Theme = sSelect_Theme
        ofrm.p_Ny = sSelect_Ny
        ofrm.p_Pid = sSelect_ID
        ofrm.ShowDialog()
        If ofrm.is_op Then Init_Data()
        ofrm.Dispose()
    End Sub

    Private Sub butt_Print_Bjq_Click(sender As System.Object, e As System.EventArgs) Handles butt_Print_Bjq.Click
        ' The print button always runs in preview mode.
        Print_Bjq_Job(True)
    End Sub
End Class
