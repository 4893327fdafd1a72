Imports System.IO
Imports IAccSqliteInterFace

Namespace VposWcfClass
    ''' <summary>
    ''' 收款机这一边的同步: 收款机和同步服务(MWCFhostService)经同步服务设置目录(WcfSetupPath)的文件交换.
    ''' DataChanged.Ini [Send] canSend=True 告诉同步服务有数据要传; [Reload] 的键(CX Xjcx QuickSale Notify cstTime CxSpGroup)
    ''' 是同步服务更新数据后要求收款机重新载入, 值是提示文字, 载入成功后清空; [Heart] time 是收款机的心跳.
    ''' NoXs.Ini / NoGx.Ini 是暂停传递销售 / 接收更新(FrmStop_Run).
    ''' tmrShowSendXx 在销售界面显示还没有传走的销售(XsShared.Mdb), tmrHeart 每 dataTime 秒跳一次并做要求的载入.
    ''' 销售界面把 ShowBott 和各个 ReLoad 接上.
    ''' </summary>
    Public Class VposWcfClass
        ''' <summary>
        ''' The callback receives the prompt text stored under a [Reload] key. Returning True clears
        ''' that key; returning False leaves it to be tried again on the next heartbeat.
        ''' </summary>
        Public Delegate Function D_ReLoad(ByVal sText As String) As Boolean
        Public Delegate Sub D_ShowBott(ByVal sString As String, ByVal sMode As String)

        ''' <summary>黎明版: 销售直接写服务器数据库, 没有同步服务.</summary>
        Public isLite As Boolean = False
        ''' <summary>数据库维护中: 不读销售文件, 不做载入.</summary>
        Public P_Stop As Boolean = False
        ''' <summary>
        ''' Refreshes the unsent-sales status line every 3 seconds.
        ''' </summary>
        Public WithEvents tmrShowSendXx As New System.Windows.Forms.Timer With {.Interval = 3000}
        ''' <summary>
        ''' The heartbeat defaults to 30 seconds; dataTime reads and changes this interval.
        ''' </summary>
        Public WithEvents tmrHeart As New System.Windows.Forms.Timer With {.Interval = 30000}
        ''' <summary>销售界面的状态条(SaleMain.ShowBott): 文字和方式(NOSEND 暂停传递销售, STOP 暂停接收更新).</summary>
        Public ShowBott As D_ShowBott
        ''' <summary>
        ''' Each delegate pairs with a [Reload] key in tmrHeart_Tick. A delegate left as Nothing
        ''' leaves its key pending.
        ''' </summary>
        Public ReLoadCX, ReLoadXjcx, ReLoadQuickSale, ReLoadNotify, ReLoadcstTime, ReloadCxSpGroup As D_ReLoad
        ''' <summary>收款机参数(Para.ini), 给出同步服务的目录.</summary>
        Public ReadOnly Para As New ParaInfoClass.ParaInfo
        ''' <summary>
        ''' Line count of the sale just settled. While it is 0 the "上单" part is left out of the
        ''' status text.
        ''' </summary>
        Private nLastCount As Integer = 0

        ''' <summary>同步间隔(秒), 即心跳的间隔.</summary>
        Public Property dataTime As Integer
            Get
                ' Converts milliseconds to seconds, e.g. 30000 gives 30.
                Return tmrHeart.Interval \ 1000
            End Get
            Set(ByVal value As Integer)
                ' Values below 1 are raised to 1, so the interval is never zero: 0 gives 1000 ms,
                ' and 5 gives 5000 ms.
                tmrHeart.Interval = Math.Max(value, 1) * 1000
            End Set
        End Property

        Private ReadOnly Property DataChangedFile As String
            Get
                Return Path.Combine(Para.WcfSetupPath, "DataChanged.Ini")
            End Get
        End Property

        ''' <summary>有数据要传给总部.</summary>
        Public Sub setCanSend()
            ' The Lite edition writes sales straight to the server, so there is no send flag to
            ' raise.
            If isLite Then Exit Sub
            smartOneLight.Tools.WIni(DataChangedFile, "Send", "canSend", "True")
        End Sub

        ''' <summary>刚结账的销售的商品行数, 马上显示在状态条上.</summary>
        Public Sub WriteCount(ByVal n As Integer)
            nLastCount = n
            ' Refreshes the status line now instead of waiting up to 3 seconds. The handler does
            ' not use sender or e, so passing Nothing is harmless.
            tmrShowSendXx_Tick(Nothing, Nothing)
        End Sub

        Private Sub tmrShowSendXx_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrShowSendXx.Tick
            ' With no status delegate attached, nothing is read, so no database is opened.
            If isLite OrElse P_Stop OrElse ShowBott Is Nothing Then Exit Sub
            Try
                ' For example, 2 unsent sales and nLastCount 5 give "未传销售:2单 上单5件".
                Dim sText As String = "未传销售:" & UnsentCount() & "单" & If(nLastCount > 0, " 上单" & nLastCount & "件", "")
                Dim sMode As String = ""
                If Marked("NoGx") Then
                    sText = "停止接收更新! " & sText
                    sMode = "STOP"
                End If
                ' NoXs is checked after NoGx. When both markers exist, its prefix ends up first
                ' and the mode ends as NOSEND.
                If Marked("NoXs") Then
                    sText = "停止传递销售! " & sText
                    sMode = "NOSEND"
                End If
                ShowBott(sText, sMode)
            Catch ex As Exception
                smartOneLight.Tools.WriteError(ex, "tmrShowSendXx")
            End Try
        End Sub

        Private Function Marked(ByVal sName As String) As Boolean
            ' Either the .Ini or the .txt file in WcfSetupPath counts as the marker; the file's
            ' content is never read.
            Return File.Exists(Path.Combine(Para.WcfSetupPath, sName & ".Ini")) OrElse File.Exists(Path.Combine(Para.WcfSetupPath, sName & ".txt"))
        End Function

        ''' <summary>XsShared.Mdb 中的销售单数(不同的日期+流水号), 同收款员报表不算收款员登录标记 CHG_SKY 和充值行 Bccard.</summary>
        Private Function UnsentCount() As Integer
            ' Without the sales file the count is 0 and no database is opened.
            If Not File.Exists(Path.Combine(Para.XsDataPath, "XsShared.Mdb")) Then Return 0
            Dim oDb As New DbFactory.DbFactory(DbFactory.DbFactory.DbType.Access)
            Try
                oDb.MakeOtherPath(Para.WcfDpath, "AccData.Mdb", Para.XsDataPath, "")
                oDb.SetMode(E_SetMode.XsShared)
                ' Counts distinct (ny, lsh) pairs, which is one per sale. Rows whose spno is
                ' CHG_SKY or Bccard, passed as @p0 and @p1, are left out.
                Return CInt(oDb.GetDataTable("select count(*) from (select distinct ny,lsh from xs where spno not in (@p0,@p1))", "xs", "CHG_SKY", "Bccard").Rows(0)(0))
            Finally
                ' The connection is closed even when the query throws. The exception then reaches
                ' the Try in the tick handler.
                oDb.Close()
            End Try
        End Function

        Private Sub tmrHeart_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrHeart.Tick
            If isLite OrElse P_Stop Then Exit Sub
            Try
                ' The heartbeat time is written before the reload checks, so it advances even if a
                ' reload throws.
                smartOneLight.Tools.WIni(DataChangedFile, "Heart", "time", Format(Now, "yyyy-MM-dd HH:mm:ss"))
                ' The map is rebuilt on every tick, so delegates assigned after construction are
                ' picked up.
                Dim oList As New Dictionary(Of String, D_ReLoad) From {{"CX", ReLoadCX}, {"Xjcx", ReLoadXjcx}, {"QuickSale", ReLoadQuickSale},
                    {"Notify", ReLoadNotify}, {"cstTime", ReLoadcstTime}, {"CxSpGroup", ReloadCxSpGroup}}
                For Each o In oList
                    Dim sText As String = smartOneLight.Tools.RIni(DataChangedFile, "Reload", o.Key, "")
                    ' A key is cleared only when its text is non-empty, a delegate is attached and
                    ' the delegate returns True. A failed reload is retried on the next tick.
                    If sText <> "" AndAlso o.Value IsNot Nothing AndAlso o.Value(sText) Then smartOneLight.Tools.WIni(DataChangedFile, "Reload", o.Key, "")
                Next
            Catch ex As Exception
                ' Errors are logged; the timer keeps running.
                smartOneLight.Tools.WriteError(ex, "tmrHeart")
            End Try
        End Sub
    End Class
End Namespace
