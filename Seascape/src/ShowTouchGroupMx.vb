''' <summary>
''' Lets the user lay out the members of one sales group as touch buttons, arranged in pages. On
''' load it reads the group's rows. Any row without a "PP--SS" page and slot code gets the first
''' free one, and the matching UPDATE statements are run together. Then one page entry is created
''' for each page number from 00 up to the highest page used. Picking a page fills the touch panel
''' with that page's slots. The panel's add, change and delete events open an editor or confirm a
''' delete, then write to spgroupmx filtered by the parent group id and GroupBz.
''' </summary>
Public Class ShowTouchGroupMx

  Public dSpTab As DataTable
  Dim dGroupMxTab As DataTable
  Dim dRunTable As DataTable
  Private _oParentNode As TreeNode '组的父节点
  ''' <summary>
  ''' Value matched against the ParentBz column in every query here, so only rows of this kind of
  ''' parent are read or changed.
  ''' </summary>
  Public GroupBz As String = "@SALEGROUP"

  Public Property oParentNode As TreeNode
    Get
      Return Me._oParentNode
    End Get
    Set(value As TreeNode)
      Me._oParentNode = value
    End Set
  End Property

  ''' <summary>
  ''' Casts the parent node's Tag, so oParentNode must be set to a node whose Tag is a SpGroupInfo
  ''' before Load runs InitData.
  ''' </summary>
  Public ReadOnly Property ospGroup As SpGroupInfo
    Get
      Return CType(Me._oParentNode.Tag, SpGroupInfo)
    End Get
  End Property

  '转义 SQL 字符串中的单引号
  Private Function SqlStr(ByVal value As Object) As String
    Return Convert.ToString(value).Replace("'", "''")
  End Function

  '把数值转换为 SQL 数字文本
  Private Function SqlNum(ByVal value As Object) As String
    ' Parses and formats with the invariant culture and the round-trip "R" format, so the SQL
    ' always gets a period as the decimal separator whatever the machine's locale.
    Return Convert.ToDouble(value, System.Globalization.CultureInfo.InvariantCulture).ToString("R", System.Globalization.CultureInfo.InvariantCulture)
  End Function

  Private Sub p_Page_SizeChanged(sender As Object, e As System.EventArgs) Handles p_Page.SizeChanged
    ' Centers the touch panel inside p_Page each time p_Page is resized.
    Me.TouchPage.Left = CInt((Me.p_Page.Width - Me.TouchPage.Width) / 2)
    Me.TouchPage.Top = CInt((Me.p_Page.Height - Me.TouchPage.Height) / 2)
  End Sub

  Private Sub butt_AddPage_Click(sender As System.Object, e As System.EventArgs) Handles butt_AddPage.Click
    Dim oPage As New PageItem '页面对象
    ' Uses the current item count as the new page number, so with pages 0 to 2 shown the new page
    ' gets index 3.
    oPage.PageIndex = Me.IG.Items.Count
    Me.IG.Additem(oPage)
  End Sub

  Private Sub InitData()
    ' Collects UPDATE statements queued by showPageOne so they can be run as one batch after the
    ' rows are placed.
    Me.dRunTable = New DataTable
    Me.dRunTable.Columns.Add("RunSql", GetType(String))

    Dim mrun As New smartOneLight.running
    Dim sSql As String = ""

    Try
      mrun.Text = "正在得到【" + Me.ospGroup.id.value + "】的数据..."
      mrun.Show()
      Application.DoEvents()

      ' The Access branch uses ifnull and the other branch uses isnull, so a missing RowIndex
      ' comes back as an empty string in both cases.
      If myDbType = DbFactory.DbFactory.DbType.Access Then
        sSql = "Select spgroupmx.id,SpgroupMx.spno,Zsp0.Longmc,ifnull(spgroupmx.RowIndex,'') as RowIndex" +
                " From SpGroupMx,Zsp0 Where zsp0.spno=SpGroupMx.spno And ParentBz='" & SqlStr(Me.GroupBz) & "' And ParentId='" & SqlStr(Me.ospGroup.id.value) & "' Order by rowIndex ,Zsp0.Spno"
      Else
        sSql = "Select spgroupmx.id,SpgroupMx.spno,Zsp0.Longmc,isnull(spgroupmx.RowIndex,'') as RowIndex" +
                " From SpGroupMx,Zsp0 Where zsp0.spno=SpGroupMx.spno And ParentBz='" & SqlStr(Me.GroupBz) & "' And ParentId='" & SqlStr(Me.ospGroup.id.value) & "' Order by rowIndex ,Zsp0.Spno"
      End If

      Me.dGroupMxTab = Acc.GetDataTable(sSql, "Table")

      '分配到页
      Me.showPageOne(Me.dGroupMxTab)
      Me.PageFz(Me.dGroupMxTab)
      If Me.dRunTable.Rows.Count > 0 Then '要更新数据
        mrun.Text = "发现有老版本的数据,现在正在设置位置...."
        Application.DoEvents()

        Try
          Acc.RunSqlMore(Me.dRunTable)
          ' The queue is cleared only after the batch succeeds. If the batch fails, the error is
          ' shown and the statements stay in the table.
          Me.dRunTable.Rows.Clear()

        Catch ex As Exception
          smartOneLight.Tools.ShowErr(ex, "")
        End Try
      End If
      Me.dGroupMxTab.Dispose()

    Catch ex As Exception
      smartOneLight.Tools.ShowErr(ex, "")
    Finally
      mrun.Dispose()
    End Try
  End Sub

  Private Sub showPageOne(ByVal dTab As DataTable)
    Dim sRowIndex As String
    Dim sNewRowIndex As String = ""
    Dim sSql As String
    For Each dr As DataRow In dTab.Rows
      '1、检查行列位置是否有错误
      sRowIndex = CStr(dr("RowIndex"))
      ' A value without "--" (an empty string or an older format) counts as unplaced, and the row
      ' gets a new position.
      If Not sRowIndex.Contains("--") Then
        ' Passes the whole table, including rows already moved earlier in this loop, so two
        ' unplaced rows never get the same free slot.
        sNewRowIndex = Me.checkRowIndexInTable(dTab)
        sSql = "update spGroupMx set RowIndex='" + sNewRowIndex +
                  "' where  Parentid='" & SqlStr(Me.ospGroup.id.value) &
                  "' and Parentbz='" & SqlStr(Me.GroupBz) & "' and Id='" & SqlStr(dr("ID")) & "'"
        Me.dRunTable.Rows.Add(sSql)
        '给表格赋值
        If Not sNewRowIndex = "" Then
          ' Writing the new code back into the row marks that slot as taken for the next search.
          dr("rowIndex") = sNewRowIndex
        End If
      End If
    Next

    dTab.AcceptChanges()
    Me.dRunTable.AcceptChanges()
  End Sub

  '添加到页上
  Private Sub PageFz(ByVal dTab As DataTable)
    If dTab.Rows.Count <= 0 Then Return
    Dim sMaxIndex As String = ""
    ' The maximum is a string comparison, and the page number comes first in the code, so the
    ' largest value holds the highest page. For example, "02--05" beats "01--09".
    sMaxIndex = dTab.Compute("max(rowindex)", "").ToString()
    If Not sMaxIndex.Contains("--") Then
      sMaxIndex = "00"
    Else 
      ' Keeps the first two characters, the page number. "02--05" gives "02", so pages 0, 1 and 2
      ' are created.
      sMaxIndex = Mid(sMaxIndex, 1, 2)
    End If
    If sMaxIndex.Trim = "" Then sMaxIndex = "00"

    Dim maxPage As Integer = CInt(Val(sMaxIndex))
    Dim newIndex As String
    Dim nn As Integer
    Dim oPage As PageItem
    For nn = 0 To maxPage
      newIndex = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(nn.ToString, "0", 2)
      oPage = New PageItem
      oPage.PageIndex = nn
      Me.IG.Additem(oPage)
    Next
  End Sub

  '得到一个没有的值
  Private Function checkRowIndexInTable(ByVal dTab As DataTable) As String
    ' Searches page by page, 00 to 99, and within each page slot by slot up to TouchPage.maxCount
    ' - 1. It returns the first "PP--SS" code no row uses, or an empty string if all are taken.
    Dim sNewTop As String = "00"
    Dim sNewLeft As String = "00"
    Dim drFind() As DataRow
    For i As Integer = 0 To 99
      sNewTop = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(i.ToString, "0", 2)
      For j As Integer = 0 To Me.TouchPage.maxCount - 1
        sNewLeft = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(j.ToString, "0", 2)
        drFind = dTab.Select("RowIndex='" + sNewTop + "--" + sNewLeft + "'")
        If drFind.Length <= 0 Then
          Return sNewTop + "--" + sNewLeft
        End If
      Next
    Next
    Return ""
  End Function

  Private Sub ShowTouchGroup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    Me.InitData()
  End Sub

  Private Sub IG_ItemAfterSelected(oldSender As Object, sender As Object) Handles IG.ItemAfterSelected
    If sender Is Nothing Then
      Return
    End If
    Me.TouchPage.Visible = True
    Me.ShowItems(CType(sender, PageItem).PageIndex)
  End Sub

  Private Sub ShowItems(ByVal nPageIndex As Integer)
    ' Pads the page number to two digits so it can be compared with the first two characters of
    ' RowIndex. For example, page 3 becomes "03".
    Dim sPageIndex As String = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(nPageIndex.ToString, "0", 2)
    Dim nn As Integer = 0
    Dim rowIndex As Integer = 0
    Dim sSql As String = ""
    '先清空数据
    Me.TouchPage.ClearData()
    If myDbType = DbFactory.DbFactory.DbType.Access Then
      sSql = "Select spgroupmx.id,SpgroupMx.spno,Zsp0.Longmc,ifnull(spgroupmx.RowIndex,'') as RowIndex,ifnull(spgroupmx.other1,'') as other1,zsp0.lsj as jg" +
              " From SpGroupMx,Zsp0 Where zsp0.spno=SpGroupMx.spno And  ParentId='" & SqlStr(Me.ospGroup.id.value) & "' And ParentBz='" & SqlStr(Me.GroupBz) & "' and substr(RowIndex, 1, 2)='" + sPageIndex + "' " +
              " Order by rowIndex ,Zsp0.Spno"
    Else 
      sSql = "Select spgroupmx.id,SpgroupMx.spno,Zsp0.Longmc,isnull(spgroupmx.RowIndex,'') as RowIndex,isnull(spgroupmx.other1,'') as other1,zsp0.lsj as jg" +
              " From SpGroupMx,Zsp0 Where zsp0.spno=SpGroupMx.spno And  ParentId='" & SqlStr(Me.ospGroup.id.value) & "' And ParentBz='" & SqlStr(Me.GroupBz) & "' and substring(RowIndex, 1, 2)='" + sPageIndex + "' " +
              " Order by rowIndex ,Zsp0.Spno"
    End If

    Dim mrun As New smartOneLight.running

    Try
      mrun.Text = "得到本页分组项目..."
      mrun.Show()
      Application.DoEvents()

      Dim dTab As DataTable
      dTab = Acc.GetDataTable(sSql, "Table")
      For Each dr As DataRow In dTab.Rows
        ' Characters 5 and 6 of "PP--SS" hold the slot. For "03--07" this is 7, which is used as
        ' the index into dataList.
        rowIndex = CInt(Val(Mid(dr("RowIndex").ToString(), 5, 2)))
        Me.TouchPage.dataList(rowIndex).CovertFromSpGroupMx(dr)
        ' nn counts the rows placed so far. Once maxCount rows have been handled, the loop stops,
        ' even if the page has more rows.
        If nn = Me.TouchPage.maxCount - 1 Then
          Exit For
        End If
        nn += 1
      Next

      ' Pushes the filled dataList entries to the panel's display after every row for this page
      ' has been copied in.
      Me.TouchPage.setBindData()

    Catch ex As Exception
      smartOneLight.Tools.ShowErr(ex, "")
    Finally
      mrun.Dispose()
    End Try
  End Sub

  Private Sub TouchPage_itemAdded(oItem As TouchItem) Handles TouchPage.itemAdded
    Dim oAdd As New frmAddTouchMx
    oAdd.oItem = oItem
    oAdd.dSpTab = dSpTab
    ' Removing the handler first guarantees that SaveClick is attached only once, so one save
    ' never runs twice.
    RemoveHandler oAdd.SaveClick, AddressOf SaveClick
    AddHandler oAdd.SaveClick, AddressOf SaveClick

    oAdd.ShowDialog()
    oAdd.Dispose()
  End Sub

  Private Sub SaveUpdate(ByVal oItem As TouchItem, ByRef dClose As Boolean)
    Dim mrun As New smartOneLight.running
    Try
      mrun.Text = "正在提交修改的数据..."
      mrun.Show()
      Application.DoEvents()

      Dim sSql As String = ""
      sSql = "update spgroupmx set Spno='{0}',jg={1},other1='{2}' " _
             & " where Parentid='" & SqlStr(Me.ospGroup.id.value) & "' and parentbz='" & SqlStr(Me.GroupBz) & "' and id='{3}'"
      ' Text values go through SqlStr, and Other goes through SqlNum because the jg column is
      ' written without quotes.
      sSql = String.Format(sSql, New Object() {SqlStr(oItem.oData.spno), SqlNum(oItem.oData.Other), SqlStr(oItem.oData.colorstring), SqlStr(oItem.oData.Id)})
      Acc.RunSqlIud(sSql)
      ' Refreshes the item's display only after the database write succeeds. If the write fails,
      ' the error is shown and the item is left as it was.
      oItem.setValue()
    Catch ex As Exception
      smartOneLight.Tools.ShowErr(ex, "")
    Finally
      mrun.Dispose()
    End Try
  End Sub

  '插入
  Private Sub SaveInsert(ByVal oItem As TouchItem, ByRef dClose As Boolean)
    Dim mrun As New smartOneLight.running
    Dim sSql, sNewTop, sNewLeft As String

    Try
      mrun.Text = "正在提交数据..."
      mrun.Show()
      Application.DoEvents()

      '现在加入数据
      sNewTop = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(CType(Me.IG.SelectItem, PageItem).PageIndex.ToString, "0", 2)
      sNewTop = sNewTop
      sNewLeft = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(oItem.oData.Index.ToString, "0", 2)
      sSql = "insert into spgroupmx(id,parentid,parentbz,spno,rowindex,jg,onlyid,other1) values ('{0}','{1}','{2}','{3}','{4}',{5},'{6}','{7}')"
      ' The item's Id is stored in both id and onlyid.
      sSql = String.Format(sSql, New Object() {SqlStr(oItem.oData.Id), SqlStr(Me.ospGroup.id.value), SqlStr(Me.GroupBz), SqlStr(oItem.oData.spno),
                                               sNewTop + "--" + sNewLeft, SqlNum(oItem.oData.Other), SqlStr(oItem.oData.Id), SqlStr(oItem.oData.colorstring)})
      Acc.RunSqlIud(sSql)
      oItem.setValue()
    Catch ex As Exception
      smartOneLight.Tools.ShowErr(ex, "")
    Finally
      mrun.Dispose()
    End Try
  End Sub

  Private Sub SaveClick(ByVal sSaveMode As String, ByVal oItem As TouchItem, ByRef dClose As Boolean)
    '1、如果是更新、那就直接更新
    '2、如果是添加的数据、再添加
    If UCase(sSaveMode) = "CHG" Then
      Me.SaveUpdate(oItem, dClose)
    Else
      Me.SaveInsert(oItem, dClose)
    End If
  End Sub

  Private Sub TouchPage_itemChanged(oItem As TouchItem) Handles TouchPage.itemChanged
    Dim oAdd As New frmAddTouchMx
    ' Unlike the add path, this editor is not given dSpTab.
    oAdd.Mode = "CHG"
    oAdd.oItem = oItem

    RemoveHandler oAdd.SaveClick, AddressOf SaveClick
    AddHandler oAdd.SaveClick, AddressOf SaveClick
    oAdd.ShowDialog()
    oAdd.Dispose()
  End Sub

  '删除操作
  Private Sub DeletItem(ByVal oItem As TouchItem)
    Dim sSql As String
    ' If the user answers no, the method returns before anything is deleted.
    If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("是否删除此项目??", "NO", "系统提示") = "N" Then
      Return
    End If
    Dim sid As String
    sid = oItem.oData.Id '需要传ID
    Dim mrun As New smartOneLight.running
    Try
      mrun.Text = "正在删除数据..."
      mrun.Show()
      Application.DoEvents()
      sSql = ""
      sSql = "delete from spgroupmx where Parentid='" & SqlStr(Me.ospGroup.id.value) & "' and Parentbz='" & SqlStr(Me.GroupBz) & "' and id='{0}'"
      sSql = String.Format(sSql, New Object() {SqlStr(oItem.oData.Id)})
      Acc.RunSqlIud(sSql)
      ' The item is cleared and redrawn only after the DELETE succeeds, so a failed delete leaves
      ' the button showing.
      oItem.Clear()
      oItem.setValue()
    Catch ex As Exception
      smartOneLight.Tools.ShowErr(ex, "")
    Finally
      mrun.Dispose()
    End Try
  End Sub

  Private Sub TouchPage_itemDeleted(oItem As TouchItem) Handles TouchPage.itemDeleted
    Me.DeletItem(oItem)
  End Sub
End Class
