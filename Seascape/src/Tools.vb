Imports System.IO
Imports System.Windows.Forms
Imports System.Text
Imports System.Reflection
Imports XsUi.frmGetDate
Imports Microsoft.VisualBasic
Imports MicrocodeShared
Imports MicrocodeShared.MicrocodeStrIoClass

Public Module Tools
    Public Declare Function GetDCEx Lib "user32" (ByVal hwnd As IntPtr, ByVal hrgnclip As IntPtr, ByVal fdwOptions As Integer) As IntPtr
    Public Declare Function ReleaseDC Lib "user32" (ByVal hwnd As IntPtr, ByVal hdc As IntPtr) As Integer

    '将指示的文件夹内文件全部删除
    Public Sub Del_Path_File(ByVal sPath As String)
        Dim atts As ObjectModel.ReadOnlyCollection(Of String)
        Dim s As String
        Dim e As Exception

        atts = My.Computer.FileSystem.GetFiles(sPath)

        For Each s In My.Computer.FileSystem.GetFiles(sPath)
            Try
                My.Computer.FileSystem.DeleteFile(s)
            Catch e
                smartOneLight.Tools.ShowErr(e, "")
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Returns the first path in the order GetFiles lists them, or "" when the folder has no files.
    ''' A missing folder makes GetFiles throw.
    ''' </summary>
    Public Function get_First_File(ByVal sPath As String) As String
        Dim es As ObjectModel.ReadOnlyCollection(Of String)

        es = My.Computer.FileSystem.GetFiles(sPath)

        If es.Count > 0 Then
            Return es.Item(0)
        End If

        Return ""

    End Function

    Public Function get_Seapos_ver() As String
        Dim f As FileVersionInfo
        Dim sFile As String
        Dim sVer As String

        ' The executable is looked up beside the application under the assembly name. If it is not
        ' found there, "ERR:" is returned instead of a version.
        sFile = My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName & ".exe"


        If My.Computer.FileSystem.FileExists(sFile) = False Then
            Return "ERR:"
        End If

        f = FileVersionInfo.GetVersionInfo(sFile)
        sVer = f.ProductVersion.ToString()

        Return sVer
    End Function


    '生成盘点时商品销售数据  一品多码去掉
    Public Sub Make_Pd_XsShared()
        Dim dSql As DataTable
        Dim sSql As String
        Dim run As smartOneLight.running
        Dim sDate As String
        Dim sFilename As String
        Dim w As StreamWriter
        Dim s As String
        Dim dr As DataRow
        Dim ex As Exception


        ' One folder per day under a fixed drive path. The file name carries XsUse.Sc and Jqh, so
        ' each store and till writes its own file.
        sDate = "d:\盘点时销售数据\" & Format(Date.Now, "yyyy-MM-dd")
        sFilename = sDate & "\盘点时销售数据_" & PublicDim.Xsuse.Sc & "_" & PublicDim.Xsuse.Jqh & ".txt"
        If My.Computer.FileSystem.DirectoryExists(sDate) = False Then
            My.Computer.FileSystem.CreateDirectory(sDate)
        End If
        If My.Computer.FileSystem.FileExists(sFilename) Then
            ' The old file is deleted first, so each run rewrites the day's file even though the
            ' writer below opens in append mode.
            My.Computer.FileSystem.DeleteFile(sFilename)
        End If
        sSql = ""
        PublicDim.Acc.SetMode(IAccSqliteInterFace.E_SetMode.mode_updb)
        ' Adding 0 makes SQLite read spno as a number, so codes equal to zero or not starting with
        ' a digit are dropped. Rows come newest first.
        sSql = "select spno,tm,longmc,xssl,chgdate,chgtime from xs where spno+0<>0 order by chgdate desc ,chgtime desc "
        dSql = PublicDim.Acc.GetDataTable(sSql, "xsshared")


        w = Nothing


        s = ""
        run = New smartOneLight.running
        Try

            run.Text = "正在生成盘点时销售数据..."
            run.Show()
            Application.DoEvents()

            ' Encoding.Default writes in the system ANSI code page.
            w = New StreamWriter(sFilename, True, System.Text.Encoding.Default)

            For Each dr In dSql.Rows
                ' One line per row: spno, tm, xssl, then date and time joined by a space. longmc
                ' is selected but not written.
                s = dr("spno").ToString & "," & dr("tm").ToString & "," & dr("xssl").ToString & "," & dr("chgdate").ToString & " " & dr("chgtime").ToString
                w.WriteLine(s)
            Next
            w.Close()
            w.Dispose()
            w = Nothing

            smartOneLight.Dir_File.OpenTextFile(sFilename, False)
            ' Returning inside Try still runs Finally. Since w was set to Nothing after a normal
            ' close, Finally closes it only when the loop failed midway.
            Return
        Catch ex
            smartOneLight.Tools.ShowErr(ex, "")
            Return
        Finally
            If run Is Nothing = False Then
                run.Dispose()
                run = Nothing
            End If
            If w Is Nothing = False Then
                w.Close()
                w.Dispose()
                w = Nothing
            End If
        End Try

    End Sub


    ''' <summary>
    ''' "ALL" or "ALL_" in any case matches everything. Any other value is expanded by
    ''' CoverStringToLong with the same iBc and then compared entry by entry.
    ''' </summary>
    Public Function CheckStrInList(ByVal sShortString As String, ByVal sCheck As String, Optional ByVal iBc As Int16 = 4) As Boolean
        Dim oList As List(Of String)
        If UCase(sShortString) = "ALL_" Then
            Return True
        End If
        If UCase(sShortString) = "ALL" Then
            Return True
        End If
        oList = CoverStringToLong(sShortString, iBc)

        Return CheckStrInList(oList, sCheck)

    End Function

    Public Function CheckStrInList(ByVal oList As List(Of String), ByVal sCheck As String) As Boolean
        Dim hases As IEnumerable(Of String)

        If oList Is Nothing Then
            Return False
        End If

        ' Equality uses the module's Option Compare, so sCheck must match the form GetS.BcString
        ' produces. A Nothing list was already answered False.
        hases = From i As String In oList
                Where i = sCheck

        If hases.Count <= 0 Then
            Return False
        Else
            Return True
        End If


    End Function

    ''' <summary>
    ''' Splits the text on commas. An entry with a dash becomes every integer from its first part to
    ''' its second, so "3-5,8" yields entries for 3, 4, 5 and 8, each passed through GetS.BcString
    ''' with width iBc and "0".
    ''' </summary>
    Public Function CoverStringToLong(ByVal sString As String, Optional ByVal iBc As Int16 = 4) As List(Of String)
        Dim n As Int16
        Dim all As Int16
        Dim s As String
        Dim ss As String
        Dim es As String
        Dim [iF] As Int16
        Dim iL As Int16
        Dim l As Int16

        s = ""
        ss = ""
        es = ""
        l = 0
        Dim lResult As List(Of String)
        Dim bc2 As Int16

        lResult = New List(Of String)


        all = GetS.GetAll(sString, ",")
        For n = 1 To all


            s = GetS.Getstring(sString, n, ",", "V")
            bc2 = GetS.GetAll(s, "-")
            If bc2 > 1 Then

                ss = GetS.Getstring(s, 1, "-", "V")
                es = GetS.Getstring(s, 2, "-", "V")

                ' Val on each end gives 0 for text. A start above the end adds nothing. Values
                ' above 32767 overflow Int16 and throw.
                [iF] = Val(ss)
                iL = Val(es)
                For l = [iF] To iL
                    lResult.Add(GetS.BcString(l.ToString, iBc, "0", "Q"))
                Next

            Else
                If UCase(s) = "ALL_" Then
                    ' "ALL_" is kept as text because Val would turn it into 0.
                    lResult.Add(GetS.BcString(s.ToString, iBc, "0", "Q"))
                Else
                    ' Val keeps only the leading number, so "12a" becomes 12 and "abc" becomes 0.
                    lResult.Add(GetS.BcString(Val(s).ToString, iBc, "0", "Q"))
                End If
            End If


        Next

        Return lResult

    End Function

    Public Function getKw() As String
        Dim f As frm_Select_KW

        ' A sale line must exist. Otherwise the prompt is shown and "" returned, the same result
        ' as cancelling the dialog.
        If XsSet.NowXs Is Nothing Then
            XsUse.DisplayText = "请销售商品再进行【顾客需求设置】。"
            Return ""
        End If

        f = New frm_Select_KW
        f.ShowDialog()
        If f.DialogResult <> Windows.Forms.DialogResult.OK Then
            Return ""
        End If


        Return f.sKwMs

    End Function

    Public Function replPara(ByVal sUrl As String) As String
        Dim s As String

        s = sUrl

        ' ReplaceExp matches the tokens in any case. A "$" in a replacement value keeps its regex
        ' substitution meaning.
        s = ReplaceExp(s, "@SC@", XsUse.Sc)
        s = ReplaceExp(s, "@SKJ@", XsUse.Skj)
        s = ReplaceExp(s, "@SKY@", XsUse.Sky)
        s = ReplaceExp(s, "@DATE@", Format(Date.Now, "yyyy-MM-dd"))
        s = ReplaceExp(s, "@VER@", Application.ProductVersion)

        Return s
    End Function
    '取得功能的快捷键
    Public Function GetKeys(ByVal sGnId As String) As String
        Dim EE As Keys
        Dim s As String
        EE = PublicDim.Kproc.GetKeysById(sGnId)
        ' "" means no key is bound to the function id.
        If EE = Keys.None Then
            Return ""
        End If
        s = PublicDim.Kproc.GetKeySend(EE)
        Return s

    End Function

    Public Function getKeyDisabled(ByVal sGnid As String) As String
        Dim s As String
        s = PublicDim.Kproc.GetDisabledById(sGnid)
        Return s
    End Function

    Public Function checkFieldNameHave(ByVal dTab As DataTable, ByVal sFieldname As String) As Boolean
        Dim d As DataColumn
        For Each d In dTab.Columns
            ' Column names are compared ignoring case.
            If UCase(d.ColumnName) = UCase(sFieldname) Then
                Return True
            End If
        Next

        Return False

    End Function

    Public Sub ShowSeekMx()
        Dim f As New frmSeekSale
        f.ShowDialog()
        If f.IsDisposed = False Then
            f.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Cancelling sends nothing. On OK, the chosen code goes into oText and Enter is sent to the
    ''' focused control, or, with no text box, the code itself is typed by SendKeys, where
    ''' characters such as + ^ % ~ ( ) { } keep their SendKeys meaning.
    ''' </summary>
    Public Sub ShowSeekQuick(ByVal oText As TextBox)
        Dim f As New frmQuickSale
        Dim s As String
        Dim s1 As String

        f.ShowDialog()
        If f.DialogResult <> Windows.Forms.DialogResult.OK Then
            f.Dispose()
            Return
        End If
        s = f.sSpno
        If f.IsDisposed = False Then
            f.Dispose()
        End If

        ' The closed dialog hands the focus back first (under Mono the keys would go to it).
        Application.DoEvents()
        If oText Is Nothing = False Then
            oText.Text = s
            SendKeys.Send("{enter}")
        Else
            SendKeys.Send(s & "{enter}")
        End If

    End Sub

    ''' <summary>
    ''' One instance is created when the module loads and is shared by ReshowText and ShowVipForm,
    ''' so they drive the same window. ShowVipFormFix makes its own.
    ''' </summary>
    Public _showVipForm As New frmMustShowUpdate
    Public Sub ReshowText(ByVal sTitle As String, ByVal sText As String)
        ' Updates the text whether or not the window is visible. DoEvents repaints it at once.
        _showVipForm.sShow = sText
        _showVipForm.sTitle = sTitle
        _showVipForm.ShowForm()
        Application.DoEvents()
    End Sub

    Public Sub WriteString(ByVal sText As String)
        Dim sPath As String
        Dim sMode As String
        Dim w As StreamWriter
        Dim sType As String
        Dim sOpenMode As String
        Dim sStr As String
        Dim ex As Exception


        If sText <> "..." Then
            Exit Sub
        End If
        sPath = ""
        w = Nothing
        sType = ""
        sMode = "APP"
        Try

            ' Path is ApplicationBase\Log\yyyyMMdd\yyyyMMdd_List.Log, one folder and file per day.
            ' The folder is created on first use.
            sPath = System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "Log\" & Format(Date.Now, "yyyyMMdd") & "\" & Format(Date.Now, "yyyyMMdd") & "_List.Log"

            If System.IO.Directory.Exists(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "Log\" & Format(Date.Now, "yyyyMMdd")) = False Then
                System.IO.Directory.CreateDirectory(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "Log\" & Format(Date.Now, "yyyyMMdd"))
            End If
            ' sMode is fixed to "APP" above, so entries are appended.
            If sMode = "APP" Then
                w = New StreamWriter(sPath, True, System.Text.Encoding.Default)
            Else
                w = New StreamWriter(sPath, False, System.Text.Encoding.Default)
            End If
            ' WriteLine plus vbCrLf leaves a blank line after each entry.
            w.WriteLine(Date.Now.ToString & ":" & sText & vbCrLf)

        Catch ex
            smartOneLight.Tools.ShowErr(ex, "")
        Finally

            If w Is Nothing = False Then
                w.Close()
                w.Dispose()
                w = Nothing
            End If
        End Try

    End Sub
    '顯示顾客信息
    Public Sub ShowVipForm(ByVal sTitle As String, ByVal sShow As String, Optional ByVal sMode As String = "", Optional ByVal dClose As Boolean = False)
        Dim e As Exception

        Try
            ' dClose only hides the shared window.
            If dClose = True Then
                _showVipForm.Visible = False
                Exit Sub
            End If

            ' While the window is visible, a new message is ignored, so the first message stays
            ' until the window is hidden.
            If _showVipForm.Visible = True Then
                Exit Sub
            End If

            _showVipForm.dAutoClose = True
            _showVipForm.sShow = sShow
            _showVipForm.sTitle = sTitle
            _showVipForm.ShowForm()
            _showVipForm.Show()
            Application.DoEvents()
        Catch e
            smartOneLight.Tools.ShowErr(e, "")
        End Try

    End Sub

    Public Sub ShowVipFormFix(ByVal sTitle As String, ByVal sShow As String, Optional ByVal sMode As String = "", Optional ByVal dClose As Boolean = False)
        Dim _showVipForm As frmMustShowUpdate = Nothing
        Dim ex As Exception


        Try

            ' A fresh red window per call, shown modally and disposed in Finally. Errors are
            ' logged rather than shown.
            _showVipForm = New Seascape.frmMustShowUpdate
            _showVipForm.BackColor = System.Drawing.Color.Red
            _showVipForm.labMs.ForeColor = System.Drawing.Color.Red
            _showVipForm.Mode = sMode
            _showVipForm.sShow = sShow
            _showVipForm.sTitle = sTitle
            _showVipForm.ShowForm()
            _showVipForm.ShowDialog()

        Catch ex

            WriteError(ex, "ShowVipFormFix")
        Finally

            If _showVipForm Is Nothing = False Then
                _showVipForm.Dispose()
            End If
        End Try


        Exit Sub




    End Sub

    Public Function DataBaseIsUse() As Boolean
        Dim sPath As String
        Dim sValue As String

        sPath = PPara.WcfSetupPath & "\" & "Ts.Ini"
        sValue = ""
        ' Reads [Last] Mode from Ts.Ini, defaulting to "N". Only "OK" or "ALLOK", compared with
        ' case, returns False; any other value, including a missing file, returns True.
        sValue = GetS.RIni(sPath, "Last", "Mode", "N")
        If sValue = "OK" Or sValue = "ALLOK" Then
            Return False
        End If
        Return True
    End Function

    Public Function checkServicesHas(ByVal sServicesName As String) As Boolean
        Dim service As System.ServiceProcess.ServiceController
        Dim service1 As System.ServiceProcess.ServiceController

        ' Names are compared ignoring case. Only NotImplementedException is caught, so other
        ' errors from the service manager propagate.
        Try
            For Each service1 In ServiceProcess.ServiceController.GetServices()
                If UCase(service1.ServiceName) = UCase(sServicesName) Then
                    Return True
                End If
            Next service1
        Catch ex As NotImplementedException
            ' Mono has no service manager to list: no Windows service is installed here.
        End Try

        Return False
    End Function

    Public Sub _StartLocalEndServices()
        Dim service As System.ServiceProcess.ServiceController
        Dim e As Exception


        ' Acts only when Scno is "ALL_" in any case and the service is installed.
        If UCase(XsUse.Para.Scno.Value) <> "ALL_" Then
            Return
        End If
        If checkServicesHas("MWCF_LocalEndHost") = False Then

            Return
        End If

        service = New System.ServiceProcess.ServiceController("MWCF_LocalEndHost")
        ' Only a Stopped service is started. Pending or paused states are left alone, and Start
        ' does not wait for Running.
        If service.Status.Equals(ServiceProcess.ServiceControllerStatus.Stopped) Then

            Try
                service.Start()
            Catch e
                MsgBox("启动服务失败!!(MWCFhostService_LocalEndHost)")
                MsgBox(e.Message)
            End Try
        End If
    End Sub

    Public Sub _StopLocalEndServices()
        Dim service As System.ServiceProcess.ServiceController
        Dim e As Exception


        If UCase(XsUse.Para.Scno.Value) <> "ALL_" Then
            Return

        End If


        If checkServicesHas("MWCF_LocalEndHost") = False Then
            Return
        End If

        service = New System.ServiceProcess.ServiceController("MWCF_LocalEndHost")
        ' Waits up to 30 seconds for Stopped. A timeout throws and is reported by the two message
        ' boxes.
        If service.Status.Equals(ServiceProcess.ServiceControllerStatus.Running) Then

            Try
                service.Stop()
                service.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, New TimeSpan(0, 0, 30))
            Catch e
                MsgBox("停止服务失败(MWCFhostService_LocalEndHost)!!")
                MsgBox(e.Message)

            End Try
        End If

    End Sub

    Public Sub _StartServices()
        Dim service As System.ServiceProcess.ServiceController
        Dim e As Exception


        ' Skipped for the 单机版 edition, which uses no host service.
        If meVer = XsClass.XsSetInfo.AppVer.单机版 Then
            Return
        End If

        If checkServicesHas("MWCFhostService") = False Then
            Return
        End If
        service = New System.ServiceProcess.ServiceController("MWCFhostService")
        If service.Status.Equals(ServiceProcess.ServiceControllerStatus.Stopped) Then

            Try
                service.Start()
            Catch e
                MsgBox("启动服务失败!!")
                MsgBox(e.Message)
            End Try
        End If
    End Sub

    Public Sub _StopServices()
        Dim service As System.ServiceProcess.ServiceController
        Dim e As Exception

        If meVer = XsClass.XsSetInfo.AppVer.单机版 Then
            Return
        End If
        If checkServicesHas("MWCFhostService") = False Then
            Return
        End If
        service = New System.ServiceProcess.ServiceController("MWCFhostService")
        If service.Status.Equals(ServiceProcess.ServiceControllerStatus.Running) Then

            Try
                service.Stop()
                service.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, New TimeSpan(0, 0, 30))
            Catch e
                MsgBox("停止服务失败!!")
                MsgBox(e.Message)

            End Try
        End If
    End Sub

    Public Function GetPasswordIfOk(ByVal sChePass As String, ByVal sTitle As String) As Boolean
        Dim sPass As String

        sPass = ""

        ' An empty configured password passes without a prompt.
        If sChePass <> "" Then
            sPass = GetPassWord(sTitle)
            ' "NO_PASS" from the dialog is treated as a cancel, not as a password.
            If sPass = "NO_PASS" Then
                XsUse.DisplayText = "取消输入密码!"
                Return False
            End If

            ' Exact comparison, so case matters.
            If sPass <> sChePass Then
                XsUse.DisplayText = "输入的密码不正确"
                Return False
            End If
        End If


        Return True
    End Function
    '得到窗体graphics对象
    Public Function GetOverGraphics(ByVal nHandle As IntPtr) As Graphics
        ' The window's device context from GetDCEx is wrapped in a Graphics, which is returned to
        ' the caller.
        Dim nHandle1 As IntPtr = GetDCEx(nHandle, IntPtr.Zero, 1027)
        Dim g As Graphics = Graphics.FromHdc(nHandle1)

        Return g
    End Function

    Public Function GetPassWord(ByVal sTitle As String, Optional ByVal sPasswordChar As String = "*") As String
        Dim f As XsUi.frmGetPassWord
        Dim ex As Exception
        Dim sPass As String


        f = New XsUi.frmGetPassWord
        sPass = ""

        ' Returning inside Try still disposes the dialog in Finally. After an exception, the
        ' message is shown and "" returned.
        Try
            f.Is_Password_char = sPasswordChar
            f.SetValue(sTitle)
            f.ShowDialog()
            sPass = f.sPassWord
            Return sPass
        Catch ex
            MsgBox(ex.Message)

        Finally
            If f Is Nothing = False Then
                f.Dispose()
            End If
        End Try

        Return sPass
    End Function

    Public Function GetVipCardId(ByVal sSaleMode As String) As String()
        Dim f As XsUi.frmScanVip
        Dim ex As Exception
        ' Bounds 0 to 2 give three slots: sale mode, seek mode and card id.
        Dim sResult(2) As String

        f = New XsUi.frmScanVip

        Try
            ' The checkout-confirm panel of whichever sales screen is in use is hidden first, so
            ' the scan dialog is not covered.
            If PublicDim.SaleMainShow = PublicDim.MainShowMode.超市 Then
                PublicDim.FrmXs.hideJzForm()
            Else
                PublicDim.frmXs_Touch.hideJzForm()
            End If

            sResult(0) = ""
            sResult(1) = ""
            sResult(2) = ""
            f.LoadColor()
            f._CancKey = PublicDim.Kproc.GetKeysById("QXXS")
            f.MMM = sSaleMode
            f.Para = PublicDim.XsUse.Para
            f.ShowDialog()
            ' All three slots stay "" when no id is entered. If a call fails before they are set,
            ' they are still Nothing after the catch.
            If f._Id <> "" Then
                sResult(0) = sSaleMode
                sResult(1) = f.GetSeekMode()
                sResult(2) = f._Id
            End If
            Return sResult
        Catch ex
            MsgBox(ex.Message)

        Finally
            If f Is Nothing = False Then
                f.Dispose()
            End If
        End Try
        Application.DoEvents()
        Return sResult

    End Function

    ''' <summary>
    ''' Draws the text path at one fifth scale into a small bitmap, stretches it back to full size
    ''' as a soft halo, then outlines the text in black and fills it in foreColor. The canvas equals
    ''' the measured text size.
    ''' </summary>
    Public Function halotextOutline(ByVal gGraphics As Graphics, ByVal oSizeF As SizeF, ByVal text As String, ByVal fnt As Font, ByVal haloColor As Color, ByVal foreColor As Color, ByVal OffX As Int16, ByVal OFFy As Int16) As Bitmap
        Dim _canvas As Bitmap
        Dim g As Graphics
        Dim path As New Drawing2D.GraphicsPath()
        g = gGraphics

        Dim sizeOfString As Size = Size.Round(g.MeasureString(text, fnt, oSizeF))
        Dim pointToStartDraw As New Point(5, 5)
        Dim rectToStartDraw As New Rectangle(pointToStartDraw, sizeOfString)

        'create your blurred background image
        Dim _background As New Bitmap(sizeOfString.Width \ 5, sizeOfString.Height \ 5)  'frac of background means str pixel width
        g = Graphics.FromImage(_background)


        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        ' The 0.2 scale matches the one-fifth bitmap, so the whole path fits into it.
        Dim oMatrix As New Drawing2D.Matrix(0.2, 0, 0, 0.2, -0.2, -0.2)
        g.Transform = oMatrix


        Dim pathBack As New Drawing2D.GraphicsPath()
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Center
        pathBack.AddString(text, fnt.FontFamily, fnt.Style, fnt.Size, rectToStartDraw, fmt)

        g.DrawPath(New Pen(haloColor, 1), pathBack)

        g.FillPath(New SolidBrush(haloColor), pathBack)
        g.Dispose()

        'then create the final image
        _canvas = New Bitmap(rectToStartDraw.Width, rectToStartDraw.Height)
        g = Graphics.FromImage(_canvas)
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        'paste your blurred background image to this layer
        g.TranslateTransform(-5, -5)

        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        g.DrawPath(Pens.Black, pathBack)


        rectToStartDraw.Offset(-5, -6)

        g.DrawImage(_background, rectToStartDraw)

        g.FillPath(New SolidBrush(foreColor), pathBack)

        pathBack.Dispose()
        fmt.Dispose()
        g.Dispose()
        oMatrix.Dispose()
        path.Dispose()
        Return _canvas

    End Function

    '取得文字图片
    Public Function halotext(ByVal gGraphics As Graphics, ByVal oSizeF As SizeF, ByVal text As String, ByVal fnt As Font, ByVal haloColor As Color, ByVal foreColor As Color, ByVal OffX As Int16, ByVal OFFy As Int16) As Bitmap
        Dim _canvas As Bitmap
        Dim g As Graphics
        Dim path As New Drawing2D.GraphicsPath()
        g = gGraphics

        Dim sizeOfString As Size = Size.Round(g.MeasureString(text, fnt, oSizeF))
        Dim pointToStartDraw As New Point(5, 5)
        Dim rectToStartDraw As New Rectangle(pointToStartDraw, sizeOfString)

        'create your blurred background image
        Dim _background As New Bitmap(sizeOfString.Width \ 5, sizeOfString.Height \ 4)  'frac of background means str pixel width
        g = Graphics.FromImage(_background)


        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        Dim oMatrix As New Drawing2D.Matrix(0.2, 0, 0, 0.2, -0.2, -0.2)
        g.Transform = oMatrix


        Dim pathBack As New Drawing2D.GraphicsPath()
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Center
        pathBack.AddString(text, fnt.FontFamily, fnt.Style, fnt.Size, rectToStartDraw, fmt)

        g.DrawPath(New Pen(haloColor, 1), pathBack)

        g.FillPath(New SolidBrush(haloColor), pathBack)
        g.Dispose()

        'then create the final image
        _canvas = New Bitmap(rectToStartDraw.Width, rectToStartDraw.Height)
        g = Graphics.FromImage(_canvas)
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        'paste your blurred background image to this layer
        rectToStartDraw.Offset(OffX, OFFy)

        g.DrawImage(_background, rectToStartDraw)

        g.FillPath(New SolidBrush(foreColor), pathBack)

        pathBack.Dispose()
        g.Dispose()
        oMatrix.Dispose()
        path.Dispose()
        fmt.Dispose()
        Return _canvas

    End Function

    '取得文字图片
    Public Function halotextV2(ByVal gGraphics As Graphics, ByVal oSizeF As SizeF, ByVal text As String, ByVal fnt As Font, ByVal haloColor As Color, ByVal foreColor As Color, ByVal OffX As Int16, ByVal OFFy As Int16) As Bitmap
        Dim _canvas As Bitmap
        Dim g As Graphics
        Dim path As New Drawing2D.GraphicsPath()
        g = gGraphics

        Dim sizeOfString As Size = Size.Round(g.MeasureString(text, fnt, oSizeF))
        Dim pointToStartDraw As New Point(5, 5)
        Dim rectToStartDraw As New Rectangle(pointToStartDraw, sizeOfString)

        'create your blurred background image
        Dim _background As New Bitmap(sizeOfString.Width \ 5, sizeOfString.Height \ 4)  'frac of background means str pixel width
        g = Graphics.FromImage(_background)


        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        Dim oMatrix As New Drawing2D.Matrix(0.2, 0, 0, 0.2, -0.2, -0.2)
        g.Transform = oMatrix


        Dim pathBack As New Drawing2D.GraphicsPath()
        Dim fmt As New StringFormat
        fmt.Alignment = StringAlignment.Near
        pathBack.AddString(text, fnt.FontFamily, fnt.Style, fnt.Size, rectToStartDraw, fmt)

        g.DrawPath(New Pen(haloColor, 1), pathBack)

        g.FillPath(New SolidBrush(haloColor), pathBack)
        g.Dispose()

        'then create the final image
        _canvas = New Bitmap(rectToStartDraw.Width, rectToStartDraw.Height)
        g = Graphics.FromImage(_canvas)
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias '使切割内出平滑
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        'paste your blurred background image to this layer
        rectToStartDraw.Offset(OffX, OFFy)

        g.DrawImage(_background, rectToStartDraw)

        g.FillPath(New SolidBrush(foreColor), pathBack)

        pathBack.Dispose()
        g.Dispose()
        oMatrix.Dispose()
        path.Dispose()
        fmt.Dispose()
        Return _canvas

    End Function


    ''' <summary>
    ''' The four-argument Replace is the shared Regex method, so patrn itself is the pattern and the
    ''' empty-pattern instance plays no part. Regex metacharacters in patrn and "$" in replStr keep
    ''' their meaning, and case is ignored.
    ''' </summary>
    Public Function ReplaceExp(ByVal srcstr, ByVal patrn, ByVal replStr) As String
        '功能：替换正则表达式) 
        '返回：字符串

        Dim regx As New RegularExpressions.Regex("", RegularExpressions.RegexOptions.IgnoreCase)
        ReplaceExp = regx.Replace(srcstr, patrn, replStr, RegularExpressions.RegexOptions.IgnoreCase)

    End Function

    Public Function ReplPath(ByVal sFile As String, Optional ByVal dReplSystemPatha As Boolean = True) As String
        Dim s As String

        s = sFile
        ' Tokens with a slash are replaced before the bare ones, so "@path/Log" becomes
        ' ApplicationBase plus "Log" and the slash is not kept.
        s = ReplaceExp(s, "@path/", System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase)
        s = ReplaceExp(s, "@path", System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase)
        s = ReplaceExp(s, "@AppPath/", System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase)
        s = ReplaceExp(s, "@AppPath", System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase)

        ' PosPrint is the sibling of the application folder. GetFullPath resolves the "..".
        s = ReplaceExp(s, "@PosPrint", System.IO.Path.GetFullPath(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase & "..\PosPrint"))
        Return s

    End Function


    ''' <summary>
    ''' Gunzips the bytes in memory, deserializes them with BinaryFormatter and casts the result.
    ''' Any failure, including a payload that is not a DataTable, is rethrown as
    ''' ApplicationException with the original as inner.
    ''' </summary>
    Public Function UnZipDataTableByBytes(ByVal Gzd() As Byte) As DataTable
        Dim da As DataTable = Nothing

        Try

            Dim MemStream As New MemoryStream()
            MemStream.Write(Gzd, 0, Gzd.Length)
            MemStream.Position = 0


            Dim gzs As New System.IO.Compression.GZipStream(MemStream, System.IO.Compression.CompressionMode.Decompress, True)

            Dim DecompressStream As New MemoryStream
            ' Upper bound 4096 gives a 4097-byte buffer. Reading stops when Read returns 0.
            Dim ButeBuffer() As Byte = New Byte(4096) {}
            Dim ReadSize As Int32 = -1
            ReadSize = gzs.Read(ButeBuffer, 0, ButeBuffer.Length)
            While ReadSize > 0
                DecompressStream.Write(ButeBuffer, 0, ReadSize)
                ReadSize = gzs.Read(ButeBuffer, 0, ButeBuffer.Length)
            End While

            gzs.Close()
            Dim aTempDeBytes() As Byte = DecompressStream.ToArray()
            DecompressStream.Close()
            MemStream.Close()

            Dim aTempMemSm As New MemoryStream(aTempDeBytes)
            Dim aBf As New Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            Dim aTempdSet As Object = aBf.Deserialize(aTempMemSm)
            da = CType(aTempdSet, DataTable)

            Return da

        Catch ex As Exception
            Throw New ApplicationException(ex.Message, ex)
        Finally

        End Try

    End Function

    ''' <summary>
    ''' Serializes the DataSet with BinaryFormatter and gzips the result. These are the bytes
    ''' UnZipDataTableByBytes can decompress, and it succeeds only when the serialized object is a
    ''' DataTable.
    ''' </summary>
    Public Function UnZipDataSetByBytes(ByVal dSet As DataSet, ByVal sSql As String, ByVal sTablenames() As String) As Byte()
        Dim TempMs As New MemoryStream
        Dim rBytes() As Byte = Nothing
        Try
            ' Binary remoting format makes the DataSet serialize more compactly than the default
            ' XML form.
            dSet.RemotingFormat = SerializationFormat.Binary
            Dim BF As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()

            BF.Serialize(TempMs, dSet)

            Dim aBytes() As Byte = TempMs.ToArray()
            Dim BytesSize As Int32 = aBytes.Length
            Dim CompresdStream As New MemoryStream()
            Dim GZDStream As New System.IO.Compression.GZipStream(CompresdStream, System.IO.Compression.CompressionMode.Compress, True)
            GZDStream.Write(aBytes, 0, BytesSize)
            ' Closing the gzip stream writes its last block and trailer. leaveOpen True keeps
            ' CompresdStream alive, and MemoryStream.ToArray still works after Close.
            GZDStream.Close()
            TempMs.Close()
            CompresdStream.Close()
            rBytes = CompresdStream.ToArray()

            Return rBytes
        Catch ex As Exception
            Throw New ApplicationException(ex.Message, ex)
        End Try
    End Function

    Public Function getRmdColor() As Color

        Return System.Drawing.Color.DeepPink
    End Function

End Module
