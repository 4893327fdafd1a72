' Stand-in for the head-office server that the till reaches through GetWcfDataSet.AccWcfData (its WCF host is not
' to be had here). It keeps its own SQLite database, made through DbFactory and filled from HeadOffice.sql at each
' start, runs the SQL it is sent with DbFactory's translation, and computes the functions the till names from that
' data. Calls (POST /<call>, form fields): GetSeekZVip (func sc jqh sky title args) → r_class bytes; GetZipDataTable
' (sql) and GetZipDataSet (sql names) → zipped DataTable / DataSet; RunSql (sql, also "exec proc 'v',...") → "OK";
' GetPdInstSpxx → "N", "K" or a zipped name/value table; Connect → "Y".
Imports System.Globalization
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports IAccSqliteInterFace
Imports smartOneLight
Imports ZipDbClass

''' <summary>
''' Answer maps each call name to a handler, and an unknown name throws, which FormListener turns
''' into HTTP 500. GetSeekZVip goes through SeekZVip, which routes the task calls, the functions
''' prefixed for price-label requests and all other names (the member functions) to RunTask, Pcr and
''' Vip. SeekZVip catches any exception from them into an r_class with r_code ERR, so One's message
''' for a missing row reaches the till as r_msg. Every handler shares the one DbFactory that Start
''' opens after loading HeadOffice.sql line by line, skipping blank and "--" lines and trimming each
''' trailing semicolon. Start must therefore run before any request, and Stop deletes the database
''' file, so no data outlives a run.
''' </summary>
Public Class HeadOfficeServer
    ''' <summary>The database file, made again at each Start (HeadOffice.Mdb in the temporary folder unless set before).</summary>
    Public DataFile As String = Path.Combine(Path.GetTempPath(), "HeadOffice.Mdb")
    Private oDb As DbFactory.DbFactory
    Private oListener As FormListener

    Public Sub Start(ByVal nPort As Integer)
        ' An empty file is an empty SQLite database: DbFactory opens it as it is.
        File.WriteAllBytes(DataFile, New Byte() {})
        oDb = New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Sqlite)
        oDb.MakeOtherPath(Path.GetDirectoryName(DataFile), Path.GetFileName(DataFile), Path.GetDirectoryName(DataFile), "")
        oDb.SetMode(E_SetMode.Main)
        Dim dt As New DataTable
        dt.Columns.Add("sql")
        For Each s As String In FormListener.Resource("HeadOffice.sql").Split(ControlChars.Lf)
            If s.Trim <> "" AndAlso Not s.StartsWith("--") Then dt.Rows.Add(s.Trim.TrimEnd(";"c))
        Next
        oDb.RunSqlMore(dt)
        oListener = New FormListener(nPort, AddressOf Answer)
    End Sub

    Public Sub [Stop]()
        oListener.Close()
        oDb.Close()
        File.Delete(DataFile)
    End Sub

    Private Function Answer(ByVal sCall As String, ByVal p As Dictionary(Of String, String)) As Byte()
        Dim F As Func(Of String, String) = Function(s) FormListener.Field(p, s)
        Select Case sCall
            Case "GetSeekZVip"
                Return DSClass.ObjectToBytes_NoZip(SeekZVip(F("func"), F("sc"), F("jqh"), New r_class With {.r_return_para = F("args")}))
            Case "GetZipDataTable"
                Return DSClass.ZipObject(oDb.GetDataTable(F("sql"), "Table"))
            Case "GetZipDataSet"
                Return DSClass.ZipObject(oDb.getDataSet(F("sql"), F("names").Split(","c)))
            Case "RunSql"
                RunSql(F("sql"))
                Return Encoding.UTF8.GetBytes("OK")
            Case "GetPdInstSpxx"
                Return PdInstSpxx(F)
            Case "Connect"
                Return Encoding.UTF8.GetBytes("Y")
        End Select
        Throw New ApplicationException("不支持的调用:" & sCall)
    End Function

    ''' <summary>The SQL, or "exec 过程 '值','值'": the procedure's SQL from sysproc, the values bound as @p0, @p1, ...</summary>
    Private Sub RunSql(ByVal sSql As String)
        Dim m As Match = Regex.Match(sSql, "^\s*exec\s+(\w+)(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        If Not m.Success Then
            oDb.RunSqlIud(sSql)
            Exit Sub
        End If
        Dim dr As DataRow = One("总部没有存储过程【" & m.Groups(1).Value & "】", "select sql from sysproc where name=@p0", m.Groups(1).Value)
        Dim aValue() As Object = (From v As Match In Regex.Matches(m.Groups(2).Value, "'((?:[^']|'')*)'") Select CObj(v.Groups(1).Value.Replace("''", "'"))).ToArray
        oDb.RunSqlIud(dr("sql").ToString, aValue)
    End Sub

    Private Function Rows(ByVal sSql As String, ByVal ParamArray o() As Object) As DataTable
        Return oDb.GetDataTable(sSql, "Table", o)
    End Function

    Private Function Run(ByVal sSql As String, ByVal ParamArray o() As Object) As Integer
        Return CInt(oDb.RunSqlIud(sSql, o))
    End Function

    ''' <summary>The first row; without one the call answers sErr.</summary>
    Private Function One(ByVal sErr As String, ByVal sSql As String, ByVal ParamArray o() As Object) As DataRow
        Dim dt As DataTable = Rows(sSql, o)
        If dt.Rows.Count = 0 Then Throw New ApplicationException(sErr)
        Return dt.Rows(0)
    End Function

    Private Shared Function Named(ByVal dt As DataTable, ByVal sName As String) As DataTable
        dt.TableName = sName
        Return dt
    End Function

    Private Shared Function SetOf(ByVal ParamArray aTable() As DataTable) As DataSet
        Dim ds As New DataSet
        ds.Tables.AddRange(aTable)
        Return ds
    End Function

    Private Shared Function Num(ByVal s As String) As Decimal
        Return CDec(Val(s))
    End Function

    ''' <summary>The till's functions (GetSeekZVip); an error answers r_code "ERR" and r_msg.</summary>
    Private Function SeekZVip(ByVal sFunc As String, ByVal sSc As String, ByVal sJqh As String, ByVal a As r_class) As r_class
        Dim r As New r_class
        Try
            Select Case sFunc
                Case "加载前端任务"
                    r.tag_data = Rows("select * from task_job where no1=@p0 order by id", sSc)
                Case "删除前端任务"
                    If Run("delete from task_job where no1=@p0 and id=@p1", sSc, a.getValue("id")) = 0 Then Throw New ApplicationException("没有此任务【" & a.getValue("id") & "】")
                Case "执行任务"
                    RunTask(r, sSc, a)
                Case Else
                    If sFunc.StartsWith("标价签申请单.") Then Pcr(r, sFunc.Substring(7), sSc, a) Else Vip(r, sFunc, sSc, sJqh, a)
            End Select
            r.r_code = "OK"
        Catch ex As Exception
            r = New r_class With {.r_code = "ERR", .r_msg = ex.Message}
        End Try
        Return r
    End Function

    ''' <summary>执行任务: a print task's data (tag_data) and its template, sent when the till's copy (md5) differs.</summary>
    Private Sub RunTask(ByVal r As r_class, ByVal sSc As String, ByVal a As r_class)
        Dim ds As New DataSet
        Dim sBz As String
        Dim sId As String = a.getValue("id")
        If a.getValue("TASK") = "BJQ" Then
            Dim dt As DataTable = Named(Rows("select * from pcr where no1=@p0 and id=@p1", sSc, sId), "pcr")
            If dt.Rows.Count = 0 Then Throw New ApplicationException("没有此标价签申请单【" & sId & "】")
            ds = SetOf(dt, Named(Rows("select * from pcr_mx where pid=@p0 order by id", sId), "pcr_mx"))
            Run("update pcr set print_count=print_count+1 where id=@p0", sId)
            sBz = dt.Rows(0)("task_print_bz").ToString
        Else
            Dim dr As DataRow = One("没有此任务【" & sId & "】", "select * from task_job where no1=@p0 and id=@p1", sSc, sId)
            If dr("task_gm").ToString <> "打印" Then Throw New ApplicationException("此任务不是打印任务")
            Dim sTable As String = dr("Task_database_table").ToString
            Dim oWhere As New List(Of String), oValue As New List(Of Object)
            For Each s As String In dr("where_keyvalue").ToString.Split(","c)
                If Not s.Contains("=") Then Continue For
                oWhere.Add("[" & s.Substring(0, s.IndexOf("="c)) & "]=@p" & oValue.Count)
                oValue.Add(s.Substring(s.IndexOf("="c) + 1))
            Next
            ds = SetOf(Named(Rows("select * from [" & sTable & "]" & If(oWhere.Count > 0, " where " & String.Join(" and ", oWhere), ""), oValue.ToArray), sTable))
            sBz = dr("task_print_bz").ToString
        End If
        Dim t As DataRow = One("总部没有打印模板【" & sBz & "】", "select file_name, content from print_template where task_print_bz=@p0", sBz)
        Dim aFile() As Byte = Encoding.UTF8.GetBytes(t("content").ToString)
        Using oMd5 As MD5 = MD5.Create()
            If BitConverter.ToString(oMd5.ComputeHash(aFile)).Replace("-", "") <> a.getValue("md5") Then
                r.tag_data_1 = aFile
                r.r_return_para = "print_file_name=" & t("file_name").ToString
            End If
        End Using
        r.tag_data = ds
    End Sub

    ''' <summary>标价签申请单.*: the store's price-label requests and their items.</summary>
    Private Sub Pcr(ByVal r As r_class, ByVal sOp As String, ByVal sSc As String, ByVal a As r_class)
        Dim sPid As String = a.getValue("pid")
        Dim sNoPcr As String = "没有此标价签申请单【" & sPid & "】"
        Select Case sOp
            Case "Get_PCR_LIST"
                r.tag_DataSet = SetOf(Rows("select id, ny, servertime, theme, (select count(*) from pcr_mx m where m.pid=pcr.id) as sp_count, print_count, task_print_bz from pcr where no1=@p0 order by id desc", sSc))
            Case "Get_First_Info"
                Dim n As Long = CLng(Rows("select count(*) from pcr where no1=@p0 and servertime like @p1", sSc, a.getValue("cdate") & "%").Rows(0)(0))
                r.r_return_para = "title=" & Remote_InterFace.ReplacePara(a.getValue("cdate") & " 标价签申请(第" & (n + 1) & "单)")
            Case "Add_PCR_INFO"
                If a.getValue("theme") = "" Then Throw New ApplicationException("缺少标签主题")
                Run("insert into pcr values ((select ifnull(max(id),0)+1 from pcr),@p0,@p1,@p2,@p3,@p4,@p5,0,'BJQ')", sSc, a.getValue("xsny"), a.getValue("skj"), a.getValue("sky"), a.getValue("theme"), a.getValue("cdate") & " " & a.getValue("ctime"))
                r.r_return_para = "id=" & Rows("select max(id) from pcr").Rows(0)(0).ToString
            Case "DELETE_PCR_ONE"
                One(sNoPcr, "select id from pcr where no1=@p0 and id=@p1", sSc, sPid)
                If Rows("select id from pcr_mx where pid=@p0", sPid).Rows.Count > 0 Then Throw New ApplicationException("申请单还有商品,不能删除")
                Run("delete from pcr where id=@p0", sPid)
            Case "GET_PCR_MX"
                One(sNoPcr, "select id from pcr where no1=@p0 and id=@p1", sSc, sPid)
                r.tag_DataSet = SetOf(Rows("select id, ny, spno, tm, longmc, price, print_num from pcr_mx where pid=@p0 order by id", sPid))
            Case "ADD_SP_MX"
                One(sNoPcr, "select id from pcr where no1=@p0 and id=@p1", sSc, sPid)
                Dim nSl As Decimal = Num(a.getValue("sl"))
                If nSl <= 0 Then Throw New ApplicationException("标签数量不对")
                Dim sp As DataRow = One("总部没有此商品【" & a.getValue("spno") & "】", "select * from sc0 where no1=@p0 and spno=@p1", sSc, a.getValue("spno"))
                If Run("update pcr_mx set print_num=print_num+@p0 where pid=@p1 and spno=@p2", nSl, sPid, sp("spno")) = 0 Then
                    Run("insert into pcr_mx values ((select ifnull(max(id),0)+1 from pcr_mx),@p0,@p1,@p2,@p3,@p4,@p5,@p6)", sPid, a.getValue("xsny"), sp("spno"), sp("bz"), sp("longmc"), sp("lsj"), nSl)
                End If
            Case "DEL_PCR_MX"
                One(sNoPcr, "select id from pcr where no1=@p0 and id=@p1", sSc, sPid)
                If Run("delete from pcr_mx where pid=@p0 and id=@p1", sPid, a.getValue("id")) = 0 Then Throw New ApplicationException("申请单没有此商品行【" & a.getValue("id") & "】")
            Case Else
                Throw New ApplicationException("总部没有此功能【标价签申请单." & sOp & "】")
        End Select
    End Sub

    ''' <summary>The member, points and voucher functions of the sale core (XsSetInfo_Vip.vb).</summary>
    Private Sub Vip(ByVal r As r_class, ByVal sFunc As String, ByVal sSc As String, ByVal sJqh As String, ByVal a As r_class)
        Dim sMid As String = a.getValue("mid")
        If sMid = "" AndAlso a.getValue("dh") <> "" Then
            ' A card asked for by its phone.
            Dim t As DataTable = Rows("select mid from vipcard where dh=@p0", a.getValue("dh"))
            If t.Rows.Count > 0 Then sMid = t.Rows(0)(0).ToString
        End If
        Select Case sFunc
            Case "会员查询"
                r.tag_DataSet = SetOf(Named(Rows("select mid, mc, dh, je, jf, q_z from vipcard where mid=@p0", sMid), "card"),
                                      Named(Rows("select ywgroup as name from vipcard where mid=@p0", sMid), "yw_group"),
                                      Named(Rows("select y.name from vipyw y join vipcard c on c.ywgroup=y.ywgroup where c.mid=@p0", sMid), "yw_lists"))
            Case "会员充值"
                Dim c As DataRow = Card(sMid)
                If c("pass").ToString <> "" AndAlso c("pass").ToString <> a.getValue("pass") Then Throw New ApplicationException("会员卡密码错误")
                Dim n As Decimal = Num(a.getValue("je"))
                If n <= 0 Then Throw New ApplicationException("充值数不对")
                Select Case UCase(a.getValue("mode"))
                    Case "JE" : Run("update vipcard set je=je+@p0 where mid=@p1", n, sMid)
                    Case "JF" : Run("update vipcard set jf=jf+@p0 where mid=@p1", n, sMid)
                    Case "DH"
                        If n > CDec(c("jf")) Then Throw New ApplicationException("积分不足," & Balance(sMid))
                        Run("update vipcard set jf=jf-@p0 where mid=@p1", n, sMid)
                    Case Else : Throw New ApplicationException("不支持的充值方式【" & a.getValue("mode") & "】")
                End Select
                Ledger(Guid.NewGuid.ToString, sMid, "充值" & a.getValue("paymode"), If(UCase(a.getValue("mode")) = "JE", n, 0), If(UCase(a.getValue("mode")) = "JF", n, If(UCase(a.getValue("mode")) = "DH", -n, 0)), Format(Now, "yyyy-MM-dd"), sSc, sJqh, "")
                r.r_msg = Balance(sMid)
            Case "会员结算"
                If Rows("select onlyid from vipjs where onlyid=@p0", a.getValue("onlyid")).Rows.Count = 0 Then
                    Dim c As DataRow = Card(sMid)
                    Dim nJe As Decimal = Num(a.getValue("je"))
                    If nJe > CDec(c("je")) Then Throw New ApplicationException("储值余额不足," & Balance(sMid))
                    Run("update vipcard set je=je-@p0, jf=jf+@p1 where mid=@p2", nJe, Num(a.getValue("jf")), sMid)
                    Ledger(a.getValue("onlyid"), sMid, "结算", -nJe, Num(a.getValue("jf")), a.getValue("ny"), sSc, sJqh, a.getValue("lsh"))
                End If
                r.r_msg = Balance(sMid)
            Case "电子券查询"
                r.r_return_para = "je=" & CDec(Voucher(a.getValue("code"))("je")).ToString(CultureInfo.InvariantCulture)
            Case "电子券核销"
                Voucher(a.getValue("code"))
                Run("update vou set state='已使用', ny=@p0, no1=@p1, lsh=@p2 where code=@p3", a.getValue("ny"), sSc, a.getValue("lsh"), a.getValue("code"))
            Case "积分兑换"
                Dim d As DataRow = One("没有此兑换码【" & a.getValue("code") & "】", "select * from jfdh where code=@p0", a.getValue("code"))
                If d("state").ToString <> "" Then Throw New ApplicationException("此兑换码已经兑换")
                Dim c As DataRow = Card(d("mid").ToString)
                If CDec(c("jf")) < CDec(d("jf")) Then Throw New ApplicationException("积分不足,需要" & CDec(d("jf")).ToString("0.##") & "," & Balance(d("mid").ToString))
                Run("update vipcard set jf=jf-@p0 where mid=@p1", d("jf"), d("mid"))
                Run("update jfdh set state='已兑换' where code=@p0", d("code"))
                Ledger(Guid.NewGuid.ToString, d("mid").ToString, "积分兑换", 0, -CDec(d("jf")), Format(Now, "yyyy-MM-dd"), sSc, sJqh, "")
                r.r_msg = "兑换【" & d("gift").ToString & "】扣除积分" & CDec(d("jf")).ToString("0.##") & "," & Balance(d("mid").ToString)
            Case Else
                Throw New ApplicationException("总部没有此功能【" & sFunc & "】")
        End Select
    End Sub

    Private Function Card(ByVal sMid As String) As DataRow
        Return One("没有此会员卡【" & sMid & "】", "select * from vipcard where mid=@p0", sMid)
    End Function

    Private Function Balance(ByVal sMid As String) As String
        Dim c As DataRow = Card(sMid)
        Return "余额:" & CDec(c("je")).ToString("0.00") & " 积分:" & CDec(c("jf")).ToString("0.##")
    End Function

    Private Sub Ledger(ByVal sOnlyid As String, ByVal sMid As String, ByVal sMode As String, ByVal nJe As Decimal, ByVal nJf As Decimal, ByVal sNy As String, ByVal sSc As String, ByVal sJqh As String, ByVal sLsh As String)
        Run("insert into vipjs values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)", sOnlyid, sMid, sMode, nJe, nJf, sNy, sSc, sJqh, sLsh, Format(Now, "yyyy-MM-dd HH:mm:ss"))
    End Sub

    Private Function Voucher(ByVal sCode As String) As DataRow
        Dim v As DataRow = One("没有此电子券【" & sCode & "】", "select * from vou where code=@p0", sCode)
        If v("state").ToString <> "" Then Throw New ApplicationException("电子券【" & sCode & "】" & v("state").ToString)
        Return v
    End Function

    ''' <summary>
    ''' 即时盘点扫描: "K" when the store may not count that day (pdplan), "N" without the item (code, the code padded to
    ''' spnolen, barcode, with ifbc=Y also pack barcodes tmz); table WSH (WshSl) with unapproved stock documents; else
    ''' the count is added to pdinst and the item's name/value table answers.
    ''' </summary>
    Private Function PdInstSpxx(ByVal F As Func(Of String, String)) As Byte()
        Dim sScno As String = F("scno"), sCode As String = F("code").Trim
        If Rows("select no1 from pdplan where no1=@p0 and ny=@p1", sScno, F("ny")).Rows.Count = 0 Then Return Encoding.ASCII.GetBytes("K")
        Dim sSpno As String = If(IsNumeric(sCode), sCode.PadLeft(CInt(Val(F("spnolen"))), "0"c), sCode)
        Dim dt As DataTable = Rows("select * from sc0 where no1=@p0 and (spno=@p1 or bz=@p2)", sScno, sSpno, sCode)
        If dt.Rows.Count = 0 AndAlso UCase(F("ifbc")) = "Y" Then dt = Rows("select * from sc0 where no1=@p0 and spno in (select spno from tmz where bz=@p1)", sScno, sCode)
        If dt.Rows.Count = 0 Then Return Encoding.ASCII.GetBytes("N")
        Dim sp As DataRow = dt.Rows(0)
        Dim nWsh As Decimal = CDec(Rows("select ifnull(sum(sl),0) from wsh where no1=@p0 and spno=@p1", sScno, sp("spno")).Rows(0)(0))
        If nWsh <> 0 Then Return DSClass.ZipObject(NameValue("WSH", "WshSl", nWsh))
        Dim nSl As Decimal = Decimal.Parse(F("sl"), CultureInfo.InvariantCulture)
        Run("insert into pdinst values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14,@p15,@p16,@p17,@p18,@p19)", F("ny"), F("bz"), sScno, F("skjno"), F("sky"),
            sp("spno"), sp("bz"), sp("longmc"), sp("spgg"), sp("dw"), sp("flno"), sp("flno2"), sp("gz"), sp("mrcs"), sp("jhj"), sp("lsj"), sp("dssl"), nSl, nSl - CDec(sp("dssl")), Format(Now, "yyyy-MM-dd HH:mm:ss.fff"))
        Dim aPair As New List(Of Object)
        For Each s As String In "spno bz longmc spgg dw flno flno2 gz mrcs jhj lsj dssl".Split(" "c)
            aPair.Add(s)
            aPair.Add(sp(s))
        Next
        Return DSClass.ZipObject(NameValue("spxx", aPair.ToArray))
    End Function

    ''' <summary>A name/value table of the pairs (name, value, name, value, ...).</summary>
    Private Shared Function NameValue(ByVal sTable As String, ByVal ParamArray a() As Object) As DataTable
        Dim dt As New DataTable(sTable)
        dt.Columns.Add("name")
        dt.Columns.Add("value", GetType(Object))
        For i As Integer = 0 To a.Length - 2 Step 2
            dt.Rows.Add(a(i), a(i + 1))
        Next
        Return dt
    End Function
End Class
