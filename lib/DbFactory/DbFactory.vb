Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports IAccSqliteInterFace
Imports Mono.Data.Sqlite
Imports MySqlConnector

Namespace DbFactory
    ''' <summary>
    ''' 本地数据库: SQLite 文件(Mono.Data.Sqlite), 沿用 .Mdb 文件名.
    ''' MakeOtherPath 给出文件所在, SetMode 选择文件, 其余方法在所选文件上执行 SQL.
    ''' 打开一个不存在的文件时按结构文件建立: 销售文件按 Stru_Index_File, AccData 按同一文件夹的 AccData_Stru.Xml.
    ''' MySql(黎明版): 服务器上的一个库(MySqlConnector), 每个模式都是这个库; 库里没有表时按上面两个结构文件和
    ''' Lite_Stru.Xml(Md_Rj) 建立. SQL 按两种写法翻译(SqliteSql), 结构同步(StruIndex)也是同一套.
    ''' </summary>
    Public Class DbFactory
        ''' <summary>数据库类型. 除 MySql(黎明版服务器数据库 MariaDB/MySQL)外都使用本地文件.</summary>
        Public Enum DbType
            ''' <summary>
            ''' Only MySql uses the server path; every other value, Access and Mdb included, opens a
            ''' SQLite file.
            ''' </summary>
            Access
            AcessDb
            Mdb
            LiteMode
            Sqlite
            MySql
        End Enum

        Private Const sAccStruFile As String = "AccData_Stru.Xml"
        Private Const sXsSharedFile As String = "XsShared.Mdb"
        Private Const sLiteStruFile As String = "Lite_Stru.Xml"

        ''' <summary>黎明版(SCANPRO/SmartLight)标志, 由调用者设置.</summary>
        Public _isLite As Boolean = False
        Private _meType As DbType
        ''' <summary>
        ''' The default Main mode falls through to the AccData file in DatabaseFullPath.
        ''' </summary>
        Private _Mode As E_SetMode = E_SetMode.Main
        Private _Stru_Index_File As String
        Private sDataPath As String = ""
        Private sDataFile As String = ""
        Private sXsPath As String = ""
        Private sXsFile As String = ""
        ''' <summary>
        ''' The one cached connection, tied to sConnFile; Conn reopens it when the current mode
        ''' points at a different file.
        ''' </summary>
        Private oConn As DbConnection = Nothing
        Private sConnFile As String = ""

        Public Sub New(ByVal t As DbType)
            _meType = t
            ' By default the index file sits two folders above the program folder, in Stru_Index.
            _Stru_Index_File = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "Stru_Index", "SendXs_Stru_Index.Xml")
        End Sub

        Public ReadOnly Property meType As DbType
            Get
                Return _meType
            End Get
        End Property

        ''' <summary>销售表(xs xsfk XsState attendanceMd)的结构索引文件.</summary>
        Public Property Stru_Index_File As String
            Get
                ' The path is normalised on every read, so a value set with \ separators or
                ' relative parts comes back as a full local path.
                Return FixPath(_Stru_Index_File)
            End Get
            Set(ByVal value As String)
                _Stru_Index_File = value
            End Set
        End Property

        ''' <summary>
        ''' 文件模式: (AccData 文件夹, "AccData.Mdb", 销售文件夹, "Xs" &amp; Ny &amp; ".Mdb"); 销售文件名去掉日期里的 "-".
        ''' MySql: (服务器, 数据库, 用户, 密码).
        ''' </summary>
        Public Sub MakeOtherPath(ByVal sPath1 As String, ByVal sFile1 As String, ByVal sPath2 As String, ByVal sFile2 As String)
            ' Closing first means the next query opens with the new paths instead of reusing a
            ' connection to the old file or server.
            Close()
            sDataPath = sPath1
            sDataFile = sFile1
            sXsPath = sPath2
            sXsFile = sFile2
        End Sub

        Public Sub SetMode(ByVal m As E_SetMode)
            ' This only records the mode; the connection switches on the next query that goes
            ' through Conn.
            _Mode = m
        End Sub

        ''' <summary>当前模式的数据库文件(全路径); MySql 为 服务器/数据库, 不是文件.</summary>
        Public ReadOnly Property DatabaseFullPath As String
            Get
                ' MySql ignores the mode, because every mode uses the same server database.
                If _meType = DbType.MySql Then Return sDataPath & "/" & sDataFile
                Select Case _Mode
                    Case E_SetMode.XsShared, E_SetMode.CanSyc, E_SetMode.ModeOneRecord, E_SetMode.mode_updb, E_SetMode.Seascape
                        Return FixPath(Path.Combine(sXsPath, sXsSharedFile))
                    Case E_SetMode.Xs_Ny, E_SetMode.Xs, E_SetMode.CanNotSyc, E_SetMode.ModeUpdate, E_SetMode.DataDb, E_SetMode.Local
                        Return XsNyFile()
                End Select
                ' Any mode not listed above, Main included, uses the AccData file.
                Return FixPath(Path.Combine(sDataPath, sDataFile))
            End Get
        End Property

        ''' <summary>营业日销售文件: 文件名去掉日期里的 "-"(Xs2024-05-01.Mdb → Xs20240501.Mdb, 与 Xs999999 的备份一致).</summary>
        Private Function XsNyFile() As String
            Return FixPath(Path.Combine(sXsPath, sXsFile.Replace("-", "")))
        End Function

        ''' <summary>程序的路径用 \ 分隔; 这里换成本机的分隔符, SQLite 直接使用这个路径.</summary>
        Private Shared Function FixPath(ByVal sPath As String) As String
            ' GetFullPath also resolves the ".." parts of the default Stru_Index_File path.
            Return Path.GetFullPath(sPath.Replace("\"c, Path.DirectorySeparatorChar))
        End Function

        ''' <summary>结构文件: AccData.Mdb 用 AccData_Stru.Xml, 销售文件用 Stru_Index_File; 服务器的库用这两个加 Lite_Stru.Xml.</summary>
        Private Function StruFilesOf(ByVal sFile As String) As String()
            ' AccData_Stru.Xml is looked up in the same folder as the sales index file, wherever
            ' Stru_Index_File points.
            Dim sAcc As String = Path.Combine(Path.GetDirectoryName(Stru_Index_File), sAccStruFile)
            If _meType = DbType.MySql Then Return {sAcc, Stru_Index_File, Path.Combine(Path.GetDirectoryName(Stru_Index_File), sLiteStruFile)}
            ' Any file other than the AccData file is treated as a sales file.
            If sFile <> FixPath(Path.Combine(sDataPath, sDataFile)) Then Return {Stru_Index_File}
            Return {sAcc}
        End Function

        ''' <summary>打开(或新建)数据库; 新文件(服务器上没有表的库), 或 bSync 时, 按结构文件建表补字段.</summary>
        Private Function OpenDb(ByVal sFile As String, Optional ByVal bSync As Boolean = False) As DbConnection
            Dim oNew As DbConnection
            Dim bNew As Boolean
            If _meType = DbType.MySql Then
                ' For MySql the four values from MakeOtherPath are read as server, database, user
                ' and password.
                oNew = New MySqlConnection(New MySqlConnectionStringBuilder With {.Server = sDataPath, .Database = sDataFile, .UserID = sXsPath, .Password = sXsFile}.ConnectionString)
                oNew.Open()
                ' A database with no tables in the current schema counts as new and is built from
                ' the structure files.
                bNew = Scalar(oNew, "select count(*) from information_schema.tables where table_schema=database()") = 0
            Else
                ' Existence is checked before opening, because SQLite creates a missing file when
                ' it opens it.
                bNew = Not File.Exists(sFile)
                ' The folder must exist before SQLite can create the file in it.
                If bNew Then Directory.CreateDirectory(Path.GetDirectoryName(sFile))
                oNew = New SqliteConnection("Data Source=" & sFile)
                oNew.Open()
            End If
            If bNew OrElse bSync Then
                ' For MySql the AccData structure is applied first, then the sales index, then
                ' Lite_Stru.Xml.
                For Each sStru As String In StruFilesOf(sFile)
                    ApplyStru(oNew, sStru)
                Next
            End If
            Return oNew
        End Function

        Private Function Conn() As DbConnection
            Dim sFile As String = DatabaseFullPath
            ' The cached connection is reused only for the same file, so switching to a mode with
            ' another file closes it and reopens.
            If oConn IsNot Nothing AndAlso sConnFile = sFile Then Return oConn
            Close()
            oConn = OpenDb(sFile)
            sConnFile = sFile
            Return oConn
        End Function

        Private Function Cmd(ByVal sSql As String) As DbCommand
            Dim oCmd As DbCommand = Conn().CreateCommand()
            ' Every query text goes through Translate, with a flag that says whether the target is
            ' MySql.
            oCmd.CommandText = Translate(sSql, _meType = DbType.MySql)
            Return oCmd
        End Function

        Private Function Fill(ByVal oCmd As DbCommand, ByVal sTableName As String) As DataTable
            Dim dt As New DataTable(sTableName)
            ' The Using disposes the command passed in, so a command must not be reused after
            ' Fill; the adapter comes from the factory that matches the connection type.
            Using oOwn As DbCommand = oCmd, oAda As DbDataAdapter = If(_meType = DbType.MySql, CType(MySqlConnectorFactory.Instance, DbProviderFactory), SqliteFactory.Instance).CreateDataAdapter()
                oAda.SelectCommand = oOwn
                oAda.Fill(dt)
            End Using
            Return dt
        End Function

        Public Sub Open()
            Conn()
        End Sub

        Public Sub Close()
            ' Does nothing when no connection is open, so it can be called repeatedly.
            If oConn Is Nothing Then Exit Sub
            oConn.Close()
            oConn.Dispose()
            oConn = Nothing
            ' Clearing sConnFile makes the next Conn open a fresh connection.
            sConnFile = ""
        End Sub

        ''' <summary>SQLite 没有单独的目录对象, 无需释放.</summary>
        Public Sub CloseAdox()
        End Sub

        Public Function GetDataTable(ByVal sSql As String, ByVal sTableName As String) As DataTable
            Return Fill(Cmd(sSql), sTableName)
        End Function

        ''' <summary>以 ; 分隔的多条查询, 第 i 条的结果表名为 sNames(i).</summary>
        Public Function getDataSet(ByVal sSql As String, ByVal ParamArray sNames() As String) As DataSet
            Dim ds As New DataSet
            Dim i As Integer = 0
            For Each sOne As String In SplitBatch(sSql)
                ' Each query runs on its own. Results without a name in sNames are named by
                ' position: with two names and three queries, the third table is Table2.
                ds.Tables.Add(GetDataTable(sOne, If(i < sNames.Length, sNames(i), "Table" & i.ToString)))
                i += 1
            Next
            Return ds
        End Function

        ''' <summary>第一行第一列的值: "V" 文本(无则 ""), "N" 数值(无则 "0").</summary>
        Public Function RunOneOne(ByVal sSql As String, ByVal sKind As String) As String
            Dim o As Object
            Using oCmd As DbCommand = Cmd(sSql)
                o = oCmd.ExecuteScalar()
            End Using
            If UCase(sKind) = "N" Then
                ' "N" gives "0" for no row, NULL or a non-numeric value; numbers use the invariant
                ' culture, so 3.5 always comes back as "3.5".
                If o Is Nothing OrElse IsDBNull(o) OrElse Not IsNumeric(o) Then Return "0"
                Return Convert.ToDecimal(o, CultureInfo.InvariantCulture).ToString(CultureInfo.InvariantCulture)
            End If
            ' "V" and any kind other than "N" return text, or "" when there is no row or the value
            ' is NULL.
            If o Is Nothing OrElse IsDBNull(o) Then Return ""
            Return Convert.ToString(o, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>执行 insert/update/delete; 查询时返回第一行第一列的文本.</summary>
        Public Function RunSqlIud(ByVal sSql As String) As String
            ' A statement that returns no rows gives Nothing from ExecuteScalar, so the result is
            ' "".
            Return RunOneOne(sSql, "V")
        End Function

        ''' <summary>在一个事务里执行每行第一列的 SQL.</summary>
        Public Sub RunSqlMore(ByVal dt As DataTable)
            ' All rows commit together. An exception before Commit leaves the transaction
            ' uncommitted, and disposing it rolls the work back.
            Using oTran As DbTransaction = Conn().BeginTransaction()
                For Each oRow As DataRow In dt.Rows
                    Dim sSql As String = oRow(0).ToString
                    ' Blank rows are skipped, not run.
                    If sSql.Trim = "" Then Continue For
                    Using oCmd As DbCommand = Cmd(sSql)
                        ' Each command is enlisted explicitly; Cmd uses the same cached
                        ' connection, so every statement joins this transaction.
                        oCmd.Transaction = oTran
                        oCmd.ExecuteNonQuery()
                    End Using
                Next
                oTran.Commit()
            End Using
        End Sub

        ''' <summary>sCheckSql 查到记录则执行 sFoundSql, 否则执行 sNotFoundSql; 空语句不执行.</summary>
        Public Sub CheckAndRun(ByVal sCheckSql As String, ByVal sFoundSql As String, ByVal sNotFoundSql As String)
            Dim bFound As Boolean
            ' Only whether a first row exists matters; the reader is closed before the follow-up
            ' statement runs on the same connection.
            Using oCmd As DbCommand = Cmd(sCheckSql), oRead As DbDataReader = oCmd.ExecuteReader()
                bFound = oRead.Read()
            End Using
            Dim sRun As String = If(bFound, sFoundSql, sNotFoundSql)
            ' A Nothing or blank follow-up statement is skipped.
            If sRun IsNot Nothing AndAlso sRun.Trim <> "" Then RunOneOne(sRun, "V")
        End Sub

        Public Function CheckTableExist(ByVal sTableName As String) As Boolean
            ' The table name is passed as @p0 instead of being joined into the text; on SQLite,
            ' collate nocase makes the name match ignore case.
            If _meType = DbType.MySql Then Return Scalar(Conn(), "select count(*) from information_schema.tables where table_schema=database() and table_name=@p0", sTableName) > 0
            Return Scalar(Conn(), "select count(*) from sqlite_master where type='table' and name=@p0 collate nocase", sTableName) > 0
        End Function

        ''' <summary>按原样执行的计数查询(不翻译), 值为 @p0, @p1...</summary>
        Private Shared Function Scalar(ByVal oDb As DbConnection, ByVal sSql As String, ByVal ParamArray oPara() As Object) As Long
            Using oCmd As DbCommand = oDb.CreateCommand()
                oCmd.CommandText = sSql
                AddParas(oCmd, oPara)
                ' The query must return a number, so only count-style queries belong here.
                Return Convert.ToInt64(oCmd.ExecuteScalar())
            End Using
        End Function

        ''' <summary>修复: 整理当前文件(VACUUM). 文件不存在时不做.</summary>
        Public Sub Compact_MDB()
            ' Without this check, the query would go through Conn and create an empty database
            ' built from the structure files. For MySql the full path is not a local file, so the
            ' method returns at once.
            If Not File.Exists(DatabaseFullPath) Then Exit Sub
            RunOneOne("vacuum", "V")
        End Sub

        ''' <summary>强力修复: 把当前文件重写到新文件(VACUUM INTO)再换回原名. 文件不存在时不做.</summary>
        Public Sub Compact_Big()
            Dim sFile As String = DatabaseFullPath
            If Not File.Exists(sFile) Then Exit Sub
            ' A leftover .new file is removed first, because SQLite refuses to VACUUM INTO an
            ' existing file.
            Dim sNew As String = sFile & ".new"
            If File.Exists(sNew) Then File.Delete(sNew)
            ' Quotes in the path are doubled so it stays a valid SQL string literal.
            RunOneOne("vacuum into '" & Replace(sNew, "'", "''") & "'", "V")
            ' The connection is closed first so it no longer holds the file while it is deleted
            ' and replaced; the next query reopens the rewritten file.
            Close()
            File.Delete(sFile)
            File.Move(sNew, sFile)
        End Sub

        ''' <summary>检查当前文件的数据是否完好(integrity_check), 不完好则强力修复.</summary>
        Public Sub CheckDbHaveDataAndFix()
            ' Any answer other than exactly "ok", such as a list of problems or an empty result,
            ' triggers Compact_Big.
            If RunOneOne("pragma integrity_check", "V") <> "ok" Then Compact_Big()
        End Sub

        ''' <summary>按结构索引建立或补齐营业日销售文件 Xs&lt;Ny&gt;.Mdb.</summary>
        Public Sub SyncMdbXs()
            SyncFile(XsNyFile())
        End Sub

        ''' <summary>按结构索引建立或补齐未上传销售文件 XsShared.Mdb.</summary>
        Public Sub SyncMdbXsShared()
            SyncFile(FixPath(Path.Combine(sXsPath, sXsSharedFile)))
        End Sub

        ''' <summary>AppLite 版登录时调用, 同 SyncMdbXsShared.</summary>
        Public Sub SyncMdbXsShared_Lite()
            SyncMdbXsShared()
        End Sub

        Private Sub SyncFile(ByVal sFile As String)
            ' Opening with bSync True applies the structure files even to an existing file; the
            ' connection is disposed at once and the cached one is left alone.
            OpenDb(sFile, True).Dispose()
        End Sub
    End Class
End Namespace
