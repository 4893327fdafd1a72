' Lists one day's sales from the Xs table, grouped by item and filtered by XsUse.Sc and XsUse.Jqh,
' and lets the user pick an item code. The date in d_Ny, stepped by the two labels through AddDay,
' decides which database LoadData opens. LoadData fills dSpTab and binds its default view to PC,
' and getAllJe then totals the visible rows into lab_Total. Typing in text_Sr filters the grid and
' recomputes the total, and the arrow and page keys move the selection. SelectSpno stores the
' selected row's spno in sSpno and closes with OK.
Imports smartOneLight
Imports smartOneLight.Tools
Public Class frmSeekSale
   
    ''' <summary>
    ''' 选择后的商品代码
    ''' </summary>
    ''' <remarks></remarks>
    Public sSpno As String = ""
    ''' <summary>
    ''' Stays Nothing until a query succeeds, so the filter handler, getAllJe and SelectSpno all
    ''' check it before touching the grid.
    ''' </summary>
    Private dSpTab As DataTable
    Private Sub butt_Quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub

    Private Sub frmQuickSale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Starts with the date from XsUse.Ny and an empty grid, and reads nothing until the search
    ''' button calls LoadData.
    ''' </summary>
    Private Sub frmQuickSale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CB.ObjMe = text_Sr
        d_Ny.Text = XsUse.Ny
        PC.Init(True)
        PC.Filter.FilterFields = "*"
        PC.DataSource = Nothing
    End Sub

    Private AccSeek As DbFactory.DbFactory = New DbFactory.DbFactory(myDbType)
    Private Sub LoadData()
        If meVer = XsClass.XsSetInfo.AppVer.SmartLight Then
            AccSeek._isLite = True
        Else
            AccSeek._isLite = False
        End If
        ' The index file is resolved two folders above the application base folder.
        AccSeek.Stru_Index_File = IO.Path.GetFullPath(System.AppDomain.CurrentDomain.SetupInformation.ApplicationBase + "..\..\Stru_Index\SendXs_Stru_Index.Xml")
        ' Runs before the existence check below, which reads AccSeek.DatabaseFullPath.
        ACC_MakeOhterPathByNy(AccSeek, d_Ny.Text)
        AccSeek.SetMode(IAccSqliteInterFace.E_SetMode.Local)
        ' The missing-file check only runs when not in SmartLight mode nor on the server database. Leaving early keeps the
        ' previous table and total on screen.
        If Not meVer = XsClass.XsSetInfo.AppVer.SmartLight AndAlso myDbType <> DbFactory.DbFactory.DbType.MySql Then
            If Not My.Computer.FileSystem.FileExists(AccSeek.DatabaseFullPath) Then
                Tools.ShowVipFormFix("数据提示", "没有发现此日期的销售..." & d_Ny.Text, "", False)
                Exit Sub
            End If
        End If

        Dim strSql As String = ""
        ' Only the SQLite query uses total(), which gives 0.0 for a group of nulls where sum()
        ' gives NULL. Only the SQLite query groups by the alias bz; the other query groups by tm.
        If myDbType = DbFactory.DbFactory.DbType.Sqlite Then
            strSql = "select spno,longmc,spgg,dw,tm as bz,xsdj,lsj,total(xssl) as xssl,total(zkje) as zkje ,total(xsje) as xsje from Xs where ny='{0}' and sc='{1}' and jqh='{2}' and spno<>'CHG_SKY' group by spno,longmc,spgg,dw, bz,xsdj,lsj order by spno"
        Else
            strSql = "select spno,longmc,spgg,dw,tm as bz,xsdj,lsj,sum(xssl) as xssl,sum(zkje) as zkje ,sum(xsje) as xsje from Xs where ny='{0}' and sc='{1}' and jqh='{2}' and spno<>'CHG_SKY' group by spno,longmc,spgg,dw,tm,xsdj,lsj order by spno"
        End If

        Try
            ' Single quotes are doubled so a value such as O'K becomes O''K inside the SQL
            ' literal.
            strSql = String.Format(strSql, Replace(Me.d_Ny.Text, "'", "''"), Replace(XsUse.Sc, "'", "''"), Replace(XsUse.Jqh, "'", "''"))
            Tools.ShowVipForm("快速查询销售明细", "正在加载数据...", "", False)

            AccSeek.SetMode(IAccSqliteInterFace.E_SetMode.Local)
            Me.dSpTab = AccSeek.GetDataTable(strSql, "Table")
            PC.Init(True)
            PC.Filter.FilterFields = "*"
            PC.DataSource = Me.dSpTab.DefaultView
            PC.MoveRow(0)
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            ' Runs even when the query fails, so the label then totals the previous table, or
            ' shows 0.00 if none was loaded. The call with True pairs with the one before the
            ' query.
            getAllJe()
            Call Tools.ShowVipForm("快速查询销售明细", "正在加载数据...", "", True)
        End Try
    End Sub
    '计算所有的总金额
    Private Sub getAllJe()
        If Me.dSpTab Is Nothing Then
            lab_Total.Text = "销售总计:0.00"
        Else
            Dim mJe As Decimal = 0
            ' Goes over DefaultView, so only rows passing the current filter count: rows of 12.50
            ' and 7.50 show 销售总计:20.00.
            For Each dRow As DataRowView In Me.dSpTab.DefaultView
                mJe += dRow("xsje")
            Next
            lab_Total.Text = "销售总计:" & Format(mJe, "########0.00")
        End If
    End Sub
    Private Sub text_Sr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles text_Sr.KeyDown
        If e.KeyCode = Keys.Up Then
            PC.MovePrev()
            e.Handled = True
        End If
        If e.KeyCode = Keys.Down Then
            PC.MoveNext()
            e.Handled = True
        End If
        If e.KeyCode = Keys.PageUp Then
            PC.MovePrev()
            e.Handled = True
        End If
        If e.KeyCode = Keys.PageDown Then
            PC.MoveNextPage()
            e.Handled = True
        End If
       
    End Sub

    Private Sub text_Sr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles text_Sr.KeyPress

    End Sub
    '选择控件
    Private Sub PC_e_ItemClick(ByVal oControl As GroupPageBrower.GmItem, ByVal oSender As System.Windows.Forms.Control) Handles PC.e_ItemClick

    End Sub

    Private Sub SelectSpno()
        If Me.dSpTab Is Nothing Then
            Return
        End If

        ' With no row selected, the method returns before DialogResult and sSpno are set.
        Dim r As DataRow = PC.getSelectDataRow
        If r Is Nothing Then
            Return
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        sSpno = r.Item("spno").ToString
        Me.Close()
    End Sub

    Private Sub text_Sr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles text_Sr.TextChanged
        If Me.dSpTab Is Nothing Then Return
        ' After filtering, the selection goes back to the first row and the total is recomputed
        ' for the rows that remain.
        PC.FilterString = text_Sr.Text
        PC.MoveRow(0)
        getAllJe()
    End Sub

    Private Sub AddDay(ByVal iDay As Short)
        'd_Ny
        Dim dt As DateTime = Date.Parse(d_Ny.Text)
        ' Month ends roll over, so stepping back one day from the first of a month gives the last
        ' day of the month before.
        dt = dt.AddDays(iDay)
        d_Ny.Text = Format(dt, "yyyy-MM-dd")
    End Sub

    Private Sub butt_Seek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butt_Seek.Click
        Call LoadData()
    End Sub

    ''' <summary>
    ''' MicroLabel2 steps the date forward one day, and MicroLabel1 steps it back one day.
    ''' </summary>
    Private Sub MicroLabel2_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles MicroLabel2.MouseUpOver
        Call AddDay(1)
    End Sub

    Private Sub MicroLabel1_MouseUpOver(ByVal oItem As TouchPro.MicroLabel) Handles MicroLabel1.MouseUpOver
        Call AddDay(-1)
    End Sub
End Class
