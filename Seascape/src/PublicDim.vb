' Holds the process-wide state of the point-of-sale application and its entry point: parameter and
' version settings, database factories, device templates and cached lookup tables. main checks for
' a single running copy and the launch argument, and records the install root in an INI file under
' the Windows directory. InitApplication then reads the parameter file, builds the databases and
' loads the device templates before the login form runs. Each Load method opens a short-lived
' database factory aimed by ACC_MakeOhterPath, reads tables into this module's DataTable fields or
' into XsSet, and closes the factory in Finally. Failures are written by WriteError to a per-day
' log file.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Esc_Print
Imports ICCard_APP
Imports IAccSqliteInterFace
Imports JsonClass.CN_Ym
Imports JsonClass.CN_Ym.ReqData
Imports JsonClass.IDBase
Imports JsonClass.Kitchen
Imports JsonClass.商业Client
Imports MyResource
Imports ParaInfoClass
Imports Proc_Sf
Imports ProcInfoClass
Imports smartOneLight
Imports smartOneLight.GetMsg
Imports smartOneLight.Tools
Imports System.IO
Imports System.Text
Imports TouchPro
Imports VerUpdateTools
Imports VipTableInfo
Imports VposWcfClass
Imports XsClass
Imports XsClass.SkyCodeInfo
Imports XsClass.XsSetInfo
Imports XsClass.XsUseInfo
Friend Module PublicDim
	''' <summary>
	''' Created in main and run as the application's message loop; main returns once it closes.
	''' </summary>
	Private frmUserLogin As frmLogin

	''' <summary>连锁单版本时是Main的SmartLite控件，直营店时是MicrocodeMain的smallLite控件</summary>
	Public SmartLiteMain As SmartLite.ucSeaPosMain

	''' <summary>当前用的授权号 CurrentSky.</summary>
	Public CurrentSky As SkyCodeInfo

	''' <summary>系统场景紧要设置</summary>
	Public XsSet As XsSetInfo

	''' <summary>
	''' Created in main only after InitApplication, so meVer and PPara.DataTime already hold values
	''' from the parameter file; released once the login form closes.
	''' </summary>
	Public VposWcf As VposWcfClass.VposWcfClass

	''' <summary>
	''' Option flag values for the Windows ExitWindowsEx call declared below.
	''' </summary>
	Private Const EWX_LogOff As Long = 0
	Private Const EWX_SHUTDOWN As Long = 1
	Private Const EWX_REBOOT As Long = 2
	Private Const EWX_FORCE As Long = 4

	Private Declare Ansi Function ExitWindows Lib "User32" Alias "ExitWindowsEx" (ByVal dwOptions As Long, ByVal dwReserved As Long) As Long

	''' <summary>
	''' Set in main by taking the parent path of AppPath twice, then written to the INI file under
	''' the Windows directory.
	''' </summary>
	Public sSea_Path As String = ""
	''' <summary>允许注册的日期限制</summary>
	Public RegSaleCount As Integer = 5

	Public isReg As Boolean = False
	''' <summary>
	''' InitApplication replaces this default by parsing sCodeDbType case-insensitively; every
	''' DbFactory this module creates uses it.
	''' </summary>
	Public myDbType As DbFactory.DbFactory.DbType = DbFactory.DbFactory.DbType.ACCESS

	''' <summary>
	''' Raw DbType text from the [App] section. A name that matches no DbType member makes
	''' Enum.Parse throw, and main's Catch then logs it and skips the login form.
	''' </summary>
	Public sCodeDbType As String = "ACCESS"

	''' <summary>
	''' InitApplication sets oldVer from meVer right after parsing, so both start equal; only meVer
	''' picks the Lite database paths and the Lite flag on VposWcf.
	''' </summary>
	Public oldVer As XsClass.XsSetInfo.AppVer = XsClass.XsSetInfo.AppVer.Normal
	Public meVer As XsClass.XsSetInfo.AppVer = XsClass.XsSetInfo.AppVer.Normal
	Public SaleMainShow As PublicDim.MainShowMode = PublicDim.MainShowMode.超市
	Public P_XjQl As String = "N"

	''' <summary>销售界面 与销售界面的快捷按钮都有关联</summary>
	Public FrmXs As SaleMain = Nothing
	Public frmXs_Touch As SaleMainTouch = Nothing

	''' <summary>
	''' Built in InitApplication with identical paths. Each Load method declares its own local Acc
	''' that shadows this field, so those methods never use these instances.
	''' </summary>
	Public Acc As DbFactory.DbFactory = Nothing
	Public AccXs As DbFactory.DbFactory = Nothing

	Public Kproc As New ProcInfoClass.ProcInfo
	Public PPara As ParaInfoClass.ParaInfo = New ParaInfoClass.ParaInfo

	Public dSp As New DataTable

	''' <summary>自定义的促销组</summary>
	Public dCxZdy As System.Data.DataTable = Nothing
	''' <summary>
	''' Filled by LoadQuickData; each keeps its previous contents when its source table does not
	''' exist.
	''' </summary>
	Public dQuickSale1 As System.Data.DataTable = Nothing
	Public dQuickSale2 As System.Data.DataTable = Nothing

	''' <summary>【增加】销售界面快捷按钮 第3个数据</summary>
	Public dQuickSale3 As System.Data.DataTable = Nothing

	''' <summary>促销表 df</summary>
	Public dCx1 As System.Data.DataTable = Nothing
	''' <summary>条件表 dx</summary>
	Public dCx2 As System.Data.DataTable = Nothing
	''' <summary>小计促销表 df</summary>
	Public dXjcx1 As System.Data.DataTable = Nothing
	''' <summary>小计促销表 dx</summary>
	Public dXjcx2 As System.Data.DataTable = Nothing
	Public Res As New MyResource.Res()

	Public Proc_Gm As New GM_Proc_SF
	Public Proc_Qt As New QT_Proc_SF
	'前台折扣
	Public Proc_ZkQt As New ZKQT_Proc_SF
	Public Proc_Zkdp As New ZKDP_Proc_SF '单品折扣
	Public Proc_ZkXj As New ZKXJ_Proc_SF
	''' <summary>
	''' InitApplication assigns PPara to XsUse.Para before LoadSale; XsUse.Ny names the monthly
	''' sales file and seeds the stored month in getJzNy.
	''' </summary>
	Public XsUse As New XsUseInfo
	''' <summary>扫描进的字符串</summary>
	Public sScanString As String = ""

	Private oComm As SerialPort = Nothing

	''' <summary>
	''' Printer, customer display and cash drawer templates, all loaded at the end of
	''' InitApplication.
	''' </summary>
	Public oEscPrint As New PrintClass

	'也就是价格和数量
	Public oEscDisPlay As New PrintClass
	Public oEscOpenBox As New PrintClass

	''' <summary>
	''' Base folder for Apay.dll and CallMain.Exe and for the Log folder; main derives sSea_Path
	''' from it.
	''' </summary>
	Public AppPath As String = AppDomain.CurrentDomain.SetupInformation.ApplicationBase

	''' <summary>判断是否是硬体出货 当前让 BarCode号码列的{先增加了  }</summary>
	Public Function is_Public_Do(ByVal sText As String) As Boolean
		' Mid is 1-based, so this is True only when the first two characters are both spaces: "
		' 12" gives True, while " 12" or "" gives False.
		If Mid(sText, 1, 2) = "  " Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>得到叫号设置的媒体路径</summary>
	Public Function Get_Cods_Take_Away_Info() As String
		Dim result As String = ""
		' Reads key info in section Take_Away of Take_Away_Info.Ini in the Wcf setup folder,
		' passing "" as the default.
		result = RIni(XsUse.Para.WcfSetupPath & "/Take_Away_Info.Ini", "Take_Away", "info", "")
		Return result
	End Function

	''' <summary>可以支援叫号的店家代号 Public Function</summary>
	Public Function Can_Use_Cods_TakeAway(ByVal sSc As String) As Boolean

		Dim sUsePush As String = ""

		' Checks keys push_use_cods_1 to push_use_cods_10 in [push]. Empty keys are skipped rather
		' than ending the scan, and the first list that contains sSc returns True.
		For i As Integer = 1 To 10
			sUsePush = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push", "push_use_cods_" & i.ToString(), "")
			If sUsePush <> "" Then


				If CheckScInList(sUsePush, sSc) Then
					Return True
				End If
			End If
		Next
		Return False
	End Function

	''' <summary>得到当前收银台的CODS叫号次数</summary>
	Public Function get_Take_Away_Push_Section() As String
		Dim s2 As String
		Dim sSc As String = ""
		Dim s1 As String = ""

		' Scans push_1 to push_100 in [push_take_away_setup] and returns "" at the first empty
		' key. Each value is split on "->": field 1 is the store list matched against XsUse.Sc,
		' and field 2 is the value returned on a match.
		For i As Integer = 1 To 100
			s2 = smartOneLight.Tools.RIni(XsUse.Para.WcfParaSetupFile, "push_take_away_setup", "push_" & i.ToString(), "")

			If s2 = "" Then
				Return ""
			End If

			sSc = smartOneLight.StringHelper.Getstring(s2, 1, "->", "V")
			s1 = smartOneLight.StringHelper.Getstring(s2, 2, "->", "V")

			' An entry with an empty store field is skipped and the scan goes on.
			If sSc = "" Then

			Else

				If smartOneLight.Tools.CheckScInList(sSc, XsUse.Sc) Then
					Return s1
				End If
			End If
		Next
		Return ""
	End Function

	Private Sub Command1_Click()
		ExitWindows(EWX_SHUTDOWN, &HFFFFFFFF)
	End Sub

	Private Sub Command2_Click()
		ExitWindows(EWX_REBOOT, &HFFFFFFFF)
	End Sub

	<STAThread>
	Public Sub main(ByVal args As String())

		' The count includes this process, so a value above 1 means another copy is running. End
		' stops the process at once.
		If ProcessesRunning("Seascape") > 1 Then
			MsgBox("已经有一个程序在运行了!!")
			End
		End If
		' Exactly one argument is required, and it must equal the literal checked next; any other
		' launch shows a message and ends.
		If args.Length <> 1 Then
			MsgBox("必须引导才能运行!!")
			End
		End If
		If args(0) <> "Szunzer" Then
			MsgBox("引导参数不正确,请使用引导程序运行")
			End
		End If
		' The folder under the Windows directory is created if needed, and the install root is
		' recorded under [Path] SEAPOS before anything that can throw.
		Dim MicrocodePath As String = System.Environment.GetEnvironmentVariable("windir") & "\Microcode"
		If My.Computer.FileSystem.DirectoryExists(MicrocodePath) = False Then
			My.Computer.FileSystem.CreateDirectory(MicrocodePath)
		End If
		Dim sReceiptPath As String = MicrocodePath & "\Microcode.Ini"

		sSea_Path = My.Computer.FileSystem.GetParentPath(AppPath)
		sSea_Path = My.Computer.FileSystem.GetParentPath(sSea_Path)
		MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(sReceiptPath, "Path", "SEAPOS", sSea_Path)

		' An exception from startup or from the login form's message loop is logged and shown
		' here, and main then returns, ending the process.
		Try
			InitApplication()

			VposWcf = New VposWcfClass.VposWcfClass()
			If meVer = XsClass.XsSetInfo.AppVer.Lite Then
				VposWcf.isLite = True
			End If

			' CInt throws on non-numeric DataTime text, which the Catch below handles.
			VposWcf.dataTime = CInt(PPara.DataTime.Value)

			frmUserLogin = New frmLogin()
			Application.Run(frmUserLogin)
			VposWcf = Nothing
		Catch ex As Exception
			XsClass.XsSetInfo.WriteError(ex, "")
			smartOneLight.Tools.ShowErr(ex, "")
		End Try

	End Sub

	''' <summary>获取指定程序运行的进程数</summary>
	Public Function ProcessesRunning(ByVal ProcessName As String) As Integer
		Try
			' GetUpperBound(0) is the array length minus one, so adding 1 gives the count. An
			' empty result has upper bound -1 and gives 0, and any exception also gives 0.
			Return Process.GetProcessesByName(ProcessName).GetUpperBound(0) + 1
		Catch
			Return 0
		End Try
	End Function

	''' <summary>每日任务中的，用类判断的方法，这个方法是客户另一个地方的需求问题了</summary>
	Public Sub show_Task_Job_Windows()
		Dim oFp As New frm_Task_Job()

		' ShowDialog is modal, so the caller waits until the task form closes.
		oFp.ShowDialog()
	End Sub

	''' <summary>恢复Apay.dll</summary>
	Public Sub recover_Apay_Dll(Optional ByVal dAuto As Boolean = False)
		Try

			' When the file exists and dAuto is False, the user must answer Y before it is deleted
			' and rewritten. With dAuto True an existing file is left untouched and nothing is
			' shown. A missing file is written from the embedded resource in either mode.
			If My.Computer.FileSystem.FileExists(AppPath & "\" & ("Apay.dll")) = True Then
				If dAuto = False Then
					If GetMsg.YesNo("文件已存在,是否重新【生成】??", "NO", "系统提示") <> "Y" Then
						Return
					End If
					My.Computer.FileSystem.DeleteFile(AppPath & "\" & "Apay.dll")
				End If

				If dAuto = True Then Return

			End If


			' Messages for success or failure appear only when dAuto is False, so the startup call
			' stays silent.
			System.IO.File.WriteAllBytes(AppPath & "\Apay.dll", My.Resources.apay)
			If dAuto = False Then
				smartOneLight.Tools.ShowVipFormFix("【恢复Apay.dll】", "已成功恢复!" & vbCrLf & "请再次结账!", "", False)
			End If
		Catch ex As Exception
			If dAuto = False Then
				smartOneLight.Tools.ShowVipFormFix("【恢复Apay.dll】", ex.Message, "", False)
			End If
		End Try

	End Sub

	''' <summary>
	''' 检查程序是否已经运行
	''' </summary>
	Private Function CheckisRun() As Boolean
		Dim oMutex As Mutex
		Dim ret As Boolean = False
		' ret is True only when this call created the named mutex; in that case it is released at
		' once, and otherwise a message is shown and the process ends.
		oMutex = New Mutex(True, "SeascapeVpos", ret)
		If ret Then
			oMutex.ReleaseMutex()
		Else
			MessageBox.Show("已经有一个程序在运行啦!!")
			End
		End If
	End Function

	Public Sub testIC()
		Dim oVipIC As New Microcode_IC_Vip()
		Dim ICPro As New ICProperty()

		oVipIC.ICPassword = PPara.ICCardPassword.Value
		oVipIC.ICType = E_ICType.Vip
		' Val turns non-numeric port text into 0 before CInt, so a bad setting does not throw
		' here.
		oVipIC.IC.port = CInt(Val(PPara.ICCardPort.Value))


		oVipIC.InitIC_Vip(ICPro)
		oVipIC.ClosePort()

		oVipIC.checkIC_Ready()
	End Sub

	''' <summary>
	''' 启动: 读入参数与销售现场、功能键、版本与销售界面([App] in Para.ini), 建立销售场景与两个数据库,
	''' 装入打印机、顾客显示牌、钱箱的模板.
	''' </summary>
	Private Sub InitApplication()
		' XsUse must hold PPara before LoadSale runs. The version, screen mode and database kind
		' come from the [App] section of the parameter file.
		Dim sParaFile As String = PPara.ParaFile
		XsUse.Para = PPara
		XsUse.LoadSale()
		' AppVer and SaleMainShow are parsed without ignoreCase, so their text must match member
		' names exactly; DbType is parsed case-insensitively, so "access" is accepted.
		meVer = [Enum].Parse(GetType(XsClass.XsSetInfo.AppVer), RIni(sParaFile, "App", "AppVer", "Normal"))
		oldVer = meVer
		SaleMainShow = [Enum].Parse(GetType(MainShowMode), RIni(sParaFile, "App", "SaleMainShow", "超市"))
		sCodeDbType = RIni(sParaFile, "App", "DbType", "ACCESS")
		myDbType = [Enum].Parse(GetType(DbFactory.DbFactory.DbType), sCodeDbType, True)
		P_XjQl = RIni(sParaFile, "App", "XjQl", "N")
		Kproc.SetFile(PPara.SeaPosPath & "\Key.ini", PPara.SeaPosPath & "\KeyMs.ini", "NOMARKET")

		' XsSet and both factories must exist before LoadPrintAidList uses XsSet. The factory
		' paths depend on meVer and XsUse.Ny set above, so this order must be kept.
		XsSet = New XsSetInfo
		XsSet.XsUse = XsUse
		Acc = New DbFactory.DbFactory(myDbType)
		ACC_MakeOhterPath(Acc)
		AccXs = New DbFactory.DbFactory(myDbType)
		ACCXS_MakeOhterPath(AccXs)
		LoadPrintAidList()
		CopyCallMain()
		' The scan-pay tender loads Apay.dll; a missing one is written from the resources (an existing one stays).
		recover_Apay_Dll(True)

		oEscPrint.LoadFile(PrintClass.E_device.打印, PPara.PrintFile.Value, "", PPara.PrintPort.Value, PPara.PrintBaudRate.Value, PPara, "N")
		oEscDisPlay.LoadFile(PrintClass.E_device.显示屏, PPara.DispPlayFile.Value, "", PPara.DisplayPort.Value, PPara.DisplayBaudRate.Value, PPara, "N")
		' The drawer template opens on the printer's port and baud rate, not on a port of its own.
		oEscOpenBox.LoadFile(PrintClass.E_device.钱箱, PPara.OpenBoxFile.Value, "", PPara.PrintPort.Value, PPara.PrintBaudRate.Value, PPara, "N")
	End Sub

	''' <summary>初始化前的加载</summary>
	Private Sub LoadPrintAidList()
		XsSet.LoadPrintAidList(XsUse)
	End Sub

	''' <summary>路径纠正</summary>
	Public Sub ACC_MakeOhterPath(ByVal oAcc As DbFactory.DbFactory)
		' In the Lite version the factory points at a server by host, database name, user and a
		' password decrypted with a fixed key. Otherwise it pairs AccData.Mdb in WcfDpath with the
		' monthly file in XsDataPath: an Ny of 2401 gives Xs2401.Mdb.
		If meVer = XsClass.XsSetInfo.AppVer.Lite Then
			Dim s1 As String = ""
			s1 = EnDe.EnDe.DeAes(PPara.MainDbPassword_Lite.Value, "MicroCode")
			oAcc.MakeOtherPath(PPara.MainIp_Lite.Value, PPara.MainDbName_Lite.Value, PPara.MainDbUser_Lite.Value, s1)
		Else
			oAcc.MakeOtherPath(PPara.WcfDpath, "AccData.Mdb", PPara.XsDataPath, "Xs" & XsUse.Ny & ".Mdb")
		End If
	End Sub

	''' <summary>路径纠正</summary>
	Public Sub ACC_MakeOhterPathByNy(ByVal oAcc As DbFactory.DbFactory, ByVal sNy As String)
		' Same as ACC_MakeOhterPath, but the sales file is named from sNy so the caller picks the
		' month; the Lite branch ignores sNy.
		If meVer = XsClass.XsSetInfo.AppVer.Lite Then
			Dim s1 As String = ""
			s1 = EnDe.EnDe.DeAes(PPara.MainDbPassword_Lite.Value, "MicroCode")
			oAcc.MakeOtherPath(PPara.MainIp_Lite.Value, PPara.MainDbName_Lite.Value, PPara.MainDbUser_Lite.Value, s1)
		Else
			oAcc.MakeOtherPath(PPara.WcfDpath, "AccData.Mdb", PPara.XsDataPath, "Xs" & sNy & ".Mdb")
		End If
	End Sub

	''' <summary>路径纠正</summary>
	Public Sub ACCXS_MakeOhterPath(ByVal oAccXs As DbFactory.DbFactory)
		' Same body as ACC_MakeOhterPath; InitApplication calls it for AccXs.
		If meVer = XsClass.XsSetInfo.AppVer.Lite Then
			Dim s1 As String = ""
			s1 = EnDe.EnDe.DeAes(PPara.MainDbPassword_Lite.Value, "MicroCode")
			oAccXs.MakeOtherPath(PPara.MainIp_Lite.Value, PPara.MainDbName_Lite.Value, PPara.MainDbUser_Lite.Value, s1)
		Else
			oAccXs.MakeOtherPath(PPara.WcfDpath, "AccData.Mdb", PPara.XsDataPath, "Xs" & XsUse.Ny & ".Mdb")
		End If
	End Sub

	''' <summary>与CallMain调用挂接的方法 </summary>
	Private Sub CopyCallMain()
		Dim sFile1 As String = AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "\CallMain\CallMain.Exe"
		Dim sFile2 As String = AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "\CallMain.Exe"

		' If CallMain\CallMain.Exe exists, it is copied over the copy in the base folder. The
		' CallMain folder is then deleted even if the copy failed, because the deletion sits
		' outside the Try.
		If My.Computer.FileSystem.FileExists(sFile1) = True Then
			Try
				My.Computer.FileSystem.CopyFile(sFile1, sFile2, overwrite:=True)
			Catch ex As Exception
				XsClass.XsSetInfo.WriteError(ex, "")
				MsgBox(ex.Message)
			End Try
			' An error here is not caught locally, so it propagates to InitApplication and aborts
			' startup.
			My.Computer.FileSystem.DeleteDirectory(AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "\CallMain", FileIO.DeleteDirectoryOption.DeleteAllContents)
		End If

		' A leftover Temp folder and SeaPos.Rar under the Wcf update path are removed when
		' present.
		If My.Computer.FileSystem.DirectoryExists(PPara.WcfPath.Value & "\Update\SeaPos\SeaPos\Temp") = True Then
			My.Computer.FileSystem.DeleteDirectory(PPara.WcfPath.Value & "\Update\SeaPos\SeaPos\Temp", FileIO.DeleteDirectoryOption.DeleteAllContents)
		End If
		If My.Computer.FileSystem.FileExists(PPara.WcfPath.Value & "\Update\SeaPos\SeaPos\SeaPos.Rar") = True Then
			Kill(PPara.WcfPath.Value & "\Update\SeaPos\SeaPos\SeaPos.Rar")
		End If
	End Sub

	''' <summary>杀掉某程序</summary>
	Private Sub KillApp(ByVal sname As String)
		' Kills every process with that name, including this one if the name matches.
		Dim p() As Process = Process.GetProcessesByName(sname)
		For Each p1 As Process In p
			p1.Kill()
		Next
	End Sub

	''' <summary>
	''' Nothing is ignored; otherwise the rows are cleared and the table disposed, so the caller
	''' must replace its reference afterwards.
	''' </summary>
	Private Sub InitDataTable(ByVal oTab As DataTable)
		If oTab Is Nothing Then
			Return
		Else
			oTab.Clear()
			oTab.Dispose()
		End If
	End Sub

	''' <summary>Reads the new table before the old one is cleared, so a failed read leaves the old one in use.</summary>
	Private Sub ReloadTable(ByRef oTab As DataTable, ByVal oAcc As DbFactory.DbFactory, ByVal sSql As String, ByVal sName As String)
		' If GetDataTable returns Nothing without throwing, the old table is still cleared and
		' oTab becomes Nothing.
		Dim oNew As DataTable = oAcc.GetDataTable(sSql, sName)
		InitDataTable(oTab)
		oTab = oNew
	End Sub

	Public Sub LoadNotifyAccept_WData()
		' Uses its own factory in Select mode and closes it in Finally on every path; each Load
		' method below follows the same pattern.
		Dim Acc As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
		Try
			ACC_MakeOhterPath(Acc)
			Acc.SetMode(E_SetMode.Select)
			Dim dNotify As System.Data.DataTable
			If Acc.CheckTableExist("notifyaccept_w") Then
				Try
					dNotify = Acc.GetDataTable("SELECT * FROM notifyaccept_w ", "notifyaccept_w")
					' A Nothing result is logged with the query and leaves XsSet.notifyAccept_WTab
					' unchanged. Otherwise a copy goes into XsSet and the table that was read is
					' disposed.
					If dNotify Is Nothing Then
						WriteError(Nothing, "【读取Notifyaccept_w数据出现问题!!】" & vbCrLf & "SELECT * FROM notifyaccept_w ")
						Return
					Else
						XsSet.notifyAccept_WTab = Nothing
						XsSet.notifyAccept_WTab = dNotify.Copy()
						dNotify.Dispose()
						dNotify = Nothing
					End If
				Catch ex As Exception
					WriteError(ex, "【消息盒子Notify】")
				End Try
			End If

		Catch ex As Exception
			WriteError(ex, "【消息盒子Notify】")
		Finally
			If Acc Is Nothing = False Then
				Acc.Close()
				Acc = Nothing
			End If
		End Try

	End Sub

	Public Sub LoadcstTimeData()
		Dim Acc As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
		Try
			ACC_MakeOhterPath(Acc)
			Acc.SetMode(E_SetMode.Select)
			Dim dCstTime As System.Data.DataTable
			If Acc.CheckTableExist("CstTime") Then

				' Keeps rows whose end date ny2 is today or later. The comparison is on text in
				' yyyy-MM-dd form, so ny2 must be stored in that form to order correctly.
				Dim sSqlCondition As String = " where ny2>='" & Format(Date.Now, "yyyy-MM-dd") & "'"
				Try

					dCstTime = Acc.GetDataTable("SELECT mdz,ny1,ny2,t1,t2,spnomarkbz,spno,jemode,cbmode,cb,je,lwno1,lwspno,ost1,ost2,ost3,oje1,oje2,oje3 FROM cstTime " & sSqlCondition, "cstTime")
					If dCstTime Is Nothing Then
						WriteError(Nothing, "【读取数据出现问题!!】" & vbCrLf & "SELECT mdz,ny1,ny2,t1,t2,spnomarkbz,spno,jemode,cbmode,cb,je,lwno1,lwspno,ost1,oje1 FROM cstTime " & sSqlCondition)
						Return
					Else
						XsSet.cstTimeTab = Nothing
						XsSet.cstTimeTab = dCstTime.Copy()
						dCstTime.Dispose()
						dCstTime = Nothing
					End If
				Catch ex As Exception
					WriteError(ex, "【重置时效价格】")
				End Try
			End If

		Catch ex As Exception
			WriteError(ex, "【重置时效价格】")
		Finally
			If Acc Is Nothing = False Then
				Acc.Close()
				Acc = Nothing
			End If
		End Try

	End Sub

	''' <summary>销售界面用到安装自定义促销 当2GetSpCxGroup()的时候 LoadQuickData之前已经调用了</summary>
	Public Sub LoadCxZdyData()
		Dim Acc As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
		Try
			ACC_MakeOhterPath(Acc)
			Acc.SetMode(E_SetMode.Select)
			If Acc.CheckTableExist("spgroupmx") Then
				Try
					' Reads member items of groups flagged @CXGROUP, ordered by parentid. The copy
					' in XsSet.spCxGroupTab is a separate table from dCxZdy.
					ReloadTable(dCxZdy, Acc, "select parentid,spno from spgroupmx where parentbz='@CXGROUP' order by parentid", "SpCxGroup")
					XsSet.spCxGroupTab = dCxZdy.Copy()
				Catch ex As Exception
					WriteError(ex, "【安装促销自定义组】")
				End Try
			End If

		Catch ex As Exception
			WriteError(ex, "【安装促销自定义组】")
		Finally
			If Acc Is Nothing = False Then
				Acc.Close()
				Acc = Nothing
			End If
		End Try
	End Sub

	''' <summary>销售界面用到安装快捷按钮</summary>
	Public Sub LoadQuickData()
		Dim Acc As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
		Try
			ACC_MakeOhterPath(Acc)
			Acc.SetMode(E_SetMode.Select)
			Dim MySqlString As String
			If Acc.CheckTableExist("SpGroup") Then
				' Unlike ReloadTable, the old table is cleared and disposed before the read, so a
				' failed read leaves dQuickSale1 pointing at the disposed table.
				InitDataTable(dQuickSale1)
				dQuickSale1 = Acc.GetDataTable("select id,mc,'@@' as meid,other1 from spgroup where bz='@SaleGroup' order by id", "SpGroup")
			End If

			Try
				If Acc.CheckTableExist("spgroupmx") Then
					MySqlString = ""
					' XsUse.Para is PPara after InitApplication, so both sides use the same Scno.
					' ALL_ in any letter case takes item names from zsp0; any other value takes
					' them from sc0.
					If (UCase(XsUse.Para.Scno.Value) = "ALL_") Then
						MySqlString = "SELECT spgroupmx.parentid,id as meid,spgroupmx.spno AS id, zsp0.LongMc AS mc,spgroupmx.other1 FROM spgroupmx, zsp0 WHERE (((zsp0.no1)='{0}') AND ((zsp0.SPNO)=[spgroupmx].[spno]) AND ((spgroupmx.parentbz)='@SaleGroup'))"

					Else
						MySqlString = "SELECT spgroupmx.parentid,id as meid,spgroupmx.spno AS id, sc0.LongMc AS mc,spgroupmx.other1 FROM spgroupmx, sc0 WHERE (((sc0.no1)='{0}') AND ((sc0.SPNO)=[spgroupmx].[spno]) AND ((spgroupmx.parentbz)='@SaleGroup'))"
					End If

					' The store number replaces {0} in the SQL text.
					MySqlString = String.Format(MySqlString, PPara.Scno.Value)
					InitDataTable(dQuickSale2)

					dQuickSale2 = Acc.GetDataTable(MySqlString, "SpGroupMx")
				End If
				If Acc.CheckTableExist("spgroupmx2") Then
					InitDataTable(dQuickSale3)
					dQuickSale3 = Acc.GetDataTable("select id,parentbz,pid,spno,jg from spgroupmx2", "spgroupmx2")
				End If
			Catch ex As Exception
				WriteError(ex, "【安装触摸屏数据】")
			End Try

			' Runs while this method's factory is still open; it opens a second factory of its
			' own.
			LoadCxZdyData()

		Catch ex As Exception
			WriteError(ex, "【安装触摸屏数据】")
		Finally
			If Acc Is Nothing = False Then
				Acc.Close()
				Acc = Nothing
			End If
		End Try
	End Sub

	''' <summary>安装促销 MicrocodePara.Ini</summary>
	Public Sub LoadCxData()
		Dim Acc As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
		Try
			ACC_MakeOhterPath(Acc)
			Acc.SetMode(E_SetMode.Select)
			If Acc.CheckTableExist("cst0") Then
				Try
					' Each table has its own Try, so a failure on cst0 is logged and cst1 is still
					' read.
					ReloadTable(dCx1, Acc, "select * from cst0", "cst0")
				Catch ex As Exception
					WriteError(ex, "【安装促销1】")
				End Try
			End If
			If Acc.CheckTableExist("cst1") Then
				Try
					ReloadTable(dCx2, Acc, "select * from cst1", "cst1")
				Catch ex As Exception
					WriteError(ex, "【安装促销2】")
				End Try
			End If

		Catch ex As Exception
			WriteError(ex, "【安装促销2】")
		Finally
			If Acc Is Nothing = False Then
				Acc.Close()
				Acc = Nothing
			End If
		End Try
	End Sub

	''' <summary>小计促销 </summary>
	Public Sub LoadXjcxData()
		Dim Acc As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
		Try
			ACC_MakeOhterPath(Acc)
			Acc.SetMode(E_SetMode.Select)
			' A single Try covers both tables, so an exception on csta0 skips csta1.
			If Acc.CheckTableExist("csta0") Then
				ReloadTable(dXjcx1, Acc, "select * from csta0", "csta0")
			End If
			If Acc.CheckTableExist("csta1") Then
				ReloadTable(dXjcx2, Acc, "select * from csta1", "csta1")
			End If
		Catch ex As Exception
			WriteError(ex, "【LoadXjcxData】")
		Finally
			If Acc Is Nothing = False Then
				Acc.Close()
				Acc = Nothing
			End If
		End Try
	End Sub

	''' <summary>写错误信息</summary>
	Public Sub WriteError(ByVal oEx As Exception, Optional ByVal sText As String = "")
		Dim objReader As StreamWriter = Nothing
		Dim sErrFile As String = ""
		Dim sErrInfo As String = ""
		Dim sFlag As String = "APP"

		Try
			' The path is Log\<yyyyMMdd>\<yyyyMMdd>.Log under the base folder, and the day folder
			' is created first. sFlag is fixed to APP, so the file is always opened for append.
			sErrFile = AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "Log\" & Format(DateTime.Now, "yyyyMMdd") & "\" & Format(DateTime.Now, "yyyyMMdd") & ".Log"
			If Directory.Exists(AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "Log\" & Format(DateTime.Now, "yyyyMMdd")) = False Then
				Directory.CreateDirectory(AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "Log\" & Format(DateTime.Now, "yyyyMMdd"))
			End If
			If sFlag = "APP" Then
				objReader = New StreamWriter(sErrFile, True, System.Text.Encoding.Default)
			Else
				objReader = New StreamWriter(sErrFile, False, System.Text.Encoding.Default)
			End If
			' Each entry sits between two lines of x characters. sText comes first, then, when oEx
			' is given, the time, source, stack trace, message and one level of inner exception.
			' With no exception and blank text, only the two frame lines are written.
			sErrInfo = "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx" & vbCrLf

			If sText.Trim() <> "" Then
				sErrInfo = sErrInfo & sText & vbCrLf
			End If
			If oEx IsNot Nothing Then
				sErrInfo = sErrInfo & "[Error:]" & Now.ToString() & vbCrLf

				sErrInfo = sErrInfo & "[错误源]" & oEx.Source & vbCrLf
				sErrInfo = sErrInfo & "[堆栈跟踪]" & oEx.StackTrace & vbCrLf
				sErrInfo = sErrInfo & "[1级错误描述]" & oEx.Message & vbCrLf
				If oEx.InnerException IsNot Nothing Then
					sErrInfo = sErrInfo & "[2级错误描述]" & oEx.InnerException.Message & vbCrLf

					If oEx.InnerException.Source IsNot Nothing Then
						sErrInfo = sErrInfo & "[2级Source]" & oEx.InnerException.Source.ToString() & vbCrLf
					End If
				End If


			End If
			sErrInfo = sErrInfo & "xxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxxx" & vbCrLf
			objReader.WriteLine(sErrInfo)
		Catch ex1 As Exception
			' A failure while logging is shown in a message box instead of being thrown to the
			' caller.
			MsgBox("写日志出错!!" & vbCrLf & ex1.Message)
		Finally
			If objReader Is Nothing = False Then

				objReader.Close()
				objReader.Dispose()
				objReader = Nothing

			End If

		End Try
	End Sub

	''' <summary>清除完前后台年月  SaveJzNy GetJzNy()</summary>
	Public Sub ClearJzNy()
		' Deleting the file removes the 检测 key, so the next getJzNy call writes XsUse.Ny as the
		' month again.
		Dim MicrocodePath As String = System.Environment.GetEnvironmentVariable("windir") & "\Microcode\"
		If My.Computer.FileSystem.DirectoryExists(MicrocodePath) = False Then
			My.Computer.FileSystem.CreateDirectory(MicrocodePath)
		End If
		Dim sfile1 As String = MicrocodePath & "svrcs.dll"

		If My.Computer.FileSystem.FileExists(sfile1) = True Then
			Try
				My.Computer.FileSystem.DeleteFile(sfile1)
			Catch ex As Exception
				MsgBox("写日期不同错误!")
			End Try
		End If
	End Sub

	''' <summary>保存前后台一致的月份 当检测到两台下载ny不一致的时候 </summary>
	Public Sub SaveJzNy(ByVal sNy As String)
		Dim MicrocodePath As String = System.Environment.GetEnvironmentVariable("windir") & "\Microcode\"
		If My.Computer.FileSystem.DirectoryExists(MicrocodePath) = False Then
			My.Computer.FileSystem.CreateDirectory(MicrocodePath)
		End If
		Dim sfile1 As String = MicrocodePath & "svrcs.dll"

		Try
			' Writes the month to [config] Jzrq and sets 检测 to 启用, so getJzNy keeps this month
			' instead of replacing it.
			MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(sfile1, "config", "Jzrq", sNy)
			MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(sfile1, "config", "检测", "启用")
		Catch ex As Exception
			MsgBox("写同步日期错误!")
		End Try
	End Sub

	''' <summary>获取前后台一致的月份</summary>
	Public Function getJzNy() As String
		Dim MicrocodePath As String = System.Environment.GetEnvironmentVariable("windir") & "\Microcode\"
		If My.Computer.FileSystem.DirectoryExists(MicrocodePath) = False Then
			My.Computer.FileSystem.CreateDirectory(MicrocodePath)
		End If
		Dim sfile1 As String = MicrocodePath & "\svrcs.dll"
		Dim s1 As String = ""
		Dim s2 As String = ""

		s1 = MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(sfile1, "config", "检测", "")

		' Any value other than 启用, including a missing file or key, first seeds Jzrq from
		' XsUse.Ny. A blank Jzrq after that is also replaced by XsUse.Ny and saved, so the result
		' is blank only when XsUse.Ny is blank.
		If s1 <> "启用" Then
			MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(sfile1, "config", "Jzrq", XsUse.Ny)
			MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(sfile1, "config", "检测", "启用")
		End If

		s2 = MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(sfile1, "config", "Jzrq", "")

		If s2.Trim() = "" Then
			s2 = XsUse.Ny
			SaveJzNy(XsUse.Ny)
		End If

		Return s2
	End Function

	''' <summary>
	''' Member names are parsed from [App] SaleMainShow in InitApplication, and the text must match
	''' a name exactly.
	''' </summary>
	Public Enum MainShowMode
		超市
		餐饮
	End Enum


End Module
