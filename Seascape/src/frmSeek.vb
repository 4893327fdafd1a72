#Region " 代码说明  "

'****************************************************************************************
';
';          文 件 名： frmSeek.vb
';
';          文件功能:  报表查询
';
'****************************************************************************************

#End Region

Imports XsClass.XsSetInfo

Imports Esc_Print.PrintClass
Imports DbFactory

''' <summary>
''' Cashier-terminal report screen: LoadGn fills the IG list with nine report items, and F12 or
''' pSeek runs the selected one after asking for a date. Each report builds its text into sShow,
''' shows it in labShow, and F8 or pPrint sends that same text to the receipt printer. MakeTitle
''' supplies the shared header, MakeLenV2 and hzlen pad lines to the printer width, and the report
''' methods read sales databases opened through DbFactory for the chosen date.
''' </summary>
Public Class frmSeek

#Region " 变量定义 "
    ''' <summary>
    ''' Text of the last report built; MakeTitle clears it, report methods append to it, labShow
    ''' displays it and pPrint_Click prints it, so it must hold the finished report before printing.
    ''' </summary>
    Private sShow As String = ""
    ''' <summary>
    ''' Line width used for centring, padding and separator lines in every report.
    ''' </summary>
    Private _Len As Integer = XsUse.XpLen
    ''' <summary>
    ''' Extra key code that closes the form like Escape; read in LoadGn from the key setting "QXXS".
    ''' </summary>
    Private _CancKey As Integer = 0
    ''' <summary>
    ''' Printer object loaded in frmSeek_Load and used by pPrint_Click to print sShow.
    ''' </summary>
    Private _Print As Esc_Print.PrintClass = New Esc_Print.PrintClass
    ''' <summary>
    ''' Date chosen for the last member top-up or points report; showFillReport reads it for the
    ''' header, so pSeek_Click must set it before calling showFillReport.
    ''' </summary>
    Private _FillNy As String = ""
#End Region

#Region " 代码窗体 "

    ''' <summary>
    ''' Adds one SeekItem per report type, each with a caption, a description and the Mode that
    ''' pSeek_Click and MakeTitle switch on, then selects the first item so IG.SelectItem is never
    ''' empty when a report runs.
    ''' </summary>
    Public Sub LoadGn()
        Dim Fitem As SeekItem = Nothing
        Fitem = New SeekItem
        Fitem.sShow = "收款员报表"
        Fitem.sMs = "查询/打印某个收款员的报表情况"
        Fitem.Mode = SeekItem.E_mode.sky
        Fitem.SetValue()
        IG.Additem(Fitem)

        Fitem = New SeekItem
        Fitem.sShow = "【收款机】报表"
        Fitem.sMs = "查询/打印本台收款机所有报表"
        Fitem.Mode = SeekItem.E_mode.skj
        Fitem.SetValue()
        IG.Additem(Fitem)


        Fitem = New SeekItem
        Fitem.sShow = "【明细销售】查询(不支持打印)"
        Fitem.sMs = "查询本台收款机所有销售明细(提供查询不支持打印)"
        Fitem.Mode = SeekItem.E_mode.SaleMx
        Fitem.SetValue()
        IG.Additem(Fitem)

        Fitem = New SeekItem
        Fitem.sShow = "【明细销售】查询(支持打印)"
        Fitem.sMs = "查询本台收款机所有销售明细(支持打印)"
        Fitem.Mode = SeekItem.E_mode.SaleTxtMx
        Fitem.SetValue()
        IG.Additem(Fitem)


        Fitem = New SeekItem
        Fitem.sShow = "【分类销售】查询(支持打印)"
        Fitem.sMs = "查询本台收款机所有的分类销售数据(支持打印)"
        Fitem.Mode = SeekItem.E_mode.SaleFlTxtMx
        Fitem.SetValue()
        IG.Additem(Fitem)


        Fitem = New SeekItem
        Fitem.sShow = "【收款员会员充值】查询"
        Fitem.sMs = "收款员门店会员充值查询"
        Fitem.Mode = SeekItem.E_mode.FillSky
        Fitem.SetValue()
        IG.Additem(Fitem)

        Fitem = New SeekItem
        Fitem.sShow = "【收款机会员充值】查询"
        Fitem.sMs = "收款机门店会员充值查询"
        Fitem.Mode = SeekItem.E_mode.FillSkj
        Fitem.SetValue()
        IG.Additem(Fitem)
        Fitem = New SeekItem
        Fitem.sShow = "【收款机充积分】查询"
        Fitem.sMs = "收款机充积分查询"
        Fitem.Mode = SeekItem.E_mode.FillJfSkj
        Fitem.SetValue()
        IG.Additem(Fitem)
        Fitem = New SeekItem
        Fitem.sShow = "【收款员充积分】查询"
        Fitem.sMs = "收款机充积分查询"
        Fitem.Mode = SeekItem.E_mode.FillJfSky
        Fitem.SetValue()
        IG.Additem(Fitem)

        ' Selects the first item, the cashier report, so F12 can run a report at once.
        IG.SelectItem = IG.Items(0)


        ' Looks up the configured cancel key so ProcessCmdKey can close the form on it as well as
        ' on Escape.
        _CancKey = Kproc.GetKeysById("QXXS")

        ' Shows the current closing date and the signed-in cashier's code and name above the list.
        labT.Text = "当前结账日期:" & XsUse.Ny & " 收款员:" & XsUse.Sky & " " & XsUse.SkyMc

    End Sub

    Private Sub frmSeek_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadGn()
        ' Loads the print template only when the print parameter is on; otherwise _Print is left
        ' unloaded and the form still works for on-screen reports.
        If XsUse.isTrue(XsUse.Para.Print.Value) Then
            _Print.LoadFile(Esc_Print.PrintClass.E_device.Net_port, PPara.PrintFile.Value, "c:\PrevReport.jpg", PPara.PrintPort.Value, PPara.PrintBaudRate.Value, PPara, "N")
        End If

    End Sub
    ''' <summary>
    ''' Gives the form keyboard control: Escape or the cancel key closes it, Up and Down move the
    ''' selection in IG, F12 runs the selected report and F8 prints the current text.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Combines the key with the modifiers held down; KeyCode then strips them again, so for
        ' example Ctrl+F12 still runs the report.
        Dim e As New KeyEventArgs(keyData Or Control.ModifierKeys)
        If e.KeyCode = Keys.Escape Or e.KeyCode = _CancKey Then Me.Close()

        If e.KeyCode = Keys.Up Then
            IG.SelectUp()
        End If

        If e.KeyCode = Keys.Down Then
            IG.SelectDown()
        End If

        If e.KeyCode = Keys.F12 Then
            pSeek_Click(Nothing, Nothing)
        End If

        If e.KeyCode = Keys.F8 Then
            pPrint_Click(Nothing, Nothing)
        End If

        ' Always hands the key to the base class, so the keys handled above are not swallowed and
        ' still reach other controls.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub pUp_Click(sender As System.Object, e As System.EventArgs) Handles pUp.Click
        IG.SelectUp()
    End Sub

    Private Sub pDown_Click(sender As System.Object, e As System.EventArgs) Handles pDown.Click
        IG.SelectDown()
    End Sub

    Private Sub PictureBox3_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Pads sStr to Len display columns with BcStr, aligned left ("L"), right ("R") or centred
    ''' ("C"); hzlen counts each CJK character as two columns. Text already Len wide or wider, or a
    ''' Len of zero or less, comes back unchanged, and an unknown Align also returns the text as it
    ''' was.
    ''' </summary>
    Private Function MakeLenV2(ByVal sStr As String, Optional ByVal Len As Integer = 0, Optional ByVal Align As String = "C", Optional ByVal BcStr As String = " ") As String

        Dim RTstr As String = sStr
        ' A zero or negative width means no padding at all.
        If Val(Len) <= 0 Then Return RTstr

        Dim lstr As String = sStr
        If hzlen(lstr) = Len Then
            RTstr = lstr
            Return RTstr
        End If

        ' Longer text is never cut, so a long line can still exceed the printer width.
        If hzlen(sStr) >= Len Then Return RTstr
        Select Case Align

            Case "L"
                RTstr = RTstr & StrDup(CInt(Val(Len) - hzlen(lstr)), BcStr)

            Case "R"
                RTstr = StrDup(CInt(Val(Len) - hzlen(lstr)), BcStr) & RTstr

            Case "C"
                ' Integer assignment rounds half to even. For a width of 32 and "-" (width 1), Fic
                ' = 31/2 = 15.5, which becomes 16, and the right side gets 32-16-1 = 15; for a
                ' 10-column title it is 11 and 11.
                Dim Fic As Integer = (Len - hzlen(lstr)) / 2

                RTstr = StrDup(CInt(Fic), BcStr) & RTstr & StrDup(CInt(Val(Len) - Fic - hzlen(lstr)), BcStr)

        End Select

        Return RTstr


    End Function

    ''' <summary>
    ''' Returns the display width of a string: each character in the range U+4E00 to U+F900 becomes
    ''' "aa" before counting, so "收款:" has width 2+2+1 = 5.
    ''' </summary>
    Private Function hzlen(cname As String) As Integer
        Return System.Text.RegularExpressions.Regex.Replace(cname, "[\u4e00-\uf900]", "aa").Length
    End Function

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'B becomes O''B;
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal sValue As String) As String
        If sValue Is Nothing Then Return ""
        Return sValue.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds sShow from scratch with the report header: a centred title, a dash line, store,
    ''' date, terminal, an optional subtitle line and a closing dash line. The title and subtitle
    ''' depend on the currently selected item's Mode, so it must run while that item is still
    ''' selected.
    ''' </summary>
    Private Sub MakeTitle(sNy As String)
        Dim lstr As String = ""
        Dim sStr As String = ""
        ' Clearing here is what makes each report start fresh; every report method calls MakeTitle
        ' before it appends its own lines.
        sShow = ""
        Dim dTable As DataTable, dWhere As String
        ' Modes with no case here, such as SaleTxtMx, leave both strings empty, so the title is a
        ' line of spaces and the subtitle line is skipped at the end.
        Select Case CType(IG.SelectItem, SeekItem).Mode
            Case SeekItem.E_mode.SaleMx
                lstr = "销售明细报表"
                sStr = " 编号    名称     (销量) 金额"
            Case SeekItem.E_mode.SaleFlTxtMx
                lstr = "分类销售报表"
                sStr = String.Format("查询人员:{0}", XsUse.Sky + " " + XsUse.SkyMc)
            Case SeekItem.E_mode.sky
                lstr = "收款员报表"
                sStr = String.Format("收款人员:{0}", XsUse.Sky + " " + XsUse.SkyMc)
            Case SeekItem.E_mode.FillJfSkj
                lstr = "［收款机］充积分报表"
                sStr = String.Format("收款人员:{0}", XsUse.Sky + " " + XsUse.SkyMc)
            Case SeekItem.E_mode.FillJfSky
                lstr = "［收款员］充积分报表"
                sStr = String.Format("收款人员:{0}", XsUse.Sky + " " + XsUse.SkyMc)
            Case SeekItem.E_mode.FillSkj
                lstr = "［收款机］会员充值报表"
                sStr = String.Format("收款人员:{0}", XsUse.Sky + " " + XsUse.SkyMc)
            Case SeekItem.E_mode.FillSky
                lstr = "［收款员]会员充值报表"
                sStr = String.Format("收款人员:{0}", XsUse.Sky + " " + XsUse.SkyMc)
            Case SeekItem.E_mode.skj

                lstr = "收款机报表"
                ' Lists every cashier who has rows for this terminal in the database for sNy.
                Dim dDb As New DbFactory.DbFactory(myDbType)
                ACC_MakeOhterPathByNy(dDb, sNy)
                dDb.SetMode(IAccSqliteInterFace.E_SetMode.DataDb)
                dWhere = String.Format(" where ny='{0}' and jqh='{1}'", SqlText(sNy), SqlText(XsUse.Jqh))
                sStr = String.Format("收款人员:", "L")
                Dim sSkys As String = ""
                ' The cashier list is read only when the database can be reached: SCANPRO and
                ' MySql always query, and other setups query only if the day's database file
                ' exists.
                If meVer = XsClass.XsSetInfo.AppVer.SCANPRO OrElse myDbType = DbFactory.DbFactory.DbType.MySql OrElse My.Computer.FileSystem.FileExists(dDb.DatabaseFullPath) Then
                    dTable = dDb.GetDataTable("select sky from xs " & dWhere & " group by sky", "Table")
                    For Each dr As DataRow In dTable.Rows
                        sSkys = sSkys + (dr.Item(0) + ",")
                    Next
                End If
                dDb.Close()
                ' Drops the trailing comma, so two cashiers appear as "001,002".
                If sSkys.Length > 0 Then sSkys = Mid(sSkys, 1, sSkys.Length - 1)
                sStr = sStr & sSkys

        End Select


        lstr = MakeLenV2(lstr, _Len, "C", " ")
        sShow = sShow + lstr + vbCrLf


        lstr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + lstr + vbCrLf

        lstr = String.Format("门店编号:{0}", XsUse.Sc)
        sShow = sShow + lstr + vbCrLf

        lstr = String.Format("收款日期:{0}", sNy)
        sShow = sShow + lstr + vbCrLf


        lstr = String.Format("机器编号:{0}", XsUse.Jqh)
        sShow = sShow + lstr + vbCrLf
        ' An empty or blank subtitle adds no line at all.
        If sStr.Trim <> "" Then
            sShow = sShow + sStr + vbCrLf
        End If
        lstr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + lstr + vbCrLf


    End Sub

    ''' <summary>
    ''' Builds the cashier or terminal report for sNy. It runs one batch of nine queries against xs
    ''' and xsfk, reading sales total, returns, discounts, totals by payment type, product and
    ''' transaction counts and IC card top-ups, then appends them with a time stamp and the on-hold
    ''' list. It leaves the text in sShow; pSeek_Click displays it.
    ''' </summary>
    Private Sub SkyReport(sNy As String)
        Dim Db As DbFactory.DbFactory
        Db = New DbFactory.DbFactory(myDbType)

        ACC_MakeOhterPathByNy(Db, sNy)
        Db.SetMode(IAccSqliteInterFace.E_SetMode.DataDb)
        ' The header is built before the file check below, so if the day has no database sShow
        ' still holds the header and pSeek_Click displays just that.
        MakeTitle(sNy)


        Dim sSkyWhere As String = ""
        ' Only the sky and skj items reach SkyReport, because pSeek_Click returns earlier for
        ' every other mode added in LoadGn; sky also filters on the signed-in cashier.
        Select Case CType(IG.SelectItem, SeekItem).Mode
            Case SeekItem.E_mode.sky

                sSkyWhere = String.Format(" where ny='{0}' and jqh='{1}' and sky='{2}'  ", SqlText(sNy), SqlText(XsUse.Jqh), SqlText(XsUse.Sky))
            Case SeekItem.E_mode.skj

                sSkyWhere = String.Format(" where ny='{0}' and jqh='{1}' ", SqlText(sNy), SqlText(XsUse.Jqh))
        End Select


        Dim sP1 As String = ""
        Dim dSet As DataSet
        ' SCANPRO and the server database (MySql) skip the file check and query directly.
        If meVer <> XsClass.XsSetInfo.AppVer.SCANPRO AndAlso myDbType <> DbFactory.DbFactory.DbType.MySql Then
            If Not My.Computer.FileSystem.FileExists(Db.DatabaseFullPath) Then
                ShowVipFormFix("数据提示", "没有发现此日期的销售...【" & sNy & "】", "", False)
                Exit Sub
            End If
        End If

        ' Each query appends to sSkyWhere, which already starts with "where", so every extra
        ' condition begins with "and".
        sP1 = "select sum(xsje) from xs " & sSkyWhere & " and spno<>'Bccard';"
        sP1 = sP1 & "select sum(xsje) from xs " & sSkyWhere & " and spno<>'Bccard' and xssl<0;"
        sP1 = sP1 & "select sum(zkje) from xs " & sSkyWhere & " and spno<>'Bccard';"
        ' Payment totals subtract zqje from fkje for each payment type.
        sP1 = sP1 & "select fkfs,sum(fkje-zqje) as je from xsfk " & sSkyWhere & " group by fkfs ;"
        ' One row per distinct product, skipping card top-ups and CHG_SKY rows; the row count is
        ' the product count shown below.
        sP1 = sP1 & "select spno from xs " & sSkyWhere & " and spno<>'Bccard' and  spno<>'CHG_SKY'  group by spno;"

        ' One row per distinct transaction number; the row count is the number of checkouts (人次).
        sP1 = sP1 & "select lsh from xs " & sSkyWhere & " and spno<>'Bccard' and spno<>'CHG_SKY'  group by lsh;"

        ' The three card queries split 'Bccard' rows by dw: JE for money, JF for points and CS for
        ' counted uses.
        sP1 = sP1 & "select sum(xsje) as xsje from xs " & sSkyWhere & " and spno='Bccard' and dw='JE';"
        sP1 = sP1 & "select sum(xsje) as xsje from xs " & sSkyWhere & " and spno='Bccard' and dw='JF';"
        sP1 = sP1 & "select sum(xsje) as xsje from xs " & sSkyWhere & " and spno='Bccard' and dw='CS'"


        ' The names are given to the result tables in query order. Later lookups use "pz" and
        ' "lsh" in lower case, which DataSet.Tables matches without regard to case.
        dSet = Db.getDataSet(sP1, "xsje", "thje", "zkje", "fkfs", "Pz", "Lsh", "ICJE", "ICJF", "ICCS")


        ' A SUM over no matching rows still returns one row, so Rows(0) exists, and its value goes
        ' through GetS.CNT. "#######0.00" prints 12.5 as 12.50.
        Dim Xsje As String = Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CNT(dSet.Tables("xsje").Rows(0)(0)), "#######0.00")
        Dim Thje As String = Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CNT(dSet.Tables("thje").Rows(0)(0)), "#######0.00")
        Dim Zkje As String = Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CNT(dSet.Tables("zkje").Rows(0)(0)), "#######0.00")

        Dim Ystr As String = MakeLenV2(String.Format("销售合计:{0}元(应交金额)", Xsje), _Len, "C", " ")
        sShow = sShow + Ystr + vbCrLf
        sShow = sShow + vbCrLf
        Ystr = MakeLenV2(String.Format("其中退货:{0}元", Thje), _Len, "C", " ")
        sShow = sShow + Ystr + vbCrLf

        Ystr = MakeLenV2(String.Format("折扣优惠:{0}元", Zkje), _Len, "C", " ")
        sShow = sShow + Ystr + vbCrLf

        Ystr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + Ystr + vbCrLf
        Dim dkey As String
        Dim dJe As String

        Ystr = MakeLenV2("收款方式:", _Len, "L", " ")
        sShow = sShow + Ystr + vbCrLf

        dkey = 0
        dJe = 0
        For Each dr As DataRow In dSet.Tables("fkfs").Rows
            dkey = dr.Item("fkfs")
            dJe = Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(dr.Item("je")), "########0.00")
            ' Splits the line in half: the payment type and colon are right-aligned in the left
            ' half and the amount left-aligned in the right half, so with a width of 32 the colons
            ' line up at column 16.
            Ystr = MakeLenV2(dkey & ":", _Len / 2, "R", " ") + MakeLenV2(dJe, _Len / 2, "L", " ")
            sShow = sShow + Ystr + vbCrLf
        Next
        Ystr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + Ystr + vbCrLf


        Dim skys As String, pzs As String

        ' Both counts come from the row counts of the grouped queries, not from a SUM.
        pzs = dSet.Tables("pz").Rows.Count.ToString

        skys = dSet.Tables("lsh").Rows.Count.ToString


        Ystr = MakeLenV2(String.Format("本报表共销售:{0}个品种", pzs), _Len, "L", " ")
        sShow = sShow + Ystr + vbCrLf

        Ystr = MakeLenV2(String.Format("本报表共结算:{0}人次", skys), _Len, "L", " ")
        sShow = sShow + Ystr + vbCrLf

        Ystr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + Ystr + vbCrLf


        ' Each card query returns a single SUM row, so each line is written once, and it is blank
        ' when there were no such top-ups.
        For Each uRow As DataRow In dSet.Tables("ICJE").Rows
            sShow = sShow & "  IC卡充值:" & uRow("xsje").ToString & vbCrLf
        Next
        For Each uRow As DataRow In dSet.Tables("ICJF").Rows
            sShow = sShow & "IC卡充积分:" & uRow("xsje").ToString & vbCrLf
        Next
        For Each uRow As DataRow In dSet.Tables("ICCS").Rows
            sShow = sShow & "IC卡充计次:" & uRow("xsje").ToString & vbCrLf
        Next


        Ystr = MakeLenV2(String.Format("打印时间:{0}", Format(Date.Now, "yyyy-MM-dd HH:mm:ss")), _Len, "L", " ")
        sShow = sShow + Ystr + vbCrLf
        Ystr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + Ystr + vbCrLf
        ' Appends the on-hold list; the blank lines after it feed paper past the cutter when
        ' printed.
        Ystr = getGzString()
        sShow = sShow + Ystr + vbCrLf
        '显示 未完成挂账
        sShow = sShow + vbCrLf
        sShow = sShow + vbCrLf
        sShow = sShow + vbCrLf
        sShow = sShow + vbCrLf


    End Sub
    ''' <summary>
    ''' Lists files in the on-hold folder: first every file with extension .XSGZ, then a dash line,
    ''' then all other files, each with its creation time. It returns "没有挂账!" when the folder is
    ''' missing or empty.
    ''' </summary>
    Private Function getGzString() As String
        Dim sPath As String = XsUse.Para.XsGzPath.Value
        If Not My.Computer.FileSystem.DirectoryExists(sPath) Then Return "没有挂账!"
        Dim aFile() As String
        aFile = System.IO.Directory.GetFiles(sPath)
        If aFile.Length <= 0 Then Return "没有挂账!"

        Dim iRe As String = "挂账信息:" & vbCrLf
        For Each xFile As String In aFile
            If System.IO.Path.GetExtension(xFile) = ".XSGZ" Then
                iRe = iRe & My.Computer.FileSystem.GetName(xFile) & getFileInfo(xFile) & vbCrLf
            End If
        Next
        iRe = iRe & MakeLenV2("-", _Len, "C", "-") & vbCrLf

        For Each xFile As String In aFile
            If System.IO.Path.GetExtension(xFile) <> ".XSGZ" Then
                iRe = iRe & My.Computer.FileSystem.GetName(xFile) & getFileInfo(xFile) & vbCrLf
            End If
        Next

        Return iRe

    End Function

    ''' <summary>
    ''' Returns the file's creation time in brackets, an empty string if the file is gone, or
    ''' "(...)" after logging any error.
    ''' </summary>
    Private Function getFileInfo(sFile As String) As String
        Try

            If Not My.Computer.FileSystem.FileExists(sFile) Then Return ""
            Dim FileInfoRec As New System.IO.FileInfo(sFile)
            Dim miniRec As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(sFile)
            Return "(" & FileInfoRec.CreationTime.ToString() & ")"
        Catch ex As Exception
            WriteError(ex, "")
            Return "(...)"
        End Try
    End Function

    ''' <summary>
    ''' Turns a member top-up (JE) or points (JF) table into the report: one line per row with Mid
    ''' and bcje, then the total of bcje. Another sXz value leaves both labels empty.
    ''' </summary>
    Private Sub showFillReport(dTable As DataTable, sXz As String)
        ' With no table, only the label changes; sShow keeps the previous report, so F8 would
        ' still print that one.
        If dTable Is Nothing Then
            labShow.Text = "没有查询出数据.."
            Exit Sub
        End If
        Dim uStr As String = ""
        Dim yT As Decimal = 0
        Dim tStr = ""
        Dim tStr2 = ""
        If sXz = "JE" Then
            tStr = "充值:"
            tStr2 = "充值总额:"
        End If
        If sXz = "JF" Then
            tStr = "充分:"
            tStr2 = "充分总额:"
        End If
        ' The header uses the date chosen in the dialog.
        MakeTitle(_FillNy)

        uStr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow & uStr & vbCrLf

        ' yT sums bcje parsed with Val, so a blank or non-numeric value adds 0; an empty table
        ' still prints the header and a total of 0.00.
        For Each Row As DataRow In dTable.Rows
            yT = yT + Val(Row.Item("bcje").ToString)
            sShow = sShow & Row.Item("Mid").ToString & "  " & tStr & Format(Row.Item("bcje"), "########0.00") & vbCrLf
        Next
        uStr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow & uStr & vbCrLf
        sShow = sShow & tStr2 & Format(yT, "########0.00") & vbCrLf
        uStr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow & uStr & vbCrLf
        uStr = MakeLenV2(String.Format("打印时间:{0}", Format(Date.Now, "yyyy-MM-dd HH:mm:ss")), _Len, "L", " ")
        sShow = sShow + uStr + vbCrLf
        uStr = MakeLenV2("-", _Len, "C", "-")
        sShow = sShow + uStr + vbCrLf


        sShow = sShow + vbCrLf
        sShow = sShow + vbCrLf
        sShow = sShow + vbCrLf
        sShow = sShow + vbCrLf
        labShow.Text = sShow

    End Sub


    ''' <summary>
    ''' Builds the printable sales detail for sNy: one entry per product on this store and terminal,
    ''' with quantity, amount and any discount, then the sales total. The query groups by product,
    ''' name, spec, unit, code and prices, so one product sold at two prices gets two entries.
    ''' </summary>
    Private Sub LoadXsData(ByVal sNy As String)
        Dim dA As New DbFactory.DbFactory(myDbType)
        ' _isLite is set from the app version, separately from myDbType, which picks the SQL
        ' dialect below.
        If meVer = XsClass.XsSetInfo.AppVer.SCANPRO Then
            dA._isLite = True
        Else
            dA._isLite = False
        End If
        Dim sSQL As String
        Dim dTable As DataTable
        Dim allxsje As Decimal
        Dim SpNo As String, sSl As String, sJe As String, sXz As String, sDj As String, sZk As String
        ACC_MakeOhterPathByNy(dA, sNy)
        dA.SetMode(IAccSqliteInterFace.E_SetMode.DataDb)
        '--检查是否存在文件，没有则自动退出...
        If meVer <> XsClass.XsSetInfo.AppVer.SCANPRO AndAlso myDbType <> DbFactory.DbFactory.DbType.MySql Then
            If Not My.Computer.FileSystem.FileExists(dA.DatabaseFullPath) Then
                ShowVipFormFix("数据提示", "没有发现此日期的销售...【" & sNy & "】", "", False)
                Exit Sub
            End If
        End If

        sSQL = ""
        ' The SQLite form uses total(), which returns 0.0 instead of NULL when no values are
        ' summed, and groups by the alias bz; the other form repeats the column tm in GROUP BY.
        If myDbType = DbFactory.DbFactory.DbType.LiteMode Then
            sSQL = "select spno,longmc,spgg,dw,tm as bz,xsdj,lsj,total(xssl) as xssl,total(zkje) as zkje ,total(xsje) as xsje from Xs where ny='{0}' and sc='{1}' and jqh='{2}' and spno<>'CHG_SKY' group by spno,longmc,spgg,dw, bz,xsdj,lsj order by spno"
        Else
            sSQL = "select spno,longmc,spgg,dw,tm as bz,xsdj,lsj,sum(xssl) as xssl,sum(zkje) as zkje ,sum(xsje) as xsje from Xs where ny='{0}' and sc='{1}' and jqh='{2}' and spno<>'CHG_SKY' group by spno,longmc,spgg,dw,tm,xsdj,lsj order by spno"
        End If

        Try
            sSQL = String.Format(sSQL, SqlText(sNy), SqlText(XsUse.Sc), SqlText(XsUse.Jqh))

            Call ShowVipForm("快速查询销售明细", "正在加载数据...", "", False)
            dTable = dA.GetDataTable(sSQL, "Table")
            MakeTitle(sNy)

            ' sZk carries the product number and sXz the name here. Quantities and amounts use
            ' "0.##", so 3.50 prints as 3.5 and 2 as 2.
            allxsje = 0
            For Each dr As DataRow In dTable.Rows
                sZk = dr!spno.ToString
                sXz = dr!longmc.ToString
                sSl = " " + Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(dr.Item("xssl")), "########0.##")
                sJe = " " + Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(dr.Item("xsje")), "########0.##")
                sDj = Format(MicrocodeShared.MicrocodeStrIoClass.GetS.CVT(dr.Item("zkje")), "########0.00")
                ' A zero discount adds no line; a non-zero one becomes "优惠:(x.xx)" on its own
                ' line, padded to 28 by padLeftEx.
                If Val(sDj) = 0 Then
                    sDj = ""
                Else
                    sDj = "优惠:(" & sDj & ")"
                End If

                SpNo = sZk & " " & sXz & vbCrLf
                SpNo = SpNo & "         数量:" & sSl.Trim & " 金额:" & sJe
                If sDj.Trim <> "" Then SpNo = SpNo + vbCrLf + smartOneLight.Tools.padLeftEx(sDj, 28, " ")
                sShow = sShow & SpNo & vbCrLf

                allxsje = allxsje + Val(dr!xsje.ToString)

            Next

            sShow = sShow & MakeLenV2("-", _Len, "C", "-") & vbCrLf

            ' The grand total is right-aligned within half the line width and has no newline after
            ' it.
            sShow = sShow & MakeLenV2("总销售额:" & Format(allxsje, "########0.00"), _Len / 2, "R", " ")

            labShow.Text = sShow

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ' Hides the loading message on success and on error alike; the error path only reports
            ' the exception and leaves labShow unchanged.
            Call ShowVipForm("快速查询销售明细", "正在加载数据...", "", True)
        End Try


    End Sub

    ''' <summary>
    ''' Builds the category sales report for sNy. It loads the category list (flno, mc) from the
    ''' category database, credits each grouped sales row to its 2-, 4- and 6-character flno
    ''' prefixes through MakeFlJe, drops categories with no figures and prints them as an indented
    ''' tree with grand totals.
    ''' </summary>
    Private Sub showFlxs(ByVal sNy As String)
        Dim dA As New DbFactory.DbFactory(myDbType)
        Dim dFlTab As DataTable = Nothing
        If meVer = XsClass.XsSetInfo.AppVer.SCANPRO Then
            dA._isLite = True
        Else
            dA._isLite = False
        End If
        Dim sSQL As String
        Dim dTable As DataTable
        ACC_MakeOhterPathByNy(dA, sNy)
        dA.SetMode(IAccSqliteInterFace.E_SetMode.DataDb)
        '--检查是否存在文件，没有则自动退出...
        If meVer <> XsClass.XsSetInfo.AppVer.SCANPRO AndAlso myDbType <> DbFactory.DbFactory.DbType.MySql Then
            If Not My.Computer.FileSystem.FileExists(dA.DatabaseFullPath) Then
                ShowVipFormFix("数据提示", "没有发现此日期的销售...【" & sNy & "】", "", False)
                Exit Sub
            End If
        End If

        sSQL = ""
        If myDbType = DbFactory.DbFactory.DbType.LiteMode Then
            sSQL = "select flno,total(xssl) as xssl,total(zkje) as zkje ,total(xsje) as xsje from Xs where ny='{0}' and sc='{1}' and jqh='{2}' and spno<>'CHG_SKY' group by flno order by Flno"
        Else
            sSQL = "select flno,sum(xssl) as xssl,sum(zkje) as zkje ,sum(xsje) as xsje from Xs where ny='{0}' and sc='{1}' and jqh='{2}' and spno<>'CHG_SKY' group by flno order by Flno"
        End If

        Try

            ' The category list lives in another database, so the mode is switched to FlDb for
            ' that read and back to DataDb before the sales query.
            dA.SetMode(IAccSqliteInterFace.E_SetMode.FlDb)

            dFlTab = dA.GetDataTable("select flno,mc,0 as xssl,0 as zkje,0 as xsje from zsp", "Table")
            ' The zeros type the three columns as integers; MakeFlJe stores exact sums in decimal ones.
            Dim dFlDec As DataTable = dFlTab.Clone
            For Each sCol As String In New String() {"xssl", "zkje", "xsje"}
                dFlDec.Columns(sCol).DataType = GetType(Decimal)
            Next
            dFlDec.Load(dFlTab.CreateDataReader)
            dFlTab = dFlDec

            sSQL = String.Format(sSQL, SqlText(sNy), SqlText(XsUse.Sc), SqlText(XsUse.Jqh))

            Call ShowVipForm("正在查询分类销售", "正在加载数据...", "", False)
            dA.SetMode(IAccSqliteInterFace.E_SetMode.DataDb)


            dTable = dA.GetDataTable(sSQL, "Table")
            MakeTitle(sNy)

            Dim xFl As String = ""
            Dim Fl1 As String = ""
            Dim Fl2 As String = ""
            Dim Fl3 As String = ""
            Dim Fl4 As String = ""

            Dim allxssl As Decimal, allzkje As Decimal, allxsje As Decimal
            allxssl = 0
            allzkje = 0
            allxsje = 0
            ' Each row is one flno from the grouped query. Its figures go into the running totals
            ' once, but into up to three category rows, so the tree holds subtotals at each level.
            For Each dr As DataRow In dTable.Rows
                xFl = dr!flno.ToString
                ' Mid returns what is there, so a code shorter than a level gives a shorter string
                ' and the length checks below skip that level. For "010203" the row is credited to
                ' "01", "0102" and "010203"; for "0102" only to "01" and "0102".
                Fl1 = Mid(xFl, 1, 2)
                Fl2 = Mid(xFl, 1, 4)
                Fl3 = Mid(xFl, 1, 6)

                ' Sales with no category are collected under one "--" row.
                If xFl.Trim = "" Then
                    MakeFlJe(dFlTab, "", dr)
                End If
                If Fl1.Length = 2 Then
                    MakeFlJe(dFlTab, Fl1.Trim, dr)
                End If
                If Fl2.Length = 4 Then
                    MakeFlJe(dFlTab, Fl2.Trim, dr)
                End If
                If Fl3.Length = 6 Then
                    MakeFlJe(dFlTab, Fl3.Trim, dr)
                End If

                allxssl = allxssl + Val(dr!xssl.ToString)
                allzkje = allzkje + Val(dr!zkje.ToString)
                allxsje = allxsje + Val(dr!xsje.ToString)


            Next

            ' After AcceptChanges every row is Unchanged, so Delete below only marks rows and the
            ' For Each over Rows keeps working; the next AcceptChanges then removes them.
            dFlTab.AcceptChanges()

            ' A category with zero quantity, discount and sales is dropped, so categories with no
            ' sales on that date do not print.
            For Each dr As DataRow In dFlTab.Rows

                If Val(dr!xssl.ToString) = 0 And Val(dr!xsje.ToString) = 0 And Val(dr!zkje.ToString) = 0 Then
                    dr.Delete()
                End If
            Next

            dFlTab.AcceptChanges()


            ' Starts the text over, so this report replaces MakeTitle's header with its own date
            ' line and # rule.
            sShow = ""
            Dim zstr As String = "", slen As Integer = 0
            sShow = sShow & "报表日期:" & sNy & vbCrLf
            sShow = sShow & MakeLenV2("#", 28, "C", "#") & vbCrLf

            sShow = sShow + vbCrLf
            ' Rows print in the order zsp returned them, with codes MakeFlJe had to add at the
            ' end, so the tree is not re-sorted by flno.
            For Each dr As DataRow In dFlTab.Rows
                xFl = dr.Item("flno")
                Fl4 = dr.Item("mc").ToString
                slen = 4
                zstr = ""
                If xFl.Length = 4 Then
                    zstr = "  "
                    slen = 8
                End If
                If xFl.Length = 6 Then
                    zstr = "    "
                    slen = 12
                End If

                sShow = sShow & zstr & xFl & " " & Fl4 & vbCrLf
                sShow = sShow & Space(slen) & "销售数:" & Format(Val(dr!xssl.ToString), "########0.00") & vbCrLf
                sShow = sShow & Space(slen) & "折扣额:" & Format(Val(dr!zkje.ToString), "########0.00") & vbCrLf
                sShow = sShow & Space(slen) & "销售额:" & Format(Val(dr!xsje.ToString), "########0.00") & vbCrLf

                ' Rules mark the levels: = after a 2-character category, - after a 4-character one
                ' and a blank line after a 6-character one; other lengths, such as "--", get no
                ' rule.
                If xFl.Length = 2 Then sShow = sShow & MakeLenV2("=", 28, "C", "=") & vbCrLf
                If xFl.Length = 4 Then sShow = sShow & MakeLenV2("-", 28, "C", "-") & vbCrLf
                If xFl.Length = 6 Then sShow = sShow & vbCrLf

            Next
            sShow = sShow + vbCrLf
            sShow = sShow & "销售数合计:" & Format(allxssl, "########0.00") & vbCrLf
            sShow = sShow & "折扣额合计:" & Format(allzkje, "########0.00") & vbCrLf
            sShow = sShow & "销售额合计:" & Format(allxsje, "########0.00") & vbCrLf


            sShow = sShow & MakeLenV2("#", 28, "C", "#") & vbCrLf
            sShow = sShow & "查询日期:" & Date.Now.ToString & vbCrLf

            labShow.Text = sShow

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            Call ShowVipForm("快速查询销售明细", "正在加载数据...", "", True)
        End Try

    End Sub

    ''' <summary>
    ''' Adds one sales row's quantity, discount and amount to every category row whose flno equals
    ''' sFl. If none match, it appends a row named "(无分类设置)", with flno "--" for an empty code, so
    ''' sales under codes missing from zsp are still counted.
    ''' </summary>
    Private Sub MakeFlJe(ByRef dFlTab As DataTable, sFl As String, dDataRow As DataRow)
        Dim dRows() As DataRow = dFlTab.Select("flno='" & sFl & "'")
        If dRows.Length > 0 Then
            For Each dr As DataRow In dRows
                dr!xssl = Val(dr!xssl.ToString) + Val(dDataRow!xssl.ToString)
                dr!zkje = Val(dr!zkje.ToString) + Val(dDataRow!zkje.ToString)
                dr!xsje = Val(dr!xsje.ToString) + Val(dDataRow!xsje.ToString)
            Next
        Else
            Dim dr1 As DataRow = dFlTab.NewRow
            If sFl.Trim = "" Then
                dr1!flno = "--"
            Else
                dr1!flno = sFl
            End If
            dr1!mc = "(无分类设置)"
            dr1!xssl = Val(dDataRow!xssl.ToString)
            dr1!zkje = Val(dDataRow!zkje.ToString)
            dr1!xsje = Val(dDataRow!xsje.ToString)
            dFlTab.Rows.Add(dr1)
        End If
        ' Committing after each call keeps every row Unchanged, which the delete pass in showFlxs
        ' relies on.
        dFlTab.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Runs the selected report. Every report except SaleMx first asks for a date in frmSelectNy,
    ''' preset to the current closing date, and stops unless the dialog returns Yes. Each mode
    ''' returns after its own branch, so only the cashier and terminal reports reach the end.
    ''' </summary>
    Private Sub pSeek_Click(sender As System.Object, e As System.EventArgs) Handles pSeek.Click
        Using dFrm As New frmSelectNy

            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.SaleFlTxtMx Then
                dFrm.Title = "请调整查询日期"
                dFrm.seekNy = XsUse.Ny
                dFrm.ShowDialog()
                If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
                showFlxs(dFrm.seekNy)
                Return
            End If

            ' The non-printing detail view opens through ShowSeekMx, without the date dialog, and
            ' leaves sShow as it was.
            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.SaleMx Then
                ShowSeekMx()
                Return
            End If

            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.SaleTxtMx Then
                dFrm.Title = "请调整查询日期"
                dFrm.seekNy = XsUse.Ny
                dFrm.ShowDialog()
                If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
                LoadXsData(dFrm.seekNy)
                Return
            End If


            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.FillSky Then
                dFrm.Title = "请调整查询日期"
                dFrm.seekNy = XsUse.Ny
                dFrm.ShowDialog()
                If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
                Dim dTable As DataTable = XsSet.getFilldataTable(dFrm.seekNy, "SKY", "JE", XsUse.Jqh, XsUse.Sky)
                ' _FillNy is set before showFillReport because that method reads it for the header
                ' date.
                _FillNy = dFrm.seekNy
                showFillReport(dTable, "JE")
                Return
            End If
            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.FillSkj Then
                dFrm.Title = "请调整查询日期"
                dFrm.seekNy = XsUse.Ny
                dFrm.ShowDialog()
                If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
                Dim dTable As DataTable = XsSet.getFilldataTable(dFrm.seekNy, "SKJ", "JE", XsUse.Jqh, XsUse.Sky)
                _FillNy = dFrm.seekNy
                showFillReport(dTable, "JE")
                Return
            End If

            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.FillJfSky Then
                dFrm.Title = "请调整查询日期"
                dFrm.seekNy = XsUse.Ny
                dFrm.ShowDialog()
                If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
                Dim dTable As DataTable = XsSet.getFilldataTable(dFrm.seekNy, "SKY", "JF", XsUse.Jqh, XsUse.Sky)
                _FillNy = dFrm.seekNy
                showFillReport(dTable, "JF")
                Return
            End If
            If CType(IG.SelectItem, SeekItem).Mode = SeekItem.E_mode.FillJfSkj Then
                dFrm.Title = "请调整查询日期"
                dFrm.seekNy = XsUse.Ny
                dFrm.ShowDialog()
                If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
                Dim dTable As DataTable = XsSet.getFilldataTable(dFrm.seekNy, "SKJ", "JF", XsUse.Jqh, XsUse.Sky)
                _FillNy = dFrm.seekNy
                showFillReport(dTable, "JF")
                Return
            End If


            ' Fallback for the sky and skj items; SkyReport fills sShow and the text is shown
            ' here, even when SkyReport stopped after the header.
            dFrm.Title = "请调整查询日期"
            dFrm.seekNy = XsUse.Ny
            dFrm.ShowDialog()
            If dFrm.DialogResult <> Windows.Forms.DialogResult.Yes Then Return
            SkyReport(dFrm.seekNy)
            labShow.Text = sShow
        End Using
    End Sub

    ''' <summary>
    ''' Prints whatever report text was built last; nothing happens before a report has run, and a
    ''' message appears when printing is off or no printer template is loaded.
    ''' </summary>
    Private Sub pPrint_Click(sender As System.Object, e As System.EventArgs) Handles pPrint.Click
        If sShow.Length <= 0 Then Return
        If Not XsUse.isPrint Then
            MsgBox("没有开放打印机，不能打印")
            Exit Sub
        End If
        If oEscPrint Is Nothing Then
            MsgBox("打印机模板没有初始化,不能打印")
            Exit Sub
        End If

        ' The text goes to the printer as built, with the widths from _Len and the trailing blank
        ' lines for paper feed.
        _Print.PrintData.printString(sShow)

    End Sub

#End Region

End Class
