' Lets the user edit a sales group's touch-screen layout, which is stored as rows in SpGroupMx:
' page rows (spno 'PAGE') shown in TPP, and item rows shown in TouchPage for the selected page. On
' load, InitData reads the group's page rows into TPP. Selecting a page reloads TouchPage through
' ShowItems and records the page in _PageIndex, which SaveInsert later uses to build a new row's
' RowIndex. Add, change and delete events from either control open a dialog or a confirmation and
' write SQL straight to SpGroupMx, with updates and deletes scoped by ParentId (the group id) and
' ParentBz (GroupBz). oParentNode must be set before the form loads, because ospGroup reads its
' Tag.
Imports smartOneLight

Public Class ShowTouchGroupMx_FL
    ''' <summary>
    ''' Table handed to the add-item dialog as its dSpTab; nothing else here reads it.
    ''' </summary>
    Public dSptab As DataTable
    ''' <summary>
    ''' Page currently shown in TouchPage: 0 before any selection, and -1 after an unused page is
    ''' selected.
    ''' </summary>
    Private _PageIndex As Integer = 0
    Private dGroupMxTab As DataTable
    ''' <summary>
    ''' Batch of SQL statements in a single RunSql column, executed by InitData only when it holds
    ''' rows.
    ''' </summary>
    Private dRunTable As DataTable
    Private _oParentNode As TreeNode

    Public Property oParentNode() As TreeNode
        Get
            Return _oParentNode
        End Get
        Set(ByVal value As TreeNode)
            _oParentNode = value
        End Set
    End Property
    ''' <summary>
    ''' Casts the parent node's Tag to SpGroupInfo; every query here reads its id, so this property
    ''' fails if oParentNode is unset.
    ''' </summary>
    Public ReadOnly Property ospGroup() As SpGroupInfo
        Get
            Return _oParentNode.Tag
        End Get
    End Property
    ''' <summary>
    ''' Written to ParentBz on every row and used as the prefix of page row ids.
    ''' </summary>
    Public GroupBz As String = "@SALEGROUP"

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal by doubling quotes, e.g. O'Neil becomes
    ''' O''Neil; Nothing and DBNull both give an empty string.
    ''' </summary>
    Private Shared Function SqlStr(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return Replace(CStr(value), "'", "''")
    End Function

    Private Sub p_Page_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles p_Page.SizeChanged
        ' The Double result is rounded into the Integer property, e.g. (801 - 400) / 2 = 200.5
        ' rounds to 200.
        TouchPage.Left = (p_Page.Width - TouchPage.Width) / 2
        TouchPage.Top = (p_Page.Height - TouchPage.Height) / 2
    End Sub
    Private Sub butt_AddPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub InitData()
        dRunTable = New DataTable
        dRunTable.Columns.Add("RunSql", GetType(String))

        Dim DataGroup As DataSet = Nothing
        Dim dPageTab As DataTable = Nothing
        Dim oRuning As New running
        Dim sSql As String = ""
        Try
            oRuning.Text = "正在得到【" + ospGroup.id.value + "】的数据..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            ' First result set holds the item rows; the left join keeps rows whose spno has no
            ' Zsp0 match, with a null Longmc.
            sSql += "Select spgroupmx.id,SpgroupMx.spno,Zsp0.Longmc,isnull(spgroupmx.RowIndex,'') as RowIndex,other2 From SpGroupMx " _
                + "left join Zsp0 on (zsp0.spno=SpGroupMx.spno) " _
                + "Where (spgroupmx.spno<>'PAGE') And ParentBz='" + SqlStr(GroupBz) + "' And ParentId='" + SqlStr(ospGroup.id.value) + "' " _
                + "Order by rowIndex ,Zsp0.Spno;"
            ' Second result set holds the page rows, ordered by RowIndex.
            sSql += "Select spgroupmx.id,isnull(spgroupmx.RowIndex,'') as RowIndex,other1,other2,spno From SpGroupMx Where spno='PAGE' and ParentBz='" + SqlStr(GroupBz) + "' And ParentId='" + SqlStr(ospGroup.id.value) + "' Order by rowIndex"

            ' Names are assigned to the result sets in order, so "Group" holds items and "Page"
            ' holds pages; the later lookup of "page" still matches because DataSet table lookup
            ' ignores case when only one name fits.
            DataGroup = PublicDim.Acc.getDataSet(sSql, "Group,Page".Split(","))
            dGroupMxTab = DataGroup.Tables("Group").Copy
            dPageTab = DataGroup.Tables("page").Copy
            PageFz(dPageTab)

            ' Runs only if dRunTable was filled. The rows are cleared after success so the batch
            ' is not run again, and a failure is reported without aborting the load.
            If dRunTable.Rows.Count > 0 Then
                oRuning.Text = "发现有老版本的数据,现在正在设置位置...."
                System.Windows.Forms.Application.DoEvents()
                Try
                    PublicDim.Acc.RunSqlMore(dRunTable)
                    dRunTable.Rows.Clear()
                Catch ex As Exception
                    smartOneLight.Tools.ShowErr(ex)
                End Try
            End If

            dGroupMxTab.Dispose()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            ' The finally block disposes the dataset, the page copy and the progress window even
            ' when loading fails.
            If DataGroup IsNot Nothing Then
                DataGroup.Dispose()
            End If
            If dPageTab IsNot Nothing Then
                dPageTab.Dispose()
            End If
            oRuning.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Page rows store a plain page number in RowIndex (SavePageClick writes Index.ToString), so
    ''' Val maps "3" to slot 3. An empty RowIndex gives 0, so such a row lands in slot 0.
    ''' </summary>
    Private Sub PageFz(ByVal dTab As DataTable)
        Dim dRow As DataRow
        Dim ssql, sCol As String
        If dTab.Rows.Count <= 0 Then
            Exit Sub
        End If
        ssql = ""
        sCol = ""
        Dim iindex As Integer = 0
        For Each dRow In dTab.Rows
            iindex = Val(dRow("RowIndex").ToString)

            TPP.dataList(iindex).CovertFromSpGroupMx_Page(dRow)
        Next dRow
        TPP.setBindData()
    End Sub
    ''' <summary>
    ''' Returns the first "PP--II" key absent from dTab, scanning pages 00 to 99 and, within each,
    ''' positions 0 to maxCount-1. If "00--00" and "00--01" exist, it returns "00--02". It returns
    ''' "" when every slot is taken.
    ''' </summary>
    Private Function checkRowIndexInTable(ByVal dTab As DataTable) As String
        Dim sPageIndex As String = "00"
        Dim sIndex As String = "00"
        For ipageIndex As Integer = 0 To 99
            sPageIndex = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(ipageIndex.ToString, "0", 2)
            For iIndex As Integer = 0 To TouchPage.maxCount - 1
                sIndex = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(iIndex.ToString, "0", 2)
                Dim dRows() As DataRow = dTab.Select("RowIndex='" + sPageIndex + "--" + sIndex + "'")
                If dRows.Length <= 0 Then
                    Return sPageIndex + "--" + sIndex
                End If
            Next
        Next ipageIndex
        Return ""
    End Function

    Private Sub ShowTouchGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitData()
    End Sub
    ''' <summary>
    ''' A null sender means nothing is selected, so the call is ignored. Otherwise the sender must
    ''' be a PageItem.
    ''' </summary>
    Private Sub IG_ItemAfterSelected(ByVal oldSender As Object, ByVal sender As Object)

        If sender Is Nothing Then Exit Sub

        TouchPage.Visible = True
        ShowItems(DirectCast(sender, PageItem).PageIndex)
    End Sub
    Private Sub ShowItems(ByVal nPageIndex As Integer)
        Dim sPageIndex As String = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(nPageIndex.ToString, "0", 2)
        Dim i As Integer = 0
        Dim iIndex As Integer = 0
        Dim sSql As String = ""

        TouchPage.ClearData()
        ' The comma join drops item rows whose spno has no Zsp0 match, unlike the left join in
        ' InitData. The page is matched on the first two characters of RowIndex.
        sSql = "Select spgroupmx.id,SpgroupMx.spno,Zsp0.Longmc,isnull(spgroupmx.RowIndex,'') as RowIndex,isnull(spgroupmx.other1,'') as other1,zsp0.lsj as jg From SpGroupMx,Zsp0 Where zsp0.spno=SpGroupMx.spno And  ParentId='" + SqlStr(ospGroup.id.value) + "' And ParentBz='" + SqlStr(GroupBz) + "' and substring(RowIndex, 1, 2)='" + sPageIndex + "'  Order by rowIndex ,Zsp0.Spno"
        Dim oRuning As New running
        Try
            oRuning.Text = "得到本页分组项目..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            Dim dTab As DataTable = PublicDim.Acc.GetDataTable(sSql, "Table")


            Dim oRow As Object
            For Each oRow In dTab.Rows
                ' Item position is read from characters 5 and 6, so "03--07" gives 7; this depends
                ' on the two-digit page prefix and the "--" separator.
                iIndex = Val(Mid(oRow("RowIndex").ToString, 5, 2))
                TouchPage.dataList(iIndex).CovertFromSpGroupMx(oRow)
                ' Stops after maxCount rows even if the query returns more.
                If i = TouchPage.maxCount - 1 Then Exit For
                i += 1
            Next oRow

            TouchPage.setBindData()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            oRuning.Dispose()
        End Try

    End Sub
    Private Sub TouchPage_itemAdded(ByVal oItem As TouchItem) Handles TouchPage.itemAdded
        Dim frm As New frmAddTouchMx
        frm.Mode = "NEW"

        frm.oItem = oItem
        frm.dSpTab = dSptab
        ' Removing before adding keeps SaveClick subscribed exactly once.
        RemoveHandler frm.SaveClick, AddressOf SaveClick
        AddHandler frm.SaveClick, AddressOf SaveClick
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub SaveUpdate(ByVal oItem As TouchItem, ByRef dClose As Boolean)
        Dim oRuning As New running
        Dim sChgDate, sChgTime As String
        sChgDate = Format(Date.Now, "yyyy-MM-dd")
        sChgTime = Format(Date.Now, "HH:mm:ss")
        Try
            oRuning.Text = "正在提交修改的数据..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            Dim ssql As String = ""
            ' jg is written without quotes, so oData.Other must format as a numeric literal.
            ssql = "update spgroupmx set Spno='{0}',jg={1},other1='{2}',chgdate='{3}',chgtime='{4}' where Parentid='" + SqlStr(ospGroup.id.value) + "' and parentbz='" + SqlStr(GroupBz) + "' and id='{5}'"
            ssql = String.Format(ssql, SqlStr(oItem.oData.spno), oItem.oData.Other, SqlStr(oItem.oData.colorstring), sChgDate, sChgTime, SqlStr(oItem.oData.Id))

            PublicDim.Acc.RunSqlIud(ssql)
            oItem.setValue()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            oRuning.Dispose()
        End Try


    End Sub
    Private Sub SaveInsert(ByVal oItem As TouchItem, ByRef dClose As Boolean)
        Dim oRuning As New running
        Dim sChgDate, sChgTime As String
        sChgDate = Format(Date.Now, "yyyy-MM-dd")
        sChgTime = Format(Date.Now, "HH:mm:ss")
        Try
            oRuning.Text = "正在提交数据..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            Dim sindex, sIndex1 As String
            ' The new RowIndex combines the selected page with the item position, e.g. page 2 and
            ' item 5 give "02--05", which ShowItems reads back.
            sIndex1 = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(_PageIndex.ToString, "0", 2)
            sIndex1 = sIndex1 + "--"
            sindex = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(oItem.oData.Index.ToString, "0", 2)

            Dim ssql As String = "insert into spgroupmx(id,parentid,parentbz,spno,rowindex,jg,onlyid,other1,chgdate,chgtime) values ('{0}','{1}','{2}','{3}','{4}',{5},'{6}','{7}','{8}','{9}')"
            ' The item Id fills both id and onlyid.
            ssql = String.Format(ssql, SqlStr(oItem.oData.Id), SqlStr(ospGroup.id.value), SqlStr(GroupBz), SqlStr(oItem.oData.spno), sIndex1 + sindex, oItem.oData.Other, SqlStr(oItem.oData.Id), SqlStr(oItem.oData.colorstring), sChgDate, sChgTime)

            PublicDim.Acc.RunSqlIud(ssql)

            oItem.setValue()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            oRuning.Dispose()
        End Try


    End Sub
    Private Sub SaveClick(ByVal sSaveMode As String, ByVal oItem As TouchItem, ByRef dClose As Boolean)

        ' "chg" in any case goes to update; every other mode, "NEW" included, inserts.
        If UCase(sSaveMode) = "CHG" Then
            SaveUpdate(oItem, dClose)
            Exit Sub
        End If
        SaveInsert(oItem, dClose)

    End Sub
    Private Sub TouchPage_itemChanged(ByVal oItem As TouchItem) Handles TouchPage.itemChanged
        Dim frm As New frmAddTouchMx
        frm.Mode = "CHG"
        frm.oItem = oItem
        RemoveHandler frm.SaveClick, AddressOf SaveClick
        AddHandler frm.SaveClick, AddressOf SaveClick
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub DeletItem(ByVal oItem As TouchItem)
        ' Returns without deleting when the user answers no; the dialog's default is "NO".
        If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("是否删除此项目??", "NO", "系统提示") = "N" Then Exit Sub

        Dim sId As String = oItem.oData.Id
        Dim oRuning As New running
        Try

            oRuning.Text = "正在删除数据..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            Dim ssql As String = ""

            ssql = "delete spgroupmx where Parentid='" + SqlStr(ospGroup.id.value) + "' and Parentbz='" + SqlStr(GroupBz) + "' and id='{0}'"
            ssql = String.Format(ssql, SqlStr(oItem.oData.Id))

            PublicDim.Acc.RunSqlIud(ssql)
            ' Clears the tile's data, then refreshes its display.
            oItem.Clear()
            oItem.setValue()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            oRuning.Dispose()
        End Try

    End Sub

    Private Sub TouchPage_itemDeleted(ByVal oItem As TouchItem) Handles TouchPage.itemDeleted
        DeletItem(oItem)

    End Sub

    Private Sub TPP_ItemSelected(ByVal oItem As TouchItem) Handles TPP.ItemSelected
        ' Selecting an unused page hides the item grid and sets _PageIndex to -1.
        If oItem.oData.isUse = False Then
            Me.TouchPage.Visible = False
            _PageIndex = -1
            Exit Sub
        End If
        Me.TouchPage.Visible = True
        ShowItems(oItem.oData.Index)
        _PageIndex = oItem.oData.Index
    End Sub

    Private Sub TPP_itemAdded(ByVal oItem As TouchItem) Handles TPP.itemAdded

        Dim frm As New frmAddTouchItem
        ' Forces spno to PAGE before the dialog, so this tile is always saved as a page row.
        oItem.oData.spno = "PAGE"
        frm.showId = False
        frm.Mode = "NEW"
        frm.oItem = oItem
        RemoveHandler frm.SaveClick, AddressOf SavePageClick
        AddHandler frm.SaveClick, AddressOf SavePageClick

        frm.ShowDialog()
        frm.Dispose()
        ' Refreshes the tile after the dialog closes, whether or not it saved.
        oItem.setValue()
    End Sub
    Private Sub TPP_itemChanged(ByVal oItem As TouchItem) Handles TPP.itemChanged
        Dim frm As New frmAddTouchItem
        oItem.oData.spno = "PAGE"
        frm.text_Id.Text = oItem.oData.Id
        frm.showId = False
        frm.text_Name.Text = oItem.oData.Name

        frm.Mode = "CHG"
        frm.oItem = oItem
        RemoveHandler frm.SaveClick, AddressOf SavePageClick
        AddHandler frm.SaveClick, AddressOf SavePageClick
        frm.ShowDialog()
        frm.Dispose()
        oItem.setValue()

    End Sub
    Private Sub SavePageClick(ByVal sSaveMode As String, ByVal oItem As TouchItem, ByRef dClose As Boolean)
        Dim oRuning As New running
        Dim sChgDate, sChgTime As String
        sChgDate = Format(Date.Now, "yyyy-MM-dd")
        sChgTime = Format(Date.Now, "HH:mm:ss")

        Dim sWhere, sIndex1 As String
        sIndex1 = smartOneLight.Tools.AutoBh(oItem.oData.Index.ToString, "0", 2)
        ' The page row id is built from GroupBz, the group id and the two-digit page index, so one
        ' page index always maps to the same row id. RowIndex itself is written unpadded, which
        ' matches how PageFz parses it.
        sWhere = GroupBz + "_" + ospGroup.id.value + "_" + sIndex1
        Dim sCheckSql As String = "select 'Y' from spgroupmx where id='" + SqlStr(sWhere) + "'"
        Dim sUpdate As String = "update spgroupmx set other1='{0}',other2='{1}',chgdate='{2}',chgtime='{3}' where id='" + SqlStr(sWhere) + "'"
        Dim sInsert As String = " Insert into spgroupmx (id,parentid,parentbz,spno,chgdate,chgtime,rowindex,other1,other2) values ('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}','{8}')"
        Try
            oRuning.Text = "正在提交修改的数据..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            sUpdate = String.Format(sUpdate, SqlStr(oItem.oData.colorstring), SqlStr(oItem.oData.Name), sChgDate, sChgTime)
            sInsert = String.Format(sInsert, SqlStr(sWhere), SqlStr(ospGroup.id.value), SqlStr(GroupBz), "PAGE", sChgDate, sChgTime, oItem.oData.Index.ToString, SqlStr(oItem.oData.colorstring), SqlStr(oItem.oData.Name))
            ' The existence check, the update and the insert all target the same deterministic id.
            PublicDim.Acc.CheckAndRun(sCheckSql, sUpdate, sInsert)

        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            oRuning.Dispose()
        End Try

    End Sub
    Private Sub TPP_itemDeleted(ByVal oItem As TouchItem) Handles TPP.itemDeleted
        DeletPageItem(oItem)

    End Sub
    Private Sub DeletPageItem(ByVal oItem As TouchItem)
        If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("是否删除此页??" + vbCrLf + "如果此页中已经定义了商品,不会删除商品,再次定义此页名称后,商品还会出现!", "NO", "系统提示") = "N" Then Exit Sub

        Dim sId As String = oItem.oData.Id
        Dim oRuning As New running
        Try

            oRuning.Text = "正在删除数据..."
            oRuning.Show()
            System.Windows.Forms.Application.DoEvents()

            Dim ssql As String = ""

            ' The spno='PAGE' filter removes only the page row. Item rows whose RowIndex starts
            ' with this page's digits remain, and ShowItems shows them again once a page with that
            ' index is defined.
            ssql = "delete spgroupmx where Parentid='" + SqlStr(ospGroup.id.value) + "' and Parentbz='" + SqlStr(GroupBz) + "' and id='{0}' and spno='PAGE'"
            ssql = String.Format(ssql, SqlStr(oItem.oData.Id))

            PublicDim.Acc.RunSqlIud(ssql)
            oItem.Clear()
            oItem.setValue()
            Dim oSubNode As TreeNode
            Dim oSGroup As SpGroupInfo
            ' Removes the first child node whose group id equals the deleted page's id. The loop
            ' exits right after Remove, so enumeration does not continue over the changed
            ' collection.
            For Each oSubNode In Me.oParentNode.Nodes
                oSGroup = DirectCast(oSubNode.Tag, SpGroupInfo)
                If oSGroup.id.value = oItem.oData.Id Then
                    Me.oParentNode.Nodes.Remove(oSubNode)
                    Exit For
                End If
            Next


        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex)
        Finally
            oRuning.Dispose()
        End Try
    End Sub
End Class
