' Runs the sales day-end closing. The dialog shows the current sales date and proposes the next
' day as the new one. On confirmation it writes a day-end marker and snapshot files, saves the new
' date, reopens the sales data and ends the program. Key presses in ProcessCmdKey and the click
' handlers lead into AddDay and JzOk, and AddDay acts only while MoreDay is on, which F12 toggles.
' JzOk calls WriteJzBz, which creates the upload folders and then calls Del_Ls to remove old files
' before writing new ones. SetRq has to fill both date boxes before JzOk or the arrow keys are
' used, because both parse that text.
Imports smartOneLight
Imports System.IO
Imports System.Data.SqlTypes

Public Class SaleNyJz
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Comparer that orders FileInfo objects by their Name text.
    ''' </summary>
    Private Class DirComparer
        Implements IComparer

        ' 文件名称比较
        Private Function Compare(ByVal Obj1 As Object, ByVal Obj2 As Object) As Integer Implements IComparer.Compare
            Dim info1 As System.IO.FileInfo = TryCast(Obj1, System.IO.FileInfo)
            Dim info2 As System.IO.FileInfo = TryCast(Obj2, System.IO.FileInfo)
            ' CInt of True is -1 and of False is 0, so the result is -1 when the first name sorts
            ' lower and 0 otherwise. An argument that is not a FileInfo leaves info1 or info2 as
            ' Nothing, and reading Name then throws.
            Return CInt(info1.Name < info2.Name)
        End Function
    End Class

    ''' <summary>
    ''' Starts False, so date adjustment stays off until F12 turns it on.
    ''' </summary>
    Private _MoreDay As Boolean = False
    Public Property MoreDay() As Boolean
        Get
            Return _MoreDay
        End Get
        Set(ByVal value As Boolean)
            _MoreDay = value
            ' On shows the up/down buttons and a white hint, and off hides them and shows a red
            ' hint. AddDay also checks this flag, so the keyboard arrows are blocked as well.
            If value Then
                lab_MoreDay.Text = "按F12可以启动多日期调整(可以调整)"
                lab_MoreDay.ForeColor = Color.White
                buttUp.Visible = True
                buttDown.Visible = True
            Else
                lab_MoreDay.Text = "按F12可以启动日期调整(现在禁止调整)"
                lab_MoreDay.ForeColor = Color.Red
                buttUp.Visible = False
                buttDown.Visible = False
            End If
        End Set
    End Property

    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' KeyCode drops the modifier bits, so Shift+1, for example, still matches D1 below.
        ' Setting Handled on e does not stop the base call at the end.
        Dim e As New KeyEventArgs(keyData Or Control.ModifierKeys)
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            AddDay(1)
        End If

        If e.KeyCode = Keys.Down Then
            e.Handled = True
            AddDay(-1)
        End If
        ' Esc and both zero keys close the dialog, and both one keys run the closing, as clicking
        ' labJzOk does.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.D0 Or e.KeyCode = Keys.NumPad0 Then
            e.Handled = True
            Me.Close()
        End If

        If e.KeyCode = Keys.D1 Or e.KeyCode = Keys.NumPad1 Then
            e.Handled = True
            JzOk()
        End If

        If e.KeyCode = Keys.F12 Then
            ' F12 toggles MoreDay only when the stored password is neither NO_PASS nor empty and
            ' equals today's date formatted yyyyMMdd, so the same key turns it on and off.
            Dim PWD As String = Tools.GetPassWord("GM_Password", "*")
            If PWD <> "NO_PASS" And PWD <> "" Then
                If PWD = Format(Date.Now, "yyyyMMdd") Then
                    Me.MoreDay = Not Me.MoreDay
                End If
            End If

        End If

        e.Handled = True
        ' Every key, matched above or not, still goes to the base processing.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Public Sub SetRq(ByVal sNy As String)
        ' sNy must parse with Date.Parse or this throws. The proposed closing date is the next
        ' calendar day, so a month's last day becomes the first of the next month.
        Dim d_Ny As Date = Date.Parse(sNy)
        d_Ny = d_Ny.AddDays(1)
        Me.textNow.Text = sNy
        Me.textJzNy.Text = Format(d_Ny, "yyyy-MM-dd")
    End Sub
    Private Sub AddDay(ByVal iDay As Int16)

        If Not MoreDay Then Return
        ' The box is parsed again on each call, so typed text that is not a valid date throws
        ' here.
        Dim d_NowLabel As Date = Date.Parse(Me.textJzNy.Text)
        d_NowLabel = d_NowLabel.AddDays(iDay)
        Me.textJzNy.Text = Format(d_NowLabel, "yyyy-MM-dd")
    End Sub


    ''' <summary>
    ''' WriteJzBz calls this after it creates both folders, because GetFiles throws on a missing
    ''' folder.
    ''' </summary>
    Private Sub Del_Ls(ByVal sJz_ny As String)
        Dim io As String = PublicDim.PPara.WcfEfPath_New & "\A_NEW_Data"
        Dim io2 As String = PublicDim.PPara.WcfEfPath_New & "\A_NEW_SP"
        '删除 WCF 上传目录
        If My.Computer.FileSystem.DirectoryExists(PublicDim.PPara.WcfEfPath) Then
            ' The whole WcfEfPath folder and its contents are removed on every closing, whatever
            ' the dates.
            My.Computer.FileSystem.DeleteDirectory(PublicDim.PPara.WcfEfPath, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If

        ' The cutoff is 50 days before the closing date, or before today when that is empty. It is
        ' formatted yyyy-MM-dd so that it compares as text with the file names.
        Dim sName As String = Format(Date.Now.AddDays(-50), "yyyy-MM-dd")
        If sJz_ny <> "" Then
            Dim dd As Date = Date.Parse(sJz_ny)
            sName = Format(dd.AddDays(-50), "yyyy-MM-dd")
        End If

        Dim dirInfo As New DirectoryInfo(io)
        Dim fArr As FileInfo() = dirInfo.GetFiles()

        For Each Fsr As FileInfo In fArr
            Try
                ' Names that start with an earlier yyyy-MM-dd date, like those WriteJzBz writes,
                ' are deleted. A name holding exactly the cutoff date plus a suffix sorts after
                ' the bare date and is kept. A failed deletion is logged and the loop goes on.
                If Fsr.Name <= sName Then
                    My.Computer.FileSystem.DeleteFile(Fsr.FullName)
                End If
            Catch ex As Exception
                smartOneLight.Tools.Write_log_Err(ex, "日结", "", 1024000)
            End Try
        Next


        dirInfo = New DirectoryInfo(io2)
        fArr = dirInfo.GetFiles()
        ' The same date pruning is applied to the snapshot folder.
        For Each Fsr As FileInfo In fArr
            Try
                If Fsr.Name <= sName Then
                    My.Computer.FileSystem.DeleteFile(Fsr.FullName)
                End If
            Catch ex As Exception
                smartOneLight.Tools.Write_log_Err(ex, "日结", "", 1024000)
            End Try
        Next
    End Sub
    ''' <summary>
    ''' 写日结标志
    ''' </summary>
    ''' <param name="disEDF">是否写单位文件</param>
    ''' <param name="sJzNy">日结日期</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function WriteJzBz(ByVal disEDF As Boolean, ByVal sJzNy As String) As Boolean


        ' Marker record with type RJ, item JZBZ, zero quantity and amount, a new GUID as onlyid
        ' and the closing date in yyy. Only the block after the Try writes it.
        Dim xs As New seaPosTableInfo.xsInfo
        Dim io As String = PublicDim.PPara.WcfEfPath_New & "\A_NEW_Data"
        Dim io2 As String = PublicDim.PPara.WcfEfPath_New & "\A_NEW_SP"

        xs.ny.value = PublicDim.XsUse.Ny
        xs.bz.value = "RJ" '表示临时的类型,RJ为日结单
        xs.spno.value = "JZBZ"
        xs.longmc.value = "[" & PublicDim.XsUse.Ny & "]jqh=" & PublicDim.XsUse.Jqh & " Sky=" & PublicDim.XsUse.Sky & "日结"
        xs.sc.value = PublicDim.XsUse.Sc
        xs.jqh.value = PublicDim.XsUse.Jqh
        xs.sky.value = PublicDim.XsUse.Sky
        xs.ctime.value = Format(Date.Now, "HH:mm:ss")

        xs.yyy.value = sJzNy
        xs.SetDateTime()
        xs.xssl.value = 0
        xs.zkje.value = 0
        xs.onlyid.value = Guid.NewGuid.ToString

        ' The root, data and snapshot folders must exist before Del_Ls lists the last two.
        If Not My.Computer.FileSystem.DirectoryExists(PublicDim.PPara.WcfEfPath_New) Then
            My.Computer.FileSystem.CreateDirectory(PublicDim.PPara.WcfEfPath_New)
        End If
        If Not My.Computer.FileSystem.DirectoryExists(io) Then
            My.Computer.FileSystem.CreateDirectory(io)
        End If
        If Not My.Computer.FileSystem.DirectoryExists(io2) Then
            My.Computer.FileSystem.CreateDirectory(io2)
        End If
        '删除多余日结文件
        Del_Ls(sJzNy)
        Try
            ' Returning here skips the snapshot files and also the marker insert after the Try
            ' block.
            If Not disEDF Then Return True
            Dim sSql As String = ""
            ' The Decl edition reads zsp0 when the store code is ALL_ in any letter case and sc0
            ' for other stores. Every other edition reads zsp0.
            If PublicDim.meVer = XsClass.XsSetInfo.AppVer.Decl Then
                If UCase(PublicDim.XsUse.Para.Scno.Value) = "ALL_" Then
                    sSql = "select * from zsp0 "
                Else
                    sSql = "select * from sc0 "
                End If
            Else
                '按单位日结 C.S.Z.D 档案(暂时使用) 
                sSql = "select * from zsp0 "
            End If
            '生成单位文件
            Dim TmpDt As DataTable = PublicDim.Acc.GetDataTable(sSql, "Table")
            ' A Nothing table writes no files, but the function goes on. Any earlier files for
            ' this date are replaced by a copy of AccData.Mdb and an XML dump with schema.
            If TmpDt IsNot Nothing Then
                TmpDt.TableName = "Table_Rj"
                If My.Computer.FileSystem.FileExists(io & "\" & sJzNy & "_AccData.Mdb") Then
                    My.Computer.FileSystem.DeleteFile(io & "\" & sJzNy & "_AccData.Mdb")
                End If
                My.Computer.FileSystem.CopyFile(PublicDim.PPara.WcfDpath & "\AccData.Mdb", io & "\" & sJzNy & "_AccData.Mdb", True)

                If My.Computer.FileSystem.FileExists(io2 & "\" & sJzNy & "_Sp.EFD") Then
                    My.Computer.FileSystem.DeleteFile(io2 & "\" & sJzNy & "_Sp.EFD")
                End If
                TmpDt.WriteXml(io2 & "\" & sJzNy & "_Sp.EFD", XmlWriteMode.WriteSchema)
            End If
            ' Lite on MySql copies zsp0 into Md_Rj under the sales date once. If a row for that
            ' date with no1 ALL_ already exists, it returns True at once. Quotes in the date are
            ' doubled.
            If PublicDim.meVer = XsClass.XsSetInfo.AppVer.Lite Then
                If PublicDim.myDbType = DbFactory.DbFactory.DbType.MySql Then
                    Dim ssql2 As String
                    ssql2 = "select top 1 'Y' from md_rj where ny='" & Replace(PublicDim.XsUse.Ny, "'", "''") & "'  and no1='ALL_'"
                    'update 说明表已经有当前数据,不进行追加
                    Dim ssos As String = ""
                    ssos = PublicDim.Acc.RunOneOne(ssql2, "V")
                    If ssos = "Y" Then
                        Return True
                    Else
                        ssql2 = "insert into Md_Rj  select '{0}',no1,spno,bz,longmc,flno,flno2,gz,mrcs,iftt,ifxs,dssl,jhj,lsj,psj,hyj,pfj,hcj,tbcb,pjjhj,chgdate,chgtime,chgmode from zsp0"
                        ssql2 = String.Format(ssql2, Replace(PublicDim.XsUse.Ny, "'", "''"))
                        PublicDim.Acc.RunSqlIud(ssql2)
                    End If

                End If
            End If
        Catch ex As Exception
            ' Any error in the file or database steps is shown and returns False, which JzOk
            ' treats as failure.
            MsgBox(ex.Message)
            Return False
        End Try
        If PublicDim.meVer <> XsClass.XsSetInfo.AppVer.Lite Then
            ' Editions other than Lite run the same statement keyed on onlyid twice, first in
            ' ModeOneRecord and then in ModeUpdate. AccXs is left in ModeUpdate.
            Dim sSqlCmd As String = xs.InsertString("onlyid", "", False, True) '源程序为强制update标志,更改为开单时的控制
            PublicDim.AccXs.SetMode(IAccSqliteInterFace.E_SetMode.ModeOneRecord)
            PublicDim.AccXs.RunSqlIud(sSqlCmd)
            PublicDim.AccXs.SetMode(IAccSqliteInterFace.E_SetMode.ModeUpdate)
            PublicDim.AccXs.RunSqlIud(sSqlCmd)
        End If

        Return True
    End Function
    Private Sub JzOk()
        ' Both boxes hold yyyy-MM-dd text, so text order is date order, and an equal or earlier
        ' closing date is refused.
        If Me.textJzNy.Text <= Me.textNow.Text Then
            MsgBox("结账后日期不能小于或等于当前销售日期")
            Return
        End If
        Dim ny1 As Date = Date.Parse(Me.textJzNy.Text)
        Dim ny2 As Date = Date.Parse(Me.textNow.Text)
        Dim tmSpan As TimeSpan
        tmSpan = ny1 - ny2
        ' More than one day's gap asks for confirmation. A closing date two days after the sales
        ' date gives Days = 2 and a prompt, while the next day gives 1 and no prompt.
        If tmSpan.Days > 1 Then
            If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("结账后日期比当前销售日期大1天以上,是否确认结账", "NO", "系统提示") = "N" Then Return
        End If
        ' The progress form is shown before the prompts, and Finally disposes it on each Return
        ' path.
        Dim frm As New frmMustShowUpdate
        Try
            frm.dAutoClose = True
            frm.sShow = "正在进行日结,日期为:【" & PublicDim.XsUse.Ny & "】"
            frm.sTitle = "日结"
            frm.ShowForm()
            frm.Show()
            System.Windows.Forms.Application.DoEvents()
            Dim s时间提示 As String = ""

            Dim s当前时间 As String = Format(Date.Now, "HH:mm:ss")
            ' HH:mm:ss text is compared with the configured Rjts time. Before that time the prompt
            ' only adds a warning and does not block.
            If s当前时间 < PublicDim.XsUse.Para.Rjts.Value Then
                s时间提示 = "(未到日结时间,日结时间为每天[" & PublicDim.XsUse.Para.Rjts.Value & "]之后)"
            End If

            If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("是否确认日结!!" & vbCrLf & s时间提示, "NO", "系统提示") = "N" Then Return
            If PublicDim.meVer <> XsClass.XsSetInfo.AppVer.Lite Then
                Dim iCount As Integer = 0
                PublicDim.AccXs.SetMode(IAccSqliteInterFace.E_SetMode.ModeOneRecord)
                ' Rows still in the local xs table trigger a warning that the user may accept or
                ' cancel.
                iCount = CInt(PublicDim.AccXs.RunOneOne("select count(*) from xs", "N"))
                If Val(iCount) > 0 Then
                    If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("【注意】" & vbCrLf & "    有未上传的数据!!" & vbCrLf & "   【报数】时请注意请跟财务说明情况(避免发生财务纠纷)" & vbCrLf & " 是否继续日结??", "NO", "系统提示") = "N" Then Return
                End If
            End If
            Try
                ' The new date is saved only after WriteJzBz, with snapshot files on, reports
                ' success.
                If Not WriteJzBz(True, Me.textJzNy.Text) Then
                    MsgBox("日结不成功!!请重试!!")
                    Return
                End If
                PublicDim.SaveJzNy(Me.textJzNy.Text)

                MessageBox.Show("本次日结成功!!点【确认】按钮就会退出系统,请重新启动系统使用新的销售日期进行工作!!", "日结成功", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                PublicDim.WriteError(ex, "")
                MsgBox("结账失败,请重试!!")
                Return
            End Try

            '日结完成
            '需要退出系统,在重新选择好日期再进入
            PublicDim.XsUse.JzOk(Me.textJzNy.Text)
            ' Sales state is reloaded and the connections are re-pointed. Lite goes through
            ' ACC_MakeOhterPath, and other editions go to Xs plus the sales date .Mdb in
            ' XsDataPath. Both then sync and rebind XsSet.
            PublicDim.XsUse.LoadSale()
            '零售版,使用原来的 Xs.EVS 复活附件的方式
            If PublicDim.meVer = XsClass.XsSetInfo.AppVer.Lite Then
                ' The Lite edition's sales stay on the server that ACC_MakeOhterPath names.
                PublicDim.ACC_MakeOhterPath(PublicDim.Acc)
                PublicDim.Acc.SyncMdbXs()
                PublicDim.XsSet.SetAcc(PublicDim.Acc, PublicDim.AccXs)

            Else
                PublicDim.Acc.MakeOtherPath(PublicDim.PPara.WcfDpath, "AccData.Mdb", PublicDim.PPara.XsDataPath, "Xs" & PublicDim.XsUse.Ny & ".Mdb")

                PublicDim.Acc.SyncMdbXs()

                PublicDim.XsSet.SetAcc(PublicDim.Acc, PublicDim.AccXs)
            End If

            ' The End after this message ends the whole application, as the earlier message asks
            ' the user to restart.
            MsgBox("结账成功!!当前的销售日期已经是【" & Me.textJzNy.Text & "】")
            End
        Catch ex As Exception
            ' Errors outside the inner Try, such as those from the reload steps, show a general
            ' message and then the exception text.
            MsgBox("数据库有问题!请联系公司!!")
            MsgBox(ex.Message)
        Finally
            If Not frm Is Nothing Then
                frm.Dispose()
            End If
        End Try
    End Sub
    Private Sub buttUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttUp.Click
        ' The button is only visible while MoreDay is on, and AddDay checks the flag as well.
        ' Focus goes back to the date box.
        AddDay(1)
        textJzNy.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttDown.Click
        AddDay(-1)
        textJzNy.Focus()
    End Sub

    Private Sub labJzOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labJzOk.Click
        ' Clicking this label runs the same closing as the 1 key.
        JzOk()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ' Clicking this label closes the dialog without closing the day.
        Me.Close()
    End Sub
End Class
