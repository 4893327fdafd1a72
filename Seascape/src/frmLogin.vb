Imports System.Runtime.InteropServices

''' <summary>
''' Runs the cashier login as three stages kept in NowMode: the cashier tile list (SelectUser), the
''' password box (PassWord) and the main menu, which is painted straight onto the form (MainMenu).
''' Every key reaches MeKeyDown through ProcessCmdKey, and MeKeyDown picks its handling from the
''' current stage.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' None is the stage before Loadsky has built the list. In it OnPaint draws nothing extra and
    ''' MeKeyDown handles only F8.
    ''' </summary>
    Enum MeNowMode
        SelectUser = 0
        PassWord = 1
        MainMenu = 2
        None = 3
    End Enum

    ''' <summary>
    ''' Always assign the stage through this property, not through _NowMode, so that the menu timer
    ''' and the Lite panel follow it. Entering MainMenu starts the PspMainMenu timer. Every other
    ''' value stops the timer and hides the Lite panel, and assigning MainMenu again restarts the
    ''' timer.
    ''' </summary>
    Public Property NowMode() As MeNowMode
        Get
            Return _NowMode
        End Get
        Set(value As MeNowMode)
            _NowMode = value
            If value = MeNowMode.MainMenu Then
                PspMainMenu.StartTimer()
            Else
                HideLiteMain()
                PspMainMenu.StopTimer()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Starts as None, so nothing stage-specific is painted while the startup messages are on
    ''' screen.
    ''' </summary>
    Private _NowMode As MeNowMode = MeNowMode.None '菜单显示状态

    ''' <summary>
    ''' Cashier tile list. Loadsky adds it to Controls once, and it is only hidden and shown after
    ''' that, while the password box and the menu take its place.
    ''' </summary>
    Private Igroupskylist As New UserAll '收款员显示列表
    ''' <summary>
    ''' Password box. SelectSkyOk builds a new one for each password prompt, and MoveToYes or
    ''' RemoveDon dispose it and set it back to Nothing. DrawTextPassword therefore checks it for
    ''' Nothing before drawing.
    ''' </summary>
    Private TxtPsd As PassWord = Nothing '密码显示区

    Private MenuGroup As MainMenuGroup '主菜单显示区
    ''' <summary>
    ''' PspMenu keeps the menu items, the current index and a timer, and draws itself onto the
    ''' Graphics that ShowMainMenuV2 gives it.
    ''' </summary>
    Private PspMainMenu As New PspMenu '主菜单处理
    ''' <summary>
    ''' Runs only in the Lite version. It decrypts the stored database password with DeAes and hands
    ''' it, with the server, database name and user, to SmartLite. The later SmartLite calls build
    ''' on that path, so setDbPath has to come first.
    ''' </summary>
    Public Sub InitLiteApp()
        If meVer <> XsClass.XsSetInfo.AppVer.AppLite Then Exit Sub
        Dim sPassWord As String = ""
        sPassWord = EnDe.EnDe.DeAes(PPara.MainDbPassword_Lite.Value, "YOUR_AES_KEY")
        SmartLite.pubModule.setDbPath(PPara.MainIp_Lite.Value, PPara.MainDbName_Lite.Value,
                                        PPara.MainDbUser_Lite.Value, sPassWord, PPara.WcfEfPath, "")
        SmartLite.pubModule.setSharedPara()
        SmartLite.pubModule.setScInfo(XsUse.Sc, "黎明版", "SC")
        SmartLite.pubModule.setXsDate(XsUse.Ny)
    End Sub

    ''' <summary>
    ''' Paints a centred status line with the table name and row count. It draws through
    ''' CreateGraphics, so the next repaint erases it, and Refresh first wipes the previous message.
    ''' Example: a 1024×768 form and a 600×60 bitmap give X = 512−300 = 212 and Y = 384−30 = 354.
    ''' </summary>
    Private Sub LoadLastData(dTab As DataTable)
        Dim g As Graphics = Me.CreateGraphics

        Dim rex As Rectangle = Nothing
        Dim bTextMsg As Bitmap
        Me.Refresh()
        rex.X = 0
        rex.Y = Me.Height
        rex.Width = Me.Width
        rex.Height = 50

        bTextMsg = Tools.halotext(g, Me.ClientSize, "加载离线数据完毕【" & dTab.TableName & "】共有【" & dTab.Rows.Count.ToString & "】条数据被加载!",
                                           New Font("幼圆", 30, FontStyle.Bold), Color.FromArgb(60, 0, 0, 0), Color.White, 4, 5)

        rex.Width = bTextMsg.Width
        rex.Height = bTextMsg.Height
        rex.X = Me.Width / 2 - bTextMsg.Width / 2
        rex.Y = Me.Height / 2 - bTextMsg.Height / 2
        g.DrawImage(bTextMsg, rex)
        g.Dispose()
        bTextMsg.Dispose()
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Each stage has its own Try, so a failing database stage still lets the cashier list load,
    ''' and the final message is shown whatever happened before it.
    ''' </summary>
    Private Sub InitData()
        Try
            LoadData()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        End Try

        LoadFirstData("正在连接数据库查找收款员信息...")
        Try
            Loadsky()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        End Try
        LoadFirstData("初始化系统完毕!!请选择收款员")
    End Sub
    ''' <summary>
    ''' Shows one startup progress message. Refresh runs first so the previous message is gone
    ''' before the new one is drawn. The Finally block frees the Graphics, bitmap and pen even when
    ''' halotext fails, and drawing errors only reach Debug output, so the startup sequence is never
    ''' stopped by a failed message.
    ''' </summary>
    Private Sub LoadFirstData(ByVal sString As String)
        Dim rex As Rectangle = Nothing
        Dim g As Graphics = Me.CreateGraphics
        Dim p As Pen = New Pen(Color.White)
        Dim bTextMsg As Bitmap = Nothing
        Try
            Me.Refresh()
            rex.X = 0
            rex.Y = Me.Height
            rex.Width = Me.Width
            rex.Height = 50
            bTextMsg = Tools.halotext(g, Me.ClientSize, sString, New Font("幼圆", 30, FontStyle.Bold),
                                               Color.FromArgb(60, 0, 0, 0), Color.White, 4, 5)
            rex.Width = bTextMsg.Width
            rex.Height = bTextMsg.Height
            rex.X = Me.Width / 2 - bTextMsg.Width / 2
            rex.Y = Me.Height / 2 - bTextMsg.Height / 2
            g.DrawImage(bTextMsg, rex)
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        Finally
            If Not g Is Nothing Then g.Dispose()
            If Not bTextMsg Is Nothing Then bTextMsg.Dispose()
            If Not p Is Nothing Then p.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' The two version branches exclude each other. isReg is cleared first. The Lite version
    ''' becomes registered only when CheckR1Ok returns "OK", while every other version sets it True.
    ''' The Lite branch writes canSend=false into DataChanged.Ini and the other branch writes True.
    ''' </summary>
    Public Sub LoadData()
        isReg = False
        If meVer = XsClass.XsSetInfo.AppVer.AppLite Then
            LoadFirstData("正在检测数据库连接...")
            ' checkDbLink returns only when the connection works; on failure it shows the settings
            ' dialog and ends the process.
            checkDbLink()
            LoadFirstData("正在加载【读取授权信息】...")
            Dim sFlag As String
            sFlag = DogRock.Dog.CheckR1Ok()
            If sFlag = "OK" Then isReg = True
            LoadFirstData("正在加载【黎明版】离线数据...")

            ' InitLiteApp already calls setSharedPara, and it is called once more right after.
            InitLiteApp()
            SmartLite.pubModule.setSharedPara()
            LoadFirstData("正在同步Xs_Ny数据库...Xs" & XsUse.Ny & ".Mdb")
            Call AccXs.SyncMdbXs()
            LoadFirstData("正在同步XsShared黎明版销售表...")
            AccXs.SyncMdbXsShared_Lite()
            LoadFirstData("正在初始化同步引擎服务...")
            FrmShow.CreateXsInterface(Me)
            XsSet.SetAcc(Acc, AccXs)
            MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\DataChanged.Ini", "Send", "canSend", "false")
        End If
        ' Without the sync folder the settings dialog is shown and End terminates the process
        ' whatever the dialog returned, so a restart is needed to use the new path.
        If meVer <> XsClass.XsSetInfo.AppVer.AppLite Then
            If My.Computer.FileSystem.DirectoryExists(XsUse.Para.WcfPath.Value) = False Then
                MsgBox("没有发现数据同步器文件夹，请在参数[网络与数据库]设置中设置")
                setMulitSHow()
                MsgBox("请重新启动系统使之生效！！")
                End
            End If
            isReg = True

            ' Services are stopped only when the database is not in use. The same test later
            ' decides whether the Main database is compacted, while _StartServices further down
            ' runs in every case.
            If Tools.DataBaseIsUse() = False Then LoadFirstData("正在停止服务进行数据库维护...") : Call Tools._StopServices()
            LoadFirstData("正在维护XsShared数据库...(Shared)")
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.XsShared)
            ' The data check on XsShared runs only when its file already exists.
            If My.Computer.FileSystem.FileExists(AccXs.DatabaseFullPath) Then
                AccXs.CheckDbHaveDataAndFix()
            End If

            LoadFirstData("正在维护Xs_Ny数据库...(Ny)")
            ' SetMode switches which database AccXs acts on, and each following call works on the
            ' mode set last. Every SetMode therefore has to come before the calls it is meant for.
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.Xs_Ny)
            AccXs.Compact_Big()

            If Tools.DataBaseIsUse() = False Then
                LoadFirstData("正在维护商品信息数据库...")
                Acc.SetMode(IAccSqliteInterFace.E_SetMode.Main)
                Acc.Compact_Big()
            Else
                LoadFirstData("商品数据库正在使用中...")

            End If
            ' Syncing happens after maintenance, so XsShared and then Xs_Ny are synced in their
            ' compacted state.
            LoadFirstData("正在同步XsShared数据库...(Shared)")
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.XsShared)
            AccXs.SyncMdbXsShared()
            LoadFirstData("正在同步Xs_Ny数据库...Xs" & XsUse.Ny & ".Mdb")
            Call AccXs.SyncMdbXs()
            LoadFirstData("正在启动服务进行数据库维护...")
            Tools._StartServices()
            LoadFirstData("正在初始化同步引擎服务...")
            FrmShow.CreateXsInterface(Me)
            XsSet.SetAcc(Acc, AccXs)
            MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\DataChanged.Ini", "Send", "canSend", "True")
        End If
    End Sub

    ''' <summary>
    ''' "select top 0" returns no rows. It only proves that the connection works and that zsp0 can
    ''' be queried. Any exception opens the settings dialog and ends the process, so the code after
    ''' the call only runs with a working link.
    ''' </summary>
    Private Function checkDbLink() As Boolean
        Dim sSql As String = "select top 0 'Y' from zsp0"
        Dim bIsOk As Boolean = True
        Try
            Acc.RunOneOne(sSql, "V")
            bIsOk = True
        Catch ex As Exception
            bIsOk = False
        End Try
        If bIsOk = False Then
            setMulitSHow()
            MsgBox("设置完毕,请重新启动生效!!")
            End
        End If
    End Function
    ''' <summary>
    ''' Builds a fresh password box and centres it; e.g. an 800-pixel form and a 100-pixel box give
    ''' Top = 350. Remove before Add keeps the control in Controls only once. Setting the PassWord
    ''' stage stops the menu timer. iMode 0 (Enter on a tile) hides the list and shows the box here.
    ''' iMode 1 (MoveToDel) leaves showing the box to the caller.
    ''' </summary>
    Private Sub SelectSkyOk(Optional iMode As Int16 = 0)
        If Not TxtPsd Is Nothing Then '第一个的时候密码模式不存在的
            TxtPsd.Dispose()
            TxtPsd = Nothing
        End If
        TxtPsd = New PassWord
        AddHandler TxtPsd.EscKey, AddressOf PasswordEsc
        AddHandler TxtPsd.PasswordOk, AddressOf PassWordOk
        TxtPsd.Visible = False
        Me.Controls.Remove(TxtPsd)
        Me.Controls.Add(TxtPsd)

        TxtPsd.Top = (Me.Height - TxtPsd.Height) / 2
        TxtPsd.Left = (Me.Width - TxtPsd.Width) / 2
        NowMode = MeNowMode.PassWord
        If iMode = 0 Then
            Removeang()
            Me.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Raised by the password box on Esc: the box is disposed, the tile list comes back and the
    ''' screen is repainted.
    ''' </summary>
    Private Sub PasswordEsc()
        RemoveDon()
        NowMode = MeNowMode.SelectUser
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Raised by the password box when the password is accepted. The menu is shown, and outside the
    ''' Lite version a cashier-change row is also recorded.
    ''' </summary>
    Private Sub PassWordOk()
        MoveToYes()
        If meVer <> XsClass.XsSetInfo.AppVer.AppLite Then Call writeSkyWork()
    End Sub
    ''' <summary>
    ''' Writes a marker row with bz "C_S" and spno "CHG_SKY", the current cashier, machine and time,
    ''' zero quantity and amount, and a new GUID as onlyid. The row goes to XsShared, and outside
    ''' the Lite version also to Xs_Ny. Setting canSend True lets the sync side send it.
    ''' </summary>
    Private Sub writeSkyWork() '作一些标记
        Dim seaInfo As New seaPosTableInfo.xsInfo
        seaInfo.ny.value = XsUse.Ny
        seaInfo.bz.value = "C_S"
        seaInfo.spno.value = "CHG_SKY"
        seaInfo.longmc.value = "MD:" & Format(Date.Now, "yyyyMMdd HH:mm:ss")
        seaInfo.sc.value = XsUse.Sc
        seaInfo.jqh.value = XsUse.Jqh
        seaInfo.sky.value = XsUse.Sky
        seaInfo.mc.value = XsUse.SkyMc
        seaInfo.ctime.value = Format(Date.Now, "HH:mm:ss")
        seaInfo.SetDateTime() '设置日期
        seaInfo.xssl.value = 0
        seaInfo.zkje.value = 0
        seaInfo.onlyid.value = Guid.NewGuid.ToString() '设置唯一值

        Dim sSql As String
        sSql = seaInfo.InsertString("onlyid", "", False, True)
        AccXs.SetMode(IAccSqliteInterFace.E_SetMode.XsShared)
        AccXs.RunSqlIud(sSql)
        If meVer <> XsClass.XsSetInfo.AppVer.AppLite Then '考虑到所有模式的工作是必须处理的.......同步问题
            AccXs.SetMode(IAccSqliteInterFace.E_SetMode.Xs_Ny)
            AccXs.RunSqlIud(sSql)
        End If
        MicrocodeShared.MicrocodeStrIoClass.GetS.WIni(XsUse.Para.WcfSetupPath & "\DataChanged.Ini", "Send", "canSend", "True")
    End Sub

    ''' <summary>
    ''' When the form comes back to the front, the menu timer is brought back in line with the
    ''' stage: it runs in MainMenu and is stopped in every other stage.
    ''' </summary>
    Private Sub frmLogin_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If Not PspMainMenu Is Nothing Then
            If NowMode = MeNowMode.MainMenu Then
                If PspMainMenu.GetTState = False Then PspMainMenu.StartTimer()
            Else
                If PspMainMenu.GetTState = True Then PspMainMenu.StopTimer()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stops the menu timer while another window, such as a sales or report dialog, is in front.
    ''' </summary>
    Private Sub frmLogin_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        If Not PspMainMenu Is Nothing Then '主菜单失效时暂停调度器的所有调度
            If PspMainMenu.GetTState() = True Then PspMainMenu.StopTimer()
        End If
    End Sub

    ''' <summary>
    ''' The whole startup sequence of database work and the cashier list runs from the Load event.
    ''' </summary>
    Private Sub FormTst_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitData()
    End Sub

    ''' <summary>
    ''' Hides the list, clears the painted prompt, then builds the menu; ShowMainMenuV2 sets the
    ''' MainMenu stage and so starts the timer. ShowLiteMain always makes the Lite panel visible,
    ''' and the check after it keeps the panel only for the 管理者 cashier state. The Finally block
    ''' disposes the password box whether or not the menu came up.
    ''' </summary>
    Private Sub MoveToYes()
        Try
            Igroupskylist.Visible = False
            Using gClear As Graphics = Me.CreateGraphics()
                gClear.Clear(Me.BackColor)
            End Using
            ShowMainMenuV2()
            ShowLiteMain()
            If meVer = XsClass.XsSetInfo.AppVer.AppLite Then
                If CurrentSky.skyState = "管理者" Then
                    SmartLiteMain.Visible = True
                Else
                    SmartLiteMain.Visible = False
                End If
            End If
            Me.Invalidate()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            WriteError(ex, "") '输记录错误日志
        Finally
            TxtPsd.Dispose()
            TxtPsd = Nothing
            ' The menu's keys reach the form through the focus holder (Mono moves no focus from a disposed control).
            text_focus.Focus()
        End Try
    End Sub

    ''' <summary>
    ''' Esc or CHANGE from the menu calls this to prompt for the same cashier's password again;
    ''' CurrentSky is left unchanged. iMode 1 keeps the tile list hidden, and the box is then shown
    ''' empty and focused.
    ''' </summary>
    Private Sub MoveToDel()
        SelectSkyOk(1)
        NowMode = MeNowMode.PassWord
        TxtPsd.Visible = True
        TxtPsd.Text = ""
        TxtPsd.Focus()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Needs a selected tile, because the SelectItem cast comes first. It hides the list and shows
    ''' an empty, focused password box.
    ''' </summary>
    Private Sub Removeang()
        Dim rec As Rectangle
        Dim ttmp As ISky = CType(Igroupskylist.ISale.SelectItem, ISky)
        rec = ttmp.GetScreenPoint

        Igroupskylist.Visible = False
        TxtPsd.Text = ""

        TxtPsd.Visible = True
        TxtPsd.Focus()
    End Sub

    ''' <summary>
    ''' The opposite of Removeang: it disposes the password box and shows the tile list again.
    ''' </summary>
    Private Sub RemoveDon()
        Dim rec As Rectangle
        Dim ttmp As ISky = CType(Igroupskylist.ISale.SelectItem, ISky)
        rec = ttmp.GetScreenPoint

        TxtPsd.Dispose()
        TxtPsd = Nothing

        Igroupskylist.Visible = True
        text_focus.Focus() '收款员列表的按键经过窗体处理
    End Sub

    ''' <summary>
    ''' Falls back to the built-in default cashiers when LoadSkyV2 returns False. Layout: tiles 180
    ''' high with a 20-pixel margin; on a 1024×768 form the list gets Top = 768−180−20 = 568 and
    ''' Width = 1024−40 = 984. Items(0) is selected, so the list must hold at least one tile, and
    ''' the fallback always adds eight. Tiles from the fallback are added hidden, and the loop makes
    ''' every tile visible.
    ''' </summary>
    Private Sub Loadsky()
        NowMode = MeNowMode.None
        Igroupskylist.ISale.Visible = False
        If LoadSkyV2() = False Then LoadSkyNoSky()
        Dim gapHeight As Integer
        Dim gapWidth As Integer
        Dim gridHeight As Integer
        Dim gridWidth As Integer
        Igroupskylist.Width = 0
        Me.Controls.Add(Igroupskylist)
        Dim gridX As Integer
        Dim gridY As Integer
        gridHeight = 180
        gridWidth = gridHeight * 80 / 100
        gapHeight = 20
        gapWidth = 20

        gridY = Me.Height - gridHeight - gapHeight
        Igroupskylist.AutoScroll = True
        Igroupskylist.Name = "UserAll"
        Igroupskylist.TabStop = False
        Igroupskylist.Left = gapWidth
        Igroupskylist.Top = gridY
        Igroupskylist.Height = gridHeight
        Igroupskylist.Width = Me.Width - 2 * gapWidth
        Igroupskylist.ISale.Visible = True
        Igroupskylist.ResumeLayout()
        Igroupskylist.ISale.SelectItem = Igroupskylist.ISale.Items(0)
        For Each temp As Control In Igroupskylist.ISale.Items
            temp.Visible = True
        Next
        NowMode = MeNowMode.SelectUser
    End Sub

    ''' <summary>
    ''' Doubles every single quote so that a value can sit inside a '...' SQL literal; O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlStr(ByVal sValue As String) As String
        Return Replace(sValue, "'", "''")
    End Function

    ''' <summary>
    ''' Returns False when the Sky table is missing, when CheckSkyHave does not report existing
    ''' rows, when the query returns no rows, or when an exception occurs (its message is shown). In
    ''' each of these cases Loadsky uses the eight defaults instead. On a first run the count is 0,
    ''' CheckSkyHave inserts eight rows and returns False, dt stays Nothing, and the tiles come from
    ''' LoadSkyNoSky.
    ''' </summary>
    Private Function LoadSkyV2() As Boolean
        Dim dt As DataTable = Nothing
        Try
            Acc.SetMode(IAccSqliteInterFace.E_SetMode.Main)
            If Acc.CheckTableExist("Sky") = False Then Return False
            If CheckSkyHave() Then '检查收款员表的存在并做初始化的处理
                Dim sSql As String
                sSql = "SELECT * FROM sky WHERE sc='" & SqlStr(PPara.Scno.Value) & "' And skj ='" & SqlStr(PPara.Skjno.Value) & "'"
                dt = Acc.GetDataTable(sSql, "Table")
            End If
            If dt Is Nothing Then Return False
            If dt.Rows.Count <= 0 Then Return False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If dt Is Nothing Then
            Return False
        End If
        Dim Totalsky As Integer = dt.Rows.Count
        Dim skyid As String = ""
        Dim password As String = ""
        Dim skyname As String = ""
        Dim chgdate As String = ""
        Dim skyState As String = ""

        ' At most twelve tiles are built; a shop and machine with 15 rows show the first 12.
        Totalsky = IIf(Totalsky > 12, 12, Totalsky)
        ' The skystate column is optional; without it every cashier gets an empty state, so none
        ' of them counts as 管理者.
        Dim bHaveSkyStateFiledName As Boolean = False
        Try
            bHaveSkyStateFiledName = checkFieldNameHave(dt, "skystate")
        Catch ex As Exception
            bHaveSkyStateFiledName = False
        End Try

        Dim s As XsClass.SkyCodeInfo
        Dim ISkytmp As ISky
        For i = 0 To Totalsky - 1
            skyid = dt.Rows(i)("Sky").ToString()
            password = dt.Rows(i)("Password1").ToString()
            skyname = dt.Rows(i)("skymc").ToString()
            chgdate = dt.Rows(i)("Chgdate").ToString()
            If bHaveSkyStateFiledName = True Then
                skyState = dt.Rows(i)("skystate").ToString()
            Else
                skyState = ""
            End If

            s = New XsClass.SkyCodeInfo(PPara.Scno.Value, PPara.Skjno.Value, skyid, skyname,
                                password, chgdate, "", skyState)
            ISkytmp = New ISky
            ISkytmp.MeClick = AddressOf SkyClick
            ISkytmp.oSkyCodeInfo = s
            Igroupskylist.ISale.Additem(ISkytmp)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Makes in-memory cashiers with the same id and password, "0001" to "0008" for the default
    ''' nFirst = 1, named "通用" plus the id. They are added hidden, and Loadsky shows them.
    ''' </summary>
    Private Sub LoadSkyNoSky(Optional nFirst As Integer = 1)
        Dim skyid As String = ""
        Dim password As String = ""
        Dim iskyInfo As ISky = Nothing
        For i = nFirst To 8
            skyid = "000" & i.ToString
            password = "000" & i.ToString
            Dim s As New XsClass.SkyCodeInfo(PPara.Scno.Value, PPara.Skjno.Value, skyid, "通用" & skyid,
                                     password, Format(Date.Now(), "yyyy-MM-dd"), "无描述", "")
            Try
                iskyInfo = New ISky
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            iskyInfo.MeClick = AddressOf SkyClick
            iskyInfo.oSkyCodeInfo = s
            Igroupskylist.ISale.Additem(iskyInfo)
            iskyInfo.Visible = False
        Next
    End Sub

    '检查收款员表是否有数据,没有则写入默认的收款员
    Private Function CheckSkyHave() As Boolean
        ' The result is set to True only when rows already exist for this shop and machine. When
        ' the count is 0, or the count query fails, the function ends with its default False, and
        ' when the count is 0 it first inserts eight default rows.
        Dim bIsOk As Boolean
        Dim dtSql As DataTable
        Dim sCount As String
        Dim s As XsClass.SkyCodeInfo
        Dim chgdate As String
        Dim password As String
        Dim skyid As String
        Dim sSql As String
        Dim sRunSql As String
        ' RunOneOne with "N" returns the count as text, and Val turns it into a number, so "3"
        ' gives 3. A failing query leaves sCount at "0" and bIsOk False, and the inserts are then
        ' built but not run.
        sSql = "SELECT count(*) FROM sky WHERE sc='" & SqlStr(PPara.Scno.Value) & "' And skj ='" & SqlStr(PPara.Skjno.Value) & "'"
        sCount = "0"
        bIsOk = True
        Try
            sCount = Acc.RunOneOne(sSql, "N")
        Catch ex As Exception
            bIsOk = False
            MsgBox(ex.Message)
        End Try
        If Val(sCount) > 0 Then
            CheckSkyHave = True
        Else
            dtSql = New DataTable
            dtSql.Columns.Add("runsql", GetType(String))
            chgdate = Format(Date.Now, "yyyy-MM-dd")
            skyid = ""
            password = ""
            ' The seeded rows match LoadSkyNoSky: sky and password1 both run from "0001" to
            ' "0008", the name is "通用" plus the id, and skystate is empty.
            For i As Integer = 1 To 8
                skyid = "000" & i.ToString
                password = "000" & i.ToString
                s = New XsClass.SkyCodeInfo(PPara.Scno.Value, PPara.Skjno.Value, skyid, "通用" & skyid,
                                            password, Format(Date.Now, "yyyy-MM-dd"), "无描述", "")
                sRunSql = "insert into sky (sc,skj,sky,skymc,password1,chgdate,skystate) values ('{0}','{1}','{2}','{3}','{4}','{5}','{6}')"
                sRunSql = String.Format(sRunSql, SqlStr(s.Sc), SqlStr(s.Skj), SqlStr(s.SkyId), SqlStr(s.Skymc), SqlStr(s.Password), chgdate, "")
                dtSql.Rows.Add(sRunSql)
            Next
            dtSql.AcceptChanges()
            If bIsOk = False Then
                CheckSkyHave = False
            Else
                Try
                    ' RunSqlMore receives one statement per row in the runsql column. A failure is
                    ' shown and not rethrown.
                    Acc.RunSqlMore(dtSql)
                Catch ex As Exception
                    smartOneLight.Tools.ShowErr(ex, "")
                End Try
            End If
        End If
    End Function

    '创建新的收款员信息
    Private Sub add_Sky()
        ' The limit counts every tile, including the defaults, so a list of eight defaults, or up
        ' to twelve tiles loaded from the table, accepts no new cashier.
        If Igroupskylist.ISale.Items.Count >= 8 Then
            ShowVipFormFix("系统提示", "本版本最多支持8个收款员", "", False)
            Exit Sub
        End If
        ' The dialog in ADD mode edits the new SkyCodeInfo, and a tile is added for it only when
        ' the dialog returns OK.
        Dim frm As New frm_Chg_Add_Sky
        Dim s As New XsClass.SkyCodeInfo(PPara.Scno.Value, PPara.Skjno.Value, "", "",
                                 "", Format(Date.Now(), "yyyy-MM-dd"), "无描述", "")
        frm.ChgMode = "ADD"
        frm.SkyInfo = s
        frm.ShowDialog()
        If frm.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
        Dim iskyInfo As ISky = Nothing
        Try
            iskyInfo = New ISky
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        iskyInfo.MeClick = AddressOf SkyClick
        iskyInfo.oSkyCodeInfo = s
        Igroupskylist.ISale.Additem(iskyInfo)
        Me.Invalidate()
    End Sub

    '修改收款员信息
    Private Sub chg_Sky()
        ' Changing a cashier needs a selected tile and that cashier's password.
        If Igroupskylist.ISale.SelectItem Is Nothing Then
            Exit Sub
        End If
        Dim iskyInfo As ISky = CType(Igroupskylist.ISale.SelectItem, ISky)
        ' Targets one row by shop, machine and cashier id, with every value quote-escaped.
        Dim whereSql As String = " WHERE sc='" & SqlStr(iskyInfo.oSkyCodeInfo.Sc) & "' And skj ='" & SqlStr(iskyInfo.oSkyCodeInfo.Skj) & "' and sky='" & SqlStr(iskyInfo.oSkyCodeInfo.SkyId) & "'"
        ' An empty or blank entry cancels without any message.
        Dim psd As String = Tools.GetPassWord("请输入收款员密码", "*")
        If psd.Trim() = "" Then Exit Sub
        Dim skyPassWd As String = Acc.RunOneOne("SELECT password1 FROM sky " & whereSql, "V")
        ' When no password is stored, the cashier id acts as the password; cashier "0003" with an
        ' empty password1 accepts "0003".
        If skyPassWd.Trim() = "" Then
            skyPassWd = iskyInfo.oSkyCodeInfo.SkyId
        End If
        If psd <> skyPassWd Then
            ShowVipFormFix("密码错误", "密码输入不正确,不能进行修改工作", "", False)
            Exit Sub
        End If
        Me.Invalidate()
        Dim frm As New frm_Chg_Add_Sky
        frm.SkyInfo = iskyInfo.oSkyCodeInfo
        frm.ShowDialog()
        ' SetValue refreshes the tile only when the edit dialog returns OK.
        If frm.DialogResult = Windows.Forms.DialogResult.OK Then
            iskyInfo.SetValue()
        End If
        Me.Invalidate()
    End Sub

    '删除收款员信息
    Private Sub del_sky()
        ' Deleting follows the same password rule as chg_Sky: a stored empty password is replaced
        ' by the cashier id.
        If Igroupskylist.ISale.SelectItem Is Nothing Then
            Exit Sub
        End If
        Dim iskyInfo As ISky = CType(Igroupskylist.ISale.SelectItem, ISky)
        Dim whereSql As String = " WHERE sc='" & SqlStr(iskyInfo.oSkyCodeInfo.Sc) & "' And skj ='" & SqlStr(iskyInfo.oSkyCodeInfo.Skj) & "' and sky='" & SqlStr(iskyInfo.oSkyCodeInfo.SkyId) & "'"
        Dim psd As String = Tools.GetPassWord("请输入收款员密码", "*")
        If psd.Trim() = "" Then Exit Sub
        Dim skyPassWd As String = Acc.RunOneOne("SELECT password1 FROM sky " & whereSql, "V")
        If skyPassWd.Trim() = "" Then
            skyPassWd = iskyInfo.oSkyCodeInfo.SkyId
        End If
        If psd <> skyPassWd Then
            ShowVipFormFix("密码错误", "密码输入不正确,不能删除", "", False)
            Exit Sub
        End If
        ' The Yes/No prompt defaults to NO, and the answer "N" cancels.
        If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("确认删除您选择的收款员??", "NO", "系统提示") = "N" Then Exit Sub
        Acc.RunOneOne("delete from  sky " & whereSql, "V")
        ' After the row is deleted, the tile is removed and ReBulidXy lays out the remaining tiles
        ' again.
        Igroupskylist.ISale.RemoveItem(iskyInfo)
        Igroupskylist.ISale.ReBulidXy()
    End Sub

    Private Sub SkyClick()
        ' A tile click sends Enter to the active window. It then arrives through ProcessCmdKey, so
        ' mouse selection takes the same path as pressing Enter.
        System.Windows.Forms.SendKeys.Send(Chr(13))
    End Sub

    ''' <summary>
    ''' Does nothing while FrmXs is visible, and F8 works in every stage. In SelectUser the keypad
    ''' +, * and − add, change and delete cashiers; Left and Right move the selection; Esc needs the
    ''' exit password; Enter stores the selected cashier in CurrentSky and XsUse.NowKey and opens
    ''' the password box. The SelectUser block runs before the MainMenu block, and Enter moves the
    ''' stage to PassWord, so one key is not handled by both blocks.
    ''' </summary>
    Private Sub MeKeyDown(e As KeyEventArgs)
        '调出强力修复
        If Not FrmXs Is Nothing Then
            If FrmXs.Visible = True Then Exit Sub
        End If
        If e.KeyCode = Keys.F8 Then
            FrmXs.FixDb("强力修复...")
        End If
        If Me.NowMode = MeNowMode.SelectUser Then
            '选择收款员
            If e.KeyCode = Keys.Add Then add_Sky() '将信息添加到收款员 SQL 表
            If e.KeyCode = Keys.Multiply Then chg_Sky() '修改收款员表的密码
            If e.KeyCode = Keys.Subtract Then del_sky() '删除收款员信息
            '前翻按键
            If e.KeyCode = Keys.Right Then
                Igroupskylist.ISale.SelectDown()
                Igroupskylist.ISale.ScrollTo(Igroupskylist.ISale.SelectItem)
                e.Handled = True
            End If
            '后翻按键
            If e.KeyCode = Keys.Left Then
                Igroupskylist.ISale.SelectUp()
                Igroupskylist.ISale.ScrollTo(Igroupskylist.ISale.SelectItem)
                e.Handled = True
            End If

            If e.KeyCode = Keys.Escape Then
                If GetPasswordIfOk(XsUse.Para.Out.Value, "请输入界面退出密码") = False Then
                    Exit Sub
                End If
                Me.Close()
            End If
            If e.KeyCode = Keys.Enter Then
                '确认按键
                If NowMode = MeNowMode.SelectUser Then
                    '显示密码登陆窗口
                    CurrentSky = CType(Igroupskylist.ISale.SelectItem, ISky).oSkyCodeInfo
                    XsUse.NowKey = CurrentSky
                    SelectSkyOk()
                End If
            End If
        End If
        ' In MainMenu, F1–F3 and Left and Right drive the Lite panel only while it exists and is
        ' visible. Up, Down, Enter and the speed keys drive the drawn menu.
        If Me.NowMode = MeNowMode.MainMenu Then
            text_focus.Focus()
            '在这里进行按键的处理..modify2013.03.24
            If e.KeyCode = Keys.F1 Then
                If SmartLiteMain Is Nothing Then Exit Sub
                If SmartLiteMain.Visible = True Then
                    SmartLiteMain.NowItem = SmartLite.ucSeaPosMain.E_Item.XsMain
                End If
            End If
            If e.KeyCode = Keys.F2 Then
                If SmartLiteMain Is Nothing Then Exit Sub
                If SmartLiteMain.Visible = True Then
                    SmartLiteMain.NowItem = SmartLite.ucSeaPosMain.E_Item.VipMain
                End If
            End If
            If e.KeyCode = Keys.F3 Then
                If SmartLiteMain Is Nothing Then Exit Sub
                If SmartLiteMain.Visible = True Then
                    SmartLiteMain.NowItem = SmartLite.ucSeaPosMain.E_Item.YjMain
                End If
            End If
            If e.KeyCode = Keys.Left Then
                If SmartLiteMain Is Nothing Then Exit Sub
                If SmartLiteMain.Visible = True Then
                    SmartLiteMain.PevItem()
                End If
            End If
            If e.KeyCode = Keys.Right Then
                If SmartLiteMain Is Nothing Then Exit Sub
                If SmartLiteMain.Visible = True Then
                    SmartLiteMain.NexItem()
                End If
            End If
            If e.KeyCode = Keys.Escape Then
                If GetPasswordIfOk(XsUse.Para.Out.Value, "请输入界面退出密码") = False Then
                    Exit Sub
                End If
                MoveToDel()
            End If
            If e.KeyCode = Keys.Up Then
                PspMainMenu.SetIndex(-1)
                PspMainMenu.DrawMe()
            End If
            If e.KeyCode = Keys.Down Then
                PspMainMenu.SetIndex(1)
                PspMainMenu.DrawMe()
            End If
            If e.KeyCode = Keys.Enter Then
                RunProc()
            End If
            ' Key codes 48–57 are the digits 0–9 and 65–90 are A–Z, so Chr gives the same
            ' character that the menu items use as speed keys ("1" to "8" and "0").
            If (CType(e.KeyCode, Int32) >= 48 And CType(e.KeyCode, Int32) <= 57) Or (CType(e.KeyCode, Int32) >= 65 And CType(e.KeyCode, Int32) <= 90) Then
                PspMainMenu.SetSpeedKey(Chr(e.KeyCode))
                PspMainMenu.DrawMe()
            End If
            ' Numpad keys 96–105 are shifted down by 48 to the digit characters; NumPad3 (99)
            ' becomes 51, which is "3".
            If CType(e.KeyCode, Int32) >= 96 And CType(e.KeyCode, Int32) <= 105 Then
                PspMainMenu.SetSpeedKey(Chr(e.KeyCode - 48))
                PspMainMenu.DrawMe()
            End If
            If e.KeyCode = Keys.F12 Then
                If e.Control = True Then
                    Dim sPassWord As String
                    sPassWord = GetPassWord("GM密码", "*")
                    ' The GM password is checked against the current date as eight digits, year
                    ' then month then day. "NO_PASS" from GetPassWord exits without any message.
                    If sPassWord = "NO_PASS" Then Exit Sub
                    If sPassWord = Format(Date.Now(), "yyyyMMdd") Then
                        SaveJzNy("")
                    Else
                        MsgBox("密码错误!!")
                    End If
                End If
            End If
        End If
    End Sub
    '主菜单按键处理的界面
    Private dRun As Boolean = False
    Private Sub RunProc()
        Dim obTmp As SpUserDefined
        If dRun = True Then Exit Sub
        Try
            dRun = True
            ' GetPspKey returns the key of the current item, for example "XS", and the chain below
            ' picks the action from it.
            Dim conKey As String = PspMainMenu.GetPspKey()
            If conKey = "SSPD" Then
                RunSsPd()
            ElseIf conKey = "RJ" Then
                RunRj()
            ElseIf conKey = "XS" Then
                FrmShow.StartXs(Me)
            ElseIf conKey = "PARA" Then
                FrmShow.StartPara()
            ElseIf conKey = "QUIT" Then '退出界面
                If GetPasswordIfOk(XsUse.Para.Out.Value, "请输入界面退出密码") = False Then
                    Exit Sub
                End If
                Me.Close()
            ElseIf conKey = "CHANGE" Then '切换收款员:同主菜单的ESC,回到收款员列表
                If GetPasswordIfOk(XsUse.Para.Out.Value, "请输入界面退出密码") = False Then
                    Exit Sub
                End If
                ' MoveToDel builds a new password box and PasswordEsc disposes it straight away,
                ' so CHANGE lands on the tile list for another cashier to be chosen.
                MoveToDel()
                PasswordEsc()
            ElseIf conKey = "KEYPROC" Then
                FrmShow.StartKeyProc(Me)
            ElseIf conKey = "STOP_RUN" Then
                Stop_RUN()
            ElseIf conKey = "SEEK" Then
                ShowSeek()
            ElseIf conKey = "TOUCH" Then
                ' TOUCH is only offered outside the Base version, and only a cashier with the 管理者
                ' state may use it.
                If CurrentSky.skyState <> "管理者" Then
                    MsgBox("只有管理者身份才能使用此功能！！")
                    Exit Sub
                End If
                obTmp = New SpUserDefined
                obTmp.ShowDialog()
            Else
                ' Any key not listed here only shows the item's text.
                MsgBox(PspMainMenu.GetPspText())
            End If
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            dRun = False
        End Try
    End Sub

    Public Sub setMulitSHow()
        ' Without the correct settings password it returns silently. LoadData and checkDbLink
        ' still end the process after the call in either case.
        If GetPasswordIfOk(XsUse.Para.Setkey.Value, "请输入参数设置的密码!!") = False Then Exit Sub
        Dim frm As New Y_UI.frmParaMain
        Y_UI.tools.Ver = meVer.ToString()
        frm.Ppara = PPara
        frm.SingleSetMulti()
        frm.ShowDialog()
    End Sub
    '销售报表查询
    Private Sub ShowSeek()
        ' The report/seek entry in ParaSetup.Ini defaults to "True"; a value that CBool cannot
        ' read throws, and RunProc then shows the error.
        Dim sBb As Boolean = CBool(MicrocodeShared.MicrocodeStrIoClass.GetS.RIni(XsUse.Para.WcfSetupPath & "\ParaSetup.Ini", "report", "seek", "True"))
        If sBb = False Then
            MsgBox("您没有权限查看销售报表!!")
            Exit Sub
        End If
        If GetPasswordIfOk(XsUse.Para.report.Value, "请输入查询报表的密码!!") = False Then Exit Sub
        Dim nFrm As New frmSeek
        nFrm.ShowDialog()
    End Sub

    '暂停收银的窗口
    Private Sub Stop_RUN()
        ' Opens the FrmStop_Run window modally, so RunProc waits until it is closed.
        Dim nFrm As New FrmStop_Run
        nFrm.ShowDialog()
    End Sub

    '查询即时盘点信息
    Private Sub RunSsPd()
        ' The entry is compared directly with the settings password, and a wrong entry returns
        ' without any message. A blank period from SelectNy cancels. The stocktake form is opened
        ' without blocking the menu.
        Dim conpskey As String
        conpskey = Tools.GetPassWord("请输入参数设置的密码!!", "*")
        If conpskey <> XsUse.Para.Setkey.Value Then Exit Sub '参数设置的密码
        Dim frm As New SelectNy
        frm.ShowDialog()
        If frm.Ny.Trim() = "" Then Exit Sub
        Dim frmPd As New frmPdInstant
        frmPd._Ny = frm.Ny
        frm.Dispose()
        frm = Nothing
        frmPd.Show()
    End Sub

    '修改日结的日期
    Private Sub RunRj()
        ' Nothing opens when MakeFirstNy fails; otherwise the dialog starts at the current period
        ' XsUse.Ny.
        If FrmShow.MakeFirstNy() = False Then Exit Sub
        Dim nFrm As New SaleNyJz
        Try
            nFrm.SetRq(XsUse.Ny)
            nFrm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Keys in child controls also pass through here, the password box included, so MeKeyDown sees
    ''' every command key first. The base result is still returned, so keys are not consumed even
    ''' when e.Handled is set. Errors are logged and shown so that no exception leaves the key
    ''' handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Try
            MeKeyDown(New KeyEventArgs(keyData Or Control.ModifierKeys))
        Catch ex As Exception
            WriteError(ex, "")
            smartOneLight.Tools.ShowErr(ex, "")
        End Try
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Public Sub New()

        ' The Lite panel is created hidden before InitializeComponent, with the VipMain page
        ' selected; ShowLiteMain positions it later.
        If meVer = XsClass.XsSetInfo.AppVer.AppLite Then
            SmartLiteMain = New SmartLite.ucSeaPosMain()
            SmartLiteMain.Visible = False
            Me.Controls.Add(SmartLiteMain)
            SmartLiteMain.NowItem = SmartLite.ucSeaPosMain.E_Item.VipMain
        End If

        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Painting is skipped while the form is hidden. Only the PassWord and MainMenu stages repaint
    ''' their own content, and the tile list paints itself as a child control.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
        If Me.Visible = False Then Exit Sub
        MyBase.OnPaint(e)
        '可以判断当前的状态来进行文字的显示
        Select Case NowMode
            Case MeNowMode.SelectUser
            Case MeNowMode.PassWord
                DrawTextPassword()
            Case MeNowMode.MainMenu
                PspMainMenu.DrawMe()
        End Select
    End Sub

    ''' <summary>
    ''' Puts the hint one and a half bitmap heights above the tile list; a list Top of 568 and a
    ''' bitmap 60 high give Y = 568 − 60 − 30 = 478.
    ''' </summary>
    Private Sub DrawTextSelectUser()
        Dim g As Graphics = Me.CreateGraphics
        Dim p As Pen = New Pen(Color.White)
        Dim rex As Rectangle = Nothing
        Dim bTextMsg As Bitmap
        g.Clear(Me.BackColor)
        bTextMsg = Tools.halotext(g, Me.ClientSize, "您可以使用左右键来选择需要登陆的收款员",
                                           New Font("幼圆", 30, FontStyle.Bold),
                                           Color.FromArgb(60, 0, 0, 0), Color.White, 4, 5)
        rex.Width = bTextMsg.Width
        rex.Height = bTextMsg.Height
        rex.X = Me.Width / 2 - bTextMsg.Width / 2
        rex.Y = Igroupskylist.Top - bTextMsg.Height - bTextMsg.Height / 2
        g.DrawImage(bTextMsg, rex)
        g.Dispose()
        bTextMsg.Dispose()
        p.Dispose()
    End Sub

    ''' <summary>
    ''' Redraws the prompt under the password box into a full-width strip 50 high. DrawImage scales
    ''' the bitmap to that rectangle. A second, red line about the F8 key is drawn only when the
    ''' database type is mdb, centred and placed the bitmap's height plus 10 pixels below the box.
    ''' </summary>
    Public Sub DrawTextPassword()
        If TxtPsd Is Nothing Then Exit Sub
        Dim g As Graphics = Me.CreateGraphics
        Dim s As StringFormat = New StringFormat
        Dim rex As Rectangle = Nothing
        Dim bTextMsg As Bitmap
        Dim p As Pen = New Pen(Color.Orange)
        g.Clear(Me.BackColor)
        rex.X = 0
        rex.Y = TxtPsd.Top + TxtPsd.Height
        rex.Width = Me.Width
        rex.Height = 50
        bTextMsg = Tools.halotext(g, Me.ClientSize, "请输入收款员的密码!按[ESC]键返回 按[回车]键确认",
                                           New Font("幼圆", 30, FontStyle.Bold), Color.FromArgb(30, 0, 0, 0),
                                           Color.White, 4, 5)
        g.DrawImage(bTextMsg, rex)
        If Acc.meType = DbFactory.DbFactory.DbType.mdb Then
            bTextMsg.Dispose()
            bTextMsg = Tools.halotext(g, Me.ClientSize, "如果不能正常收款按【F8】可修复数据库",
                                               New Font("幼圆", 20, FontStyle.Bold),
                                               Color.FromArgb(60, 0, 0, 0), Color.Red, 4, 5)
            rex.Width = bTextMsg.Width
            rex.Height = 30
            rex.X = Me.Width / 2 - bTextMsg.Width / 2
            rex.Y = TxtPsd.Top + TxtPsd.Height + bTextMsg.Height + 10
            g.DrawImage(bTextMsg, rex)
        End If
        g.Dispose()
        bTextMsg.Dispose()
        p.Dispose()
        s.Dispose()
    End Sub

    Private Sub ShowMainMenu()
        If Not MenuGroup Is Nothing Then
            MenuGroup.Dispose()
            MenuGroup = Nothing
        End If
        Dim rec As Rectangle = MenuGroup.GetScreenPoint()

        Me.Controls.Add(MenuGroup)
        MenuGroup.AddProc()
    End Sub

    ''' <summary>
    ''' Runs only in the Lite version. Top centres the panel between the menu's title and bottom
    ''' bands, but never above 70; e.g. a 768 form, bands of 60 and 40 and a 650-high panel give
    ''' (768−60−40−650)/2 = 9, which becomes 70. Width is the form width minus 360, leaving room for
    ''' the menu column at Width − 280.
    ''' </summary>
    Private Sub ShowLiteMain()
        If meVer <> XsClass.XsSetInfo.AppVer.AppLite Then Exit Sub
        Dim iLeft As Integer
        Dim iTop As Integer
        iLeft = (Me.Width - 280 - 40 - SmartLiteMain.Width) / 2
        iTop = (Me.Height - PspMainMenu.meTitleHeight - PspMainMenu.meBottomHeight - SmartLiteMain.Height) / 2
        SmartLiteMain.SuspendLayout()
        SmartLite.pubModule.setUserInfo(XsUse.Skj, XsUse.Skj, XsUse.Sky, XsUse.SkyMc)
        SmartLiteMain.BackColor = Me.BackColor
        iTop = IIf(iTop < 70, 70, iTop)
        SmartLiteMain.Left = 20
        SmartLiteMain.Top = iTop
        SmartLiteMain.Width = Me.Width - 360
        SmartLiteMain.Height = 650
        SmartLiteMain.Visible = True
        SmartLiteMain.ResumeLayout()
    End Sub

    ''' <summary>
    ''' The NowMode setter calls this for every stage except MainMenu; it does nothing outside the
    ''' Lite version.
    ''' </summary>
    Private Sub HideLiteMain()
        If meVer <> XsClass.XsSetInfo.AppVer.AppLite Then Exit Sub
        SmartLiteMain.SuspendLayout()
        SmartLiteMain.Visible = False
        SmartLiteMain.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Gives the menu the form's Graphics and size, then lists the items in a column at x = Width −
    ''' 280, starting at y = 80. In Base the items are 50 apart, so QUIT sits at 80 + 8·50 + 20 =
    ''' 500. In every other version the items are 80 apart, slot 5 stays empty and QUIT sits at 80 +
    ''' 6·80 + 20 = 580. Each item's speed key matches its leading digit. The stage is set last, so
    ''' the timer starts only once the items exist.
    ''' </summary>
    Private Sub ShowMainMenuV2()
        Try
            PspMainMenu.BackColor = Me.BackColor
            PspMainMenu.Gr = Me.CreateGraphics
            PspMainMenu.ClientSize = Me.ClientSize
            PspMainMenu.ZhiZhen = Res.GetImage("zhizhen")
            Dim ltmp As Integer '记录LEFT的坐标.
            ltmp = Me.Width - 280
            Dim ttmp As Integer
            Dim heightGap As Integer

            ttmp = 80
            heightGap = 50
            PspMainMenu.ClearItems()
            PspMainMenu.Index = 0

            If meVer = XsClass.XsSetInfo.AppVer.AppBase Then
                PspMainMenu.AddMenu(ltmp, ttmp, "XS", "1.进行销售工作", "1")
                PspMainMenu.AddMenu(ltmp, ttmp + 1 * heightGap, "RJ", "2.进行日结改日期", "2")
                PspMainMenu.AddMenu(ltmp, ttmp + 2 * heightGap, "SEEK", "3.收款员报表查询", "3")
                PspMainMenu.AddMenu(ltmp, ttmp + 3 * heightGap, "CHANGE", "4.切换收款员", "4")
                PspMainMenu.AddMenu(ltmp, ttmp + 4 * heightGap, "PARA", "5.收款机参数设置", "5")
                PspMainMenu.AddMenu(ltmp, ttmp + 5 * heightGap, "KEYPROC", "6.自定义按键功能", "6")
                PspMainMenu.AddMenu(ltmp, ttmp + 6 * heightGap, "STOP_RUN", "7.设置传递和更新", "7")
                PspMainMenu.AddMenu(ltmp, ttmp + 7 * heightGap, "SSPD", "8.即时盘点查询", "8")
                PspMainMenu.AddMenu(ltmp, ttmp + 8 * heightGap + 20, "QUIT", "0.退出销售系统", "0")
            Else
                heightGap = 80
                PspMainMenu.AddMenu(ltmp, ttmp, "XS", "1.进行销售工作", "1")
                PspMainMenu.AddMenu(ltmp, ttmp + 1 * heightGap, "RJ", "2.进行日结改日期", "2")
                PspMainMenu.AddMenu(ltmp, ttmp + 2 * heightGap, "SEEK", "3.收款员报表查询", "3")
                PspMainMenu.AddMenu(ltmp, ttmp + 3 * heightGap, "TOUCH", "4.设置触摸屏商品", "4")
                PspMainMenu.AddMenu(ltmp, ttmp + 4 * heightGap, "PARA", "5.收款机参数设置", "5")
                PspMainMenu.AddMenu(ltmp, ttmp + 6 * heightGap + 20, "QUIT", "0.退出销售系统", "0")
            End If

            NowMode = MeNowMode.MainMenu
        Catch ex As Exception
            WriteError(ex, "")
            smartOneLight.Tools.ShowErr(ex, "")
        End Try
    End Sub

    Private Sub HideMainMenu()
        Dim rec As Rectangle = MenuGroup.GetScreenPoint()


        MenuGroup.Dispose()
        MenuGroup = Nothing


    End Sub

    ''' <summary>
    ''' In MainMenu a click on an item makes it the current one and redraws the menu; only the left
    ''' button also runs it. CheckInRec returns −1 outside every item.
    ''' </summary>
    Private Sub frmLogin_MouseClick(sender As Object, e As MouseEventArgs) Handles Me.MouseClick
        If NowMode = MeNowMode.MainMenu Then
            Dim tmpIndex As Int16 = PspMainMenu.CheckInRec(e.X, e.Y)
            If tmpIndex <> -1 Then
                PspMainMenu.Index = tmpIndex
                PspMainMenu.DrawMe()
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    RunProc()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The hand cursor shows over menu items only in MainMenu; in other stages the cursor is left
    ''' as it is.
    ''' </summary>
    Private Sub frmLogin_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If NowMode = MeNowMode.MainMenu Then
            If PspMainMenu.CheckInRec(e.X, e.Y) <> -1 Then
                Me.Cursor = System.Windows.Forms.Cursors.Hand
            Else
                Me.Cursor = System.Windows.Forms.Cursors.Arrow
            End If
        End If
    End Sub

End Class
