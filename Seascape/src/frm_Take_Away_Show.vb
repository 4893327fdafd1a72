''' <summary>
''' Loads takeaway push orders from an HTTP endpoint configured in an INI file and lets the user
''' accept and print, reprint, cancel, or approve or reject a refund for the selected order. Load
''' starts Timer1, and its first tick runs Init_Data, which sets sAddress, posts
''' GET_PUSH_ORDER_INFO, turns the JSON reply into dTA_Table and binds it to PC. Picking an item in
''' TA1 to TA4 runs TA1_ItemSelectOK, which fills text_print_log and sets which action buttons show
''' from that row's accept_order and tk columns. Each action handler posts a command for the
''' selected order_id. On success it edits the row in place and calls TA1_ItemSelectOK and Show_Data
''' again instead of reloading. The actions depend on Init_Data having set sAddress.
''' </summary>
Public Class frm_Take_Away_Show
    ''' <summary>
    ''' Holds the deserialized orders. PC binds to its DefaultView, so edits made through dRow in
    ''' the handlers change this table.
    ''' </summary>
    Dim dTA_Table As DataTable = Nothing
    ''' <summary>
    ''' Set only by Init_Data. It stays empty when the INI entry is missing, and every action
    ''' handler then stops with the same message.
    ''' </summary>
    Dim sAddress As String = ""
    Private Sub Init_Data()
        Dim sPushSection = PublicDim.get_Take_Away_Push_Section()
        ' The section name is "push" followed by PublicDim.get_Take_Away_Push_Section(). An empty
        ' Address stops here, and every action button repeats the same check.
        sAddress = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push" & sPushSection, "Address", "")
        ' Returning here leaves dTA_Table as Nothing and PC unbound, so no item can be selected.
        If sAddress = "" Then
            MsgBox("没有发现设置[推送]的请求地址!")
            Return
        End If

        Dim DParas As New System.Collections.Generic.Dictionary(Of String, String)
        Dim sPost As String = ""
        Try
            ' The progress form is opened with False and closed in Finally with True. Finally also
            ' runs on the Exit Sub and exception paths.
            ShowVipForm("外卖", "正在得到外卖订单...", "", False)
            ' Every request in this form sends the same identifying fields (ny, no1, jqh, sky,
            ' lsh, form, info) with a different command in c.
            DParas.Add("c", "GET_PUSH_ORDER_INFO")
            DParas.Add("push_mode", "外卖")
            DParas.Add("ny", XsUse.Ny)
            DParas.Add("no1", XsUse.Sc)
            DParas.Add("jqh", XsUse.Jqh)
            DParas.Add("sky", XsUse.Sky)
            DParas.Add("lsh", XsUse.Lsh)
            DParas.Add("form", "SALE_GM")
            DParas.Add("info", smartOneLight.NetTools.getClientInfo("", "", "|"))

            sPost = smartOneLight.Web_Tools.Post_Super(sAddress, DParas, Nothing, 10000)


            ' The reply's length is the only test of success. A reply of 200 characters or fewer,
            ' such as a 60-character error text, is shown as-is and nothing is bound.
            If sPost.Length <= 200 Then '有错误
                MsgBox(sPost)
                Exit Sub
            End If

            ' The Object result is assigned to a DataTable by implicit conversion. Later code
            ' reads the columns print_info, order_type, accept_order, tk and order_id from its
            ' rows.
            dTA_Table = JsonClass.JsonTools.Json_To_Object_super(sPost, GetType(DataTable))

            PC.Init(True)
            PC.Filter.FilterFields = "*"
            PC.DataSource = dTA_Table.DefaultView
            ' Selects the first row once the view is bound.
            PC.MoveRow(0)
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ShowVipForm("外卖", "正在得到外卖订单...", "", True)
        End Try

    End Sub
    Private Sub frm_Take_Away_Show_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            butt_Quit_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub frm_Take_Away_Show_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The timer lets Load return and the form appear before the blocking HTTP request in
        ' Init_Data starts.
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping first makes the tick run once. Without it, Init_Data would re-post and rebind
        ' on every interval.
        Timer1.Stop()
        Init_Data()
    End Sub

    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves all four item controls. The action handlers also call it directly after
    ''' changing dRow, so it must rebuild the button state from the row alone. The casts throw if
    ''' the item is not a Take_Away_Info.
    ''' </summary>
    Private Sub TA1_ItemSelectOK(ByVal oControl As GroupPageBrower.GmItem) Handles TA4.ItemSelectOK, TA3.ItemSelectOK, TA2.ItemSelectOK, TA1.ItemSelectOK
        text_print_log.Text = CType(oControl, Take_Away_Info).dRow("print_info").ToString
        text_print_log.SelectedText = ""

        Dim sTK As String = ""
        Dim sOrder_Type As String = ""
        Dim sAccept As String = ""

        sOrder_Type = CType(oControl, Take_Away_Info).dRow("order_type")
        ' Under VB conversion rules, a DBNull in accept_order makes this assignment throw.
        sAccept = CType(oControl, Take_Away_Info).dRow("accept_order")

        ' Everything is hidden first, so each state shows only its own buttons.
        butt_accept_and_Print.Visible = False
        butt_canc_order.Visible = False
        butt_Tk_Not.Visible = False
        butt_Tk_Ok.Visible = False
        text_tk.Visible = False

        ' For a cancelled order the early Return also skips the tk check, so the refund buttons
        ' and text_tk stay hidden even when tk has a value.
        If sAccept = "已取消" Then
            Return
        ElseIf sAccept = "已接单" Then
            ' The caption also works as a mode flag: butt_accept_and_Print_Click checks for this
            ' exact text to reprint instead of calling the server.
            butt_accept_and_Print.Text = "再次打印"
            butt_canc_order.Visible = True
            butt_accept_and_Print.Visible = True
        Else
            butt_accept_and_Print.Text = "接单并打印"
            butt_canc_order.Visible = True
            butt_accept_and_Print.Visible = True
        End If

        ' A non-empty tk shows its text and both refund buttons. An empty value hides all three.
        sTK = CType(oControl, Take_Away_Info).dRow("tk").ToString

        If sTK = "" Then

            text_tk.Text = ""
            text_tk.Visible = False
        Else

            text_tk.Text = sTK
            text_tk.Visible = True
        End If

        butt_Tk_Not.Visible = Not (sTK = "")
        butt_Tk_Ok.Visible = Not (sTK = "")


    End Sub
    Private Sub butt_accept_and_Print_Click(sender As Object, e As EventArgs) Handles butt_accept_and_Print.Click

        If sAddress = "" Then
            MsgBox("没有发现设置[推送]的请求地址!")
            Return
        End If

        ' Reprinting sends the current text_print_log contents to the printer with no server
        ' request.
        If butt_accept_and_Print.Text = "再次打印" Then
            If Not oEscPrint Is Nothing And text_print_log.Text.Trim.Length > 0 Then
                oEscPrint.PrintData.printString(text_print_log.Text)
            End If

            Return
        End If



        Dim [oR] As DataRow
        Dim DParas As New System.Collections.Generic.Dictionary(Of String, String)
        Dim sPost As String = ""
        Dim sOrder_Id As String = ""
        Try

            ' Returns Nothing when no item is selected. That case shows a message before the
            ' progress form opens.
            [oR] = PC.getSelectDataRow
            If [oR] Is Nothing Then
                MsgBox("输入行数据为空白!")
                Return
            End If

            sOrder_Id = [oR]("order_id").ToString

            ShowVipForm("外卖", "正在接受订单...", "", False)

            DParas.Add("c", "MD_ACCEPT_ORDER")
            DParas.Add("push_mode", "外卖")
            DParas.Add("order_id", sOrder_Id)
            DParas.Add("ny", XsUse.Ny)
            DParas.Add("no1", XsUse.Sc)
            DParas.Add("jqh", XsUse.Jqh)
            DParas.Add("sky", XsUse.Sky)
            DParas.Add("lsh", XsUse.Lsh)
            DParas.Add("form", "SALE_GM")
            DParas.Add("info", smartOneLight.NetTools.getClientInfo("", "", "|"))

            sPost = smartOneLight.Web_Tools.Post_Super(sAddress, DParas, Nothing, 10000)

            ' Quotes become pipes, so a JSON reply {"data":"ok"} compares as {|data|:|ok|}. A
            ' plain OK is also accepted in any letter case.
            sPost = Replace(sPost, """", "|")
            If sPost <> "{|data|:|ok|}" And UCase(sPost) <> "OK" Then
                smartOneLight.Tools.ShowMsg(sPost, "外卖")
                Return
            End If

            ' Setting 已接单 and re-running TA1_ItemSelectOK switches the caption to 再次打印 and reloads
            ' text_print_log from print_info. The print below then uses the selected order's text.
            Dim oControl As GroupPageBrower.GmItem = PC.getSelectControl
            oControl.dRow("accept_order") = "已接单"
            TA1_ItemSelectOK(oControl)
            CType(oControl, Take_Away_Info).Show_Data()
            ' The inner Try means a printer error is reported as 打印出错 without undoing the accepted
            ' state already written to the row.
            Try
                '2.0得到打印的数据
                If Not oEscPrint Is Nothing And text_print_log.Text.Trim.Length > 0 Then
                    oEscPrint.PrintData.printString(text_print_log.Text)
                End If
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "打印出错!")
            End Try

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ShowVipForm("外卖", "正在得到外卖订单...", "", True)
        End Try

    End Sub

    Private Sub butt_canc_order_Click(sender As Object, e As EventArgs) Handles butt_canc_order.Click
        If sAddress = "" Then
            MsgBox("没有发现设置[推送]的请求地址!")
            Return
        End If
        Dim [oR] As DataRow
        Dim DParas As New System.Collections.Generic.Dictionary(Of String, String)
        Dim sPost As String = ""
        Dim sOrder_Id As String = ""
        Try

            [oR] = PC.getSelectDataRow
            If [oR] Is Nothing Then
                MsgBox("输入行数据为空白!")
                Return
            End If

            sOrder_Id = [oR]("order_id").ToString
            ShowVipForm("外卖", "正在接受订单...", "", False)
            DParas.Add("c", "MD_CANC_ORDER")
            DParas.Add("push_mode", "外卖")
            DParas.Add("order_id", sOrder_Id)
            DParas.Add("ny", XsUse.Ny)
            DParas.Add("no1", XsUse.Sc)
            DParas.Add("jqh", XsUse.Jqh)
            DParas.Add("sky", XsUse.Sky)
            DParas.Add("lsh", XsUse.Lsh)
            DParas.Add("form", "SALE_GM")
            DParas.Add("info", smartOneLight.NetTools.getClientInfo("", "", "|"))
            sPost = smartOneLight.Web_Tools.Post_Super(sAddress, DParas, Nothing, 10000)
            ' Cancel, approve-refund and reject-refund succeed only on the exact string OK:
            ' case-sensitive, with no JSON form. Any other reply goes to ShowVipFormFix.
            If sPost <> "OK" Then
                ShowVipFormFix("外卖", sPost, "", False)
                Return
            End If

            Dim oControl As GroupPageBrower.GmItem = PC.getSelectControl
            ' Once the row is marked 已取消, TA1_ItemSelectOK hides every action button for this
            ' order.
            oControl.dRow("accept_order") = "已取消"
            TA1_ItemSelectOK(oControl)
            CType(oControl, Take_Away_Info).Show_Data()
            ShowVipForm("外卖", "成功接单", "", False)
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ShowVipForm("外卖", "正在得到外卖订单...", "", True)
        End Try
    End Sub

    Private Sub butt_Tk_Ok_Click(sender As Object, e As EventArgs) Handles butt_Tk_Ok.Click
        If sAddress = "" Then
            MsgBox("没有发现设置[推送]的请求地址!")
            Return
        End If
        Dim [oR] As DataRow
        Dim DParas As New System.Collections.Generic.Dictionary(Of String, String)
        Dim sPost As String = ""
        Dim sOrder_Id As String = ""
        Try

            [oR] = PC.getSelectDataRow
            If [oR] Is Nothing Then
                MsgBox("输入行数据为空白!")
                Return
            End If

            sOrder_Id = [oR]("order_id").ToString
            ShowVipForm("外卖", "正在接受退款...", "", False)
            DParas.Add("c", "MD_ACCEPT_REFUND")
            DParas.Add("push_mode", "外卖")
            DParas.Add("order_id", sOrder_Id)
            DParas.Add("ny", XsUse.Ny)
            DParas.Add("no1", XsUse.Sc)
            DParas.Add("jqh", XsUse.Jqh)
            DParas.Add("sky", XsUse.Sky)
            DParas.Add("lsh", XsUse.Lsh)
            DParas.Add("form", "SALE_GM")
            DParas.Add("info", smartOneLight.NetTools.getClientInfo("", "", "|"))
            ' A fixed reason text goes with every approval.
            DParas.Add("reason", "门店缺货同意退款")
            sPost = smartOneLight.Web_Tools.Post_Super(sAddress, DParas, Nothing, 10000)
            If sPost <> "OK" Then
                ShowVipFormFix("外卖", sPost, "", False)
                Return
            End If

            Dim oControl As GroupPageBrower.GmItem = PC.getSelectControl
            ' DataRow column lookup ignores case, so this clears the tk column. The refresh then
            ' hides text_tk and both refund buttons.
            oControl.dRow("TK") = ""
            TA1_ItemSelectOK(oControl)
            CType(oControl, Take_Away_Info).Show_Data()

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ShowVipForm("外卖", "正在得到外卖订单...", "", True)
        End Try
    End Sub

    Private Sub butt_Tk_Not_Click(sender As Object, e As EventArgs) Handles butt_Tk_Not.Click
        If sAddress = "" Then
            MsgBox("没有发现设置[推送]的请求地址!")
            Return
        End If
        Dim [oR] As DataRow
        Dim DParas As New System.Collections.Generic.Dictionary(Of String, String)
        Dim sPost As String = ""
        Dim sOrder_Id As String = ""
        Try

            [oR] = PC.getSelectDataRow
            If [oR] Is Nothing Then
                MsgBox("输入行数据为空白!")
                Return
            End If

            sOrder_Id = [oR]("order_id").ToString
            ShowVipForm("外卖", "正在驳回退款...", "", False)
            ' This differs from butt_Tk_Ok_Click only in the command and reason sent. Both clear
            ' tk locally once the server replies OK.
            DParas.Add("c", "MD_NOT_REFUND")
            DParas.Add("push_mode", "外卖")
            DParas.Add("order_id", sOrder_Id)
            DParas.Add("ny", XsUse.Ny)
            DParas.Add("no1", XsUse.Sc)
            DParas.Add("jqh", XsUse.Jqh)
            DParas.Add("sky", XsUse.Sky)
            DParas.Add("lsh", XsUse.Lsh)
            DParas.Add("form", "SALE_GM")
            DParas.Add("info", smartOneLight.NetTools.getClientInfo("", "", "|"))
            DParas.Add("reason", "门店驳回同意退款")
            sPost = smartOneLight.Web_Tools.Post_Super(sAddress, DParas, Nothing, 10000)
            If sPost <> "OK" Then
                ShowVipFormFix("外卖", sPost, "", False)
                Return
            End If

            Dim oControl As GroupPageBrower.GmItem = PC.getSelectControl
            oControl.dRow("TK") = ""
            TA1_ItemSelectOK(oControl)
            CType(oControl, Take_Away_Info).Show_Data()

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ShowVipForm("外卖", "正在得到外卖订单...", "", True)
        End Try
    End Sub
End Class
