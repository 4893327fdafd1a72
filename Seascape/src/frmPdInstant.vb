''' <summary>
''' A stocktaking entry form: on load it opens a long-lived remote connection, loads rows already
''' recorded for the `_Ny` value, station and `Skjno` into `dDataTable`, binds that table to dg, and
''' shows money totals. The user types a quantity into `labm` and presses the `slKey` shortcut to
''' store it in `_Sl`. The user then types an item code and presses Enter. `SetPd` sends the code
''' and quantity to the server and appends the reply as a new row, after which `JsTotal` recomputes
''' the totals. The connection is rebuilt on each load and released on close.
''' </summary>
Public Class frmPdInstant
    Private _ShowSpxx As Boolean = False
    Private _Sl As Decimal = -1 '数量
   
    Private slKey As System.Windows.Forms.Keys = Keys.None '设置数量的快捷键
    Private LongTerm As GetWcfDataSet.AccWcfData = Nothing '长连接对象
    Private dDataTable As DataTable '全部数据集
    Public _Ny As String = "" '用来判断开柜还是锁柜的回传参数
    ''' <summary>
    ''' Every key passes through here before the focused control sees it. Escape, the quantity
    ''' shortcut, the arrow keys and Enter trigger actions, focus is returned to `labm`, and the
    ''' base call still lets the key reach its control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        labm.Visible = True

        ' This merges the held modifiers into `keyData` before the `KeyCode` comparisons.
        Dim oe As New KeyEventArgs(keyData Or Control.ModifierKeys)

        If oe.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If oe.KeyCode = slKey Then
            SetPdSl()
        End If

        If oe.KeyCode = Keys.Up Then
            If Not Me.ActiveControl Is dg Then
                MoveUp()
            End If
        End If

        If oe.KeyCode = Keys.Down Then
            If Not Me.ActiveControl Is dg Then
                Movedown()
            End If
        End If

        If oe.KeyCode = Keys.Enter Then
            SetPd()
        End If

        If labm.Focused = False Then
            labm.Focus()
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
    Private Sub ClearSpxx()
        labmc.Text = ""
        labspgg.Text = ""
        labdw.Text = ""
        labfl.Text = ""
        labmrcs.Text = ""
        labtm.Text = ""
        labjhj.Text = ""
        lablsj.Text = ""
    End Sub
    ''' <summary>
    ''' `_Sl` is -1 until `SetPdSl` succeeds, so pressing Enter without a stored quantity only shows
    ''' a message.
    ''' </summary>
    Private Sub SetPd()
        labSl.ForeColor = Drawing.Color.White
        If _Sl < 0 Then
            labSl.ForeColor = Drawing.Color.Red
            ShowXx("无数量!")
            labm.Focus()
            labm.SelectAll()
            Exit Sub
        End If
        Dim bteb() As Byte
        Dim dTab As DataTable
        Try
            bteb = LongTerm.GetPdInstSpxx(PublicDim.PPara.Spnolen.Value, PublicDim.PPara.Ifbc.Value, labm.Text.Trim, _Ny, "S", PublicDim.PPara.Scno.Value, PublicDim.PPara.Skjno.Value, PublicDim.CurrentSky.SkyId, _Sl)
            ' A one-byte reply is a status code rather than data. "N" means the item is unknown
            ' and "K" means the server refuses entry. Any other single byte goes on to unzipping.
            If bteb.Length = 1 Then
                If System.Text.Encoding.Default.GetString(bteb) = "N" Then
                    MsgBox("没有找到这个商品!!")
                    Exit Sub
                End If
                If System.Text.Encoding.Default.GetString(bteb) = "K" Then
                    MsgBox("服务器没有允许您现在进行试点实盘!请与公司联系!!!")
                    Exit Sub
                End If
            End If
            dTab = Tools.UnZipDataTableByBytes(bteb)
            ' The unzipped reply is a name/value table. A table named WSH reports unaudited data
            ' for the item, and in that case no row is added.
            If UCase(dTab.TableName) = "WSH" Then
                MsgBox("这个商品可能存在【未审核】的数据->【" & GetTableValue(dTab, "WshSl").ToString & "】")
                Exit Sub
            End If

            SetRowValue(dTab)
            ' This moves the current cell to the row just appended, which also triggers `Showmx`
            ' through `CellEnter`.
            dg.CurrentCell = dg.Item(dg.CurrentCell.ColumnIndex, dg.RowCount - 1)
            ' The quantity is reset after each accepted item, so every item needs a new quantity
            ' entry.
            _Sl = -1
            labSl.Text = "无数量"
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' The code entry is cleared whether the call succeeded, was refused or threw.
            labm.Text = ""
        End Try

    End Sub

    ''' <summary>
    ''' This builds a row shaped like `dDataTable` by looking up each column name in the name/value
    ''' reply; columns with no matching name keep their defaults.
    ''' </summary>
    Private Sub SetRowValue(dTab As DataTable)
        Dim dRow As DataRow = dDataTable.NewRow
        Dim obj As Object = Nothing
        For Each Dc As DataColumn In dRow.Table.Columns
            obj = GetTableValue(dTab, Dc.ColumnName)
            If Not obj Is Nothing Then
                Select Case UCase(Dc.ColumnName) '对应表和DataGrid中的名称
                    ' The reply's `Bz` value is written to `Tm`, and `Bz` itself is set to "S"
                    ' afterwards.
                    Case "BZ" '备注改为条码TM
                        dRow("Tm") = obj
                    Case Else

                        dRow(Dc.ColumnName) = obj
                End Select
            End If
        Next
        '补充未传来的数据值!!
        dRow("Ny") = _Ny
        dRow("Bz") = "S"
        dRow("SKJ") = PublicDim.PPara.Skjno.Value
        dRow("pdsl") = _Sl '数量
        ' The difference is counted minus book quantity. For example, `pdsl` 5 and `dssl` 8 give
        ' `sysl` -3.
        dRow("sysl") = dRow("pdsl") - dRow("dssl")
        dDataTable.Rows.Add(dRow)
        dDataTable.AcceptChanges()
        '计算
        JsTotal()
    End Sub
    ''' <summary>
    ''' The first row whose `name` equals `sName` supplies its `value`, and `Nothing` signals that
    ''' no row matched.
    ''' </summary>
    Private Function GetTableValue(dTab As DataTable, sName As String) As Object
        Dim Rs() As DataRow = dTab.Select(" name='" & sName & "'")
        If Rs.Length > 0 Then
            Return Rs(0)("value")
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' This takes the quantity from the same `labm` box later used for the item code, so the two
    ''' entries must be made one after the other.
    ''' </summary>
    Private Sub SetPdSl()
        labSl.ForeColor = Drawing.Color.White
        If Not IsNumeric(labm.Text) Then
            labSl.ForeColor = Drawing.Color.Red
            ShowXx("数量错误!!")
            labm.Focus()
            labm.SelectAll()
            Exit Sub
        End If
        ' IsNumeric has passed, so CDec reads the whole entry. A negative entry is stored but then
        ' refused by SetPd.
        _Sl = CDec(labm.Text)
        labSl.Text = labm.Text & " X "
        labm.Text = ""
    End Sub
    Private Sub ShowXx(sstring As String)
        labSl.Text = sstring
    End Sub
    ''' <summary>
    ''' 是否显示商品信息
    ''' </summary>
    Public Property ShowSpxx() As Boolean
        Get
            Return _ShowSpxx
        End Get
        Set(ByVal Value As Boolean)
            _ShowSpxx = Value
        End Set
    End Property
    ''' <summary>
    ''' The connection must be created first because the query and the following `SetPd` calls go
    ''' through `LongTerm`.
    ''' </summary>
    Private Sub LoadData()
        CreateWcfLongTerm()
        If LongTerm Is Nothing Then
            MsgBox("远程连接无法建立不能使用此功能!!")
            Exit Sub
        End If
        Try
            Dim ssql As String
            ssql = "SELECT Ny,bz,skj,spno,tm,longmc,spgg,dw,flno,flno2,gz,mrcs,jhj,lsj,dssl, pdsl,sysl FROM pdinst where ny={0} and bz={1} and no1={2} and skj={3} order by ny,ctime"
            ' Single quotes inside each string value are doubled so that the value stays within
            ' its SQL literal.
            ssql = String.Format(ssql, "'" & Replace(_Ny, "'", "''") & "'", "'S'", "'" & Replace(PublicDim.PPara.Scno.Value, "'", "''") & "'", "'" & Replace(PublicDim.PPara.Skjno.Value, "'", "''") & "'")
            Dim obt() As Byte = LongTerm.GetDataTableByBytes(ssql)
            ''转换为DataTable
            dDataTable = Tools.UnZipDataTableByBytes(obt)
            dg.DataSource = Nothing
            ' Turning off `AutoGenerateColumns` keeps the columns defined on dg instead of adding
            ' one for every field in the query.
            dg.AutoGenerateColumns = False
            dg.DataSource = dDataTable
            '计算
            JsTotal()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' This sums `lsj` times `pdsl`, `Dssl` and `Sysl` across every row. For example, `lsj` 2.50
    ''' with `pdsl` 4 adds 10.00 to the counted total.
    ''' </summary>
    Private Sub JsTotal()
        Dim cje As Decimal = 0
        Dim zmje As Decimal = 0
        Dim syje As Decimal = 0
        cje = Aggregate P In dDataTable Into Sum(CDec(P("lsj") * P("pdsl")))
        zmje = Aggregate P In dDataTable Into Sum(CDec(P("lsj") * P("Dssl")))
        syje = Aggregate P In dDataTable Into Sum(CDec(P("lsj") * P("Sysl")))
        ' The format string gives at least one integer digit and exactly two decimals.
        labPdje.Text = "盘点:" & Format(cje, "######0.00")
        labzmje.Text = "帐面:" & Format(zmje, "######0.00")
        labsyje.Text = "损益:" & Format(syje, "######0.00")
    End Sub
    ''' <summary>
    ''' Arrow keys reach this only when dg does not have focus. The move stops at the first row.
    ''' </summary>
    Private Sub MoveUp()
        If dg.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim Row As Integer = dg.CurrentCell.RowIndex
        If Row > 0 Then
            dg.CurrentCell = dg.Item(dg.CurrentCell.ColumnIndex, dg.CurrentCell.RowIndex - 1)
        End If
    End Sub
    Private Sub Movedown()
        If dg.CurrentCell Is Nothing Then
            Exit Sub
        End If
        Dim Row As Integer = dg.CurrentCell.RowIndex

        ' The move stops at the last row.
        If Row < (dg.RowCount - 1) Then
            dg.CurrentCell = dg.Item(dg.CurrentCell.ColumnIndex, dg.CurrentCell.RowIndex + 1)
        End If
    End Sub
    ''' <summary>
    ''' Closing the form releases the long connection through `CloseClient`.
    ''' </summary>
    Private Sub frmPdInstant_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        CloseClient()
    End Sub

    Private Sub frmPdInstant_Load(sender As Object, e As EventArgs) Handles Me.Load
        Initdata()
        LoadData()
    End Sub
    Private Sub Initdata()
        '载入数量快捷键
        slKey = PublicDim.Kproc.GetItemById("XSBZ").Key
        '消除商品信息
        ClearSpxx()
        ' Pumping messages lets the cleared labels and the keypad paint before `LoadData` blocks
        ' on the network.
        Application.DoEvents()
        ShowSoftKey()
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' This embeds an `XsUi.frmQuickSl` form as a child control filling `pKey` and points it at
    ''' `labm`.
    ''' </summary>
    Private Sub ShowSoftKey()
        Dim Fp As New XsUi.frmQuickSl
        Fp.SetText("")
        Fp.TopLevel = False
        Fp.TopMost = False
        '传送控件
        Fp.SetObject(labm)
        Fp.Kpro = PublicDim.Kproc
        pKey.Controls.Add(Fp)
        Fp.Dock = DockStyle.Fill
        Fp.SetPSet(False)
        Fp.SetGnVisible(False)
        Fp.Height = Fp.Height - 100
        Fp.Show()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles buttQuit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' On any failure `LongTerm` ends up as `Nothing`, which `LoadData` checks for.
    ''' </summary>
    Private Sub CreateWcfLongTerm()
        Dim retstr As String = ""
        Dim frmx As Running = New Running
        ' An empty `_Ny` exits before anything is created, so `LoadData` then reports that no
        ' connection exists.
        If _Ny.Trim = "" Then
            MsgBox("日期不正确!!")
            Exit Sub
        End If
        Try
            frmx.sm.Text = "正在创建一个跳跃式长连接"
            frmx.Show()
            Application.DoEvents()
            '先关闭WCF服务
            CloseClient()
            ''创建长连接
            LongTerm = New GetWcfDataSet.AccWcfData(PublicDim.PPara.WcfSetupFile, GetWcfDataSet.AccWcfData.SendMode.LongWcf) '长连接
            retstr = LongTerm.CreateLongWcfConnection()
            frmx.sm.Text = "正在返回服务器数据..."
            Application.DoEvents()
            ' Only the reply "Y" counts as a working connection; any other text is shown to the
            ' user.
            If Not retstr = "Y" Then
                MsgBox("连接企业服务器错误!!!" & vbCrLf & retstr)
                If Not LongTerm Is Nothing Then
                    LongTerm.Dispose()
                    LongTerm = Nothing
                End If
                Exit Sub
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
            If Not LongTerm Is Nothing Then
                LongTerm.Dispose()
                LongTerm = Nothing
            End If
        Finally
            If Not frmx Is Nothing Then
                ' The progress window is disposed on every path, including errors.
                frmx.Dispose()
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Setting `LongTerm` to `Nothing` makes repeated calls do nothing, since this runs both before
    ''' reconnecting and on form close.
    ''' </summary>
    Public Sub CloseClient()
        If Not LongTerm Is Nothing Then
            LongTerm.KillLongWcfConnection()
            LongTerm.CloseClient()
            LongTerm.Dispose()
            LongTerm = Nothing
        End If
    End Sub

  

    Private Sub dg_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dg.CellEnter
        Showmx()
    End Sub

    Private Sub dg_Click(sender As Object, e As EventArgs) Handles dg.Click
       
    End Sub

    Private Sub dg_SelectionChanged(sender As Object, e As EventArgs) Handles dg.SelectionChanged
        
    End Sub
    Private Sub Showmx()
        If dg.RowCount <= 0 Then
            ClearSpxx()
            Exit Sub
        End If
        Try
            Dim Prow As System.Data.DataRow
            ' `DataBoundItem` is read late-bound, and its `row` gives the `DataRow` behind the
            ' current grid row. The `Catch` block shows any error from this lookup or from the
            ' column reads as a message.
            Prow = dg.CurrentRow.DataBoundItem.row

            labmc.Text = "名称:" & "【" & Prow("spno").ToString & "】" & Prow("longmc").ToString
            labspgg.Text = "规格:" & Prow("spgg").ToString
            labdw.Text = "单位:" & Prow("dw").ToString
            labfl.Text = "分类:" & Prow("flno").ToString
            labmrcs.Text = "厂家:" & Prow("mrcs").ToString
            labtm.Text = "条码:" & Prow("tm").ToString
            labjhj.Text = "进价:" & Prow("jhj").ToString
            lablsj.Text = "售价:" & Prow("lsj").ToString
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
