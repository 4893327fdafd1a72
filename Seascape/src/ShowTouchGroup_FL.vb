' Lays out the groups of one kind from the spGroup table as touch pages, where each group's
' RowIndex stores its page and slot in the form "PP--CC". On load, InitData reads every group of
' kind GroupBz and moves rows without "--" into free slots. It saves those moves in one batch and
' then creates pages up to the highest page number in use. Selecting a page fills TouchPage from
' that page's rows. Adding, changing or deleting an item writes to spGroup and then updates the
' matching tree nodes under oParentNode.
Imports GroupTools
Imports smartOneLight.DbTool
Imports MicrocodeShared.MicrocodeStrIoClass
Imports seaPosTableInfo.SpCommInfoClass
Public Class ShowTouchGroup_FL
    ''' <summary>
    ''' Holds every group of kind GroupBz while InitData runs; showPageOne and PageFz both read it.
    ''' </summary>
    Dim dGroupTab As DataTable
    ''' <summary>
    ''' Collects one UPDATE statement per row; showPageOne fills it and InitData sends the whole set
    ''' through RunSqlMore in one call.
    ''' </summary>
    Dim dRunTable As DataTable
    ''' <summary>
    ''' Tree node whose child nodes mirror the groups; each child's Tag must be a SpGroupInfo,
    ''' because the save and delete code casts it.
    ''' </summary>
    Public oParentNode As TreeNode
    Public GroupBz As String = "@SALEGROUP"
    Private Sub butt_AddPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_AddPage.Click
        Dim pItem As PageItem
        pItem = New PageItem
        ' Page indexes are zero-based, so the current count is the next free index; with pages 0
        ' to 2 loaded, the new page gets 3.
        pItem.PageIndex = IG.Items.Count
        IG.Additem(pItem)
    End Sub

    Private Function SqlText(ByVal sValue As String) As String
        ' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil
        ' becomes O''Neil.
        Return Replace(sValue, "'", "''")
    End Function

    Private Sub InitData()
        ' Must be created before showPageOne runs, because showPageOne adds its statements to this
        ' table.
        dRunTable = New DataTable
        dRunTable.Columns.Add("RunSql", GetType(String))
        Dim oRun As New smartOneLight.running
        Try
            oRun.Text = "正在得到分组数据..."
            oRun.Show()
            ' Lets the progress form paint before the query blocks the UI thread.
            Application.DoEvents()

            dGroupTab = PublicDim.Acc.GetDataTable("select id,mc,isnull(rowIndex,'') as rowindex,isnull(other1,'') as other1 from spGroup where bz='" & GroupBz & "' order by rowindex", "Table")
            ' Slots are assigned before PageFz runs, so PageFz's max(rowindex) already counts the
            ' newly placed rows.
            showPageOne(dGroupTab)
            PageFz(dGroupTab)
            ' The inner Try reports a failed batch without skipping the dispose of dGroupTab that
            ' follows.
            If dRunTable.Rows.Count > 0 Then
                oRun.Text = "发现有老版本的数据,现在正在设置位置...."
                Application.DoEvents()
                Try
                    PublicDim.Acc.RunSqlMore(dRunTable)
                    dRunTable.Rows.Clear()
                Catch ex As Exception
                    smartOneLight.Tools.ShowErr(ex, "")
                End Try
            End If
            dGroupTab.Dispose()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            Exit Sub
        Finally
            oRun.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Gives each row whose RowIndex lacks "--" the first free "PP--CC" slot. The new value is
    ''' written back into the row so the next search sees that slot as taken. A matching UPDATE is
    ''' queued in dRunTable.
    ''' </summary>
    Private Sub showPageOne(ByVal dTab As DataTable)
        Dim sRowIndex, sPageIndex, sRunsql, sDate, sTime As String
        Dim dRow As DataRow
        sPageIndex = ""

        sDate = Format(Date.Now, "yyyy-MM-dd")
        sTime = Format(Date.Now, "HH:mm:ss")
        For Each dRow In dTab.Rows
            sRowIndex = dRow("RowIndex")
            If Not sRowIndex.Contains("--") Then
                ' When every slot on pages 00 to 99 is taken this returns "", and the queued
                ' UPDATE then stores an empty RowIndex.
                sPageIndex = checkRowIndexInTable(dTab)
                sRunsql = "update spGroup set RowIndex='" + sPageIndex + "',chgdate='" + sDate + "',chgtime='" + sTime + "' where bz='" + GroupBz + "' and id='" + SqlText(dRow("id").ToString) + "'"
                dRunTable.Rows.Add(sRunsql)
                If Not sPageIndex = "" Then
                    dRow("rowIndex") = sPageIndex
                End If
            End If
        Next
        dTab.AcceptChanges()
        dRunTable.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Adds one page for each page number from 0 to the highest page found in RowIndex.
    ''' </summary>
    Private Sub PageFz(ByVal dTab As DataTable)
        Dim iValue As Integer
        Dim sMaxPage, nPageIndex As String
        Dim oItem As PageItem
        sMaxPage = ""
        ' rowindex is a string column here, so max compares text. Among "00--03" and "02--05" it
        ' returns "02--05", which gives "02", the value 2, and three pages (0, 1, 2).
        sMaxPage = dTab.Compute("max(rowindex)", "").ToString
        ' A maximum without "--" means no row has a slot, so only page 00 is created.
        If Not sMaxPage.Contains("--") Then
            sMaxPage = "00"
        Else
            sMaxPage = Mid(sMaxPage, 1, 2)
        End If
        If sMaxPage.Trim = "" Then sMaxPage = "00"
        iValue = Val(sMaxPage)
        For i As Integer = 0 To iValue
            nPageIndex = GetS.AutoBh(i.ToString, "0", 2)
            oItem = New PageItem
            oItem.PageIndex = i
            IG.Additem(oItem)
        Next
    End Sub
    ''' <summary>
    ''' Scans pages 00 to 99 and, within each page, slots 0 to TouchPage.maxCount-1 in order. It
    ''' returns the first "PP--CC" value that no row of dTab uses, or "" when all are used.
    ''' </summary>
    Private Function checkRowIndexInTable(ByVal dTab As DataTable) As String
        Dim sRowIndex, sColRowIndex As String
        Dim dRows() As DataRow
        sRowIndex = "00"
        sColRowIndex = "00"
        For next_item As Integer = 0 To 99
            sRowIndex = GetS.AutoBh(next_item.ToString, "0", 2)
            For i As Integer = 0 To TouchPage.maxCount - 1
                sColRowIndex = GetS.AutoBh(i.ToString, "0", 2)
                dRows = dTab.Select("RowIndex='" & sRowIndex & "--" & sColRowIndex & "'")
                If (dRows.Length <= 0) Then

                    Return sRowIndex & "--" & sColRowIndex
                End If
            Next
        Next
        Return ""
    End Function

    Private Sub ShowTouchGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitData()
    End Sub


    Private Sub IG_ItemAfterSelected(ByVal oldSender As Object, ByVal sender As Object) Handles IG.ItemAfterSelected
        If sender Is Nothing Then Exit Sub
        Dim pg As PageItem = sender
        ' The page index from the selected item picks which spGroup rows ShowItems loads.
        TouchPage.Visible = True
        ShowItems(pg.PageIndex)

    End Sub


    Private Sub ShowItems(ByVal nPageIndex As Integer)
        Dim dTab As DataTable
        Dim nPageRowIndex As String = GetS.AutoBh(nPageIndex.ToString, "0", 2)
        Dim i, tRowIndex As Integer
        i = 0
        tRowIndex = 0
        Dim Sql As String = ""
        TouchPage.ClearData()
        Dim Dr As Object
        ' Matches rows on the first two characters of RowIndex, the page part of "PP--CC".
        Sql = "select id,mc,isnull(rowIndex,'') as rowindex,isnull(other1,'') as other1 from spGroup where bz='" & GroupBz & "' and substring(RowIndex, 1, 2)='" & nPageRowIndex & "' order by rowindex"
        Dim oRun As New smartOneLight.running
        Try
            oRun.Text = "得到本页分组项目..."
            oRun.Show()
            Application.DoEvents()
            dTab = PublicDim.Acc.GetDataTable(Sql, "Table")
            For Each Dr In dTab.Rows
                ' Characters 5 and 6 hold the slot number: for "03--07", Mid gives "07" and the
                ' row goes to dataList(7).
                tRowIndex = Val(Mid(Dr("RowIndex").ToString(), 5, 2))
                TouchPage.dataList(tRowIndex).covertFromSpGroup(Dr)
                ' Stops after TouchPage.maxCount rows, so extra rows on a page are never loaded.
                If i = TouchPage.maxCount - 1 Then Exit For
                i = i + 1
            Next

            TouchPage.setBindData()
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
            Exit Sub
        Finally
            oRun.Dispose()
        End Try
    End Sub
    Private Sub TouchPage_itemAdded(ByVal oItem As TouchItem) Handles TouchPage.itemAdded
        Dim frmA As New frmAddTouchItem
        frmA.Mode = "NEW"
        frmA.oItem = oItem
        ' Removing the handler before adding it keeps SaveClick attached only once to this form's
        ' event.
        RemoveHandler frmA.SaveClick, AddressOf Me.SaveClick
        AddHandler frmA.SaveClick, AddressOf Me.SaveClick
        frmA.ShowDialog()
        frmA.Dispose()
    End Sub
    ''' <summary>
    ''' Writes the edited name and colour for the group id, then relabels each child node of
    ''' oParentNode whose SpGroupInfo id matches that group.
    ''' </summary>
    Private Sub SaveUpdate(ByVal oItem As TouchItem, ByRef dClose As Boolean)

        Dim oRun As New smartOneLight.running
        Dim sSqlStr As String
        Dim sChgDate, sChgTime As String
        Dim smSgNode As TreeNode
        Dim oSgInfo As SpGroupInfo
        sChgDate = Format(Date.Now, "yyyy-MM-dd")
        sChgTime = Format(Date.Now, "HH:mm:ss")
        Try
            oRun.Text = "正在提交修改的数据..."
            oRun.Show()
            Application.DoEvents()
            sSqlStr = "update spgroup set mc='{0}',other1='{1}',chgdate='{2}',chgtime='{3}'  where bz='" & GroupBz & "' and id='{4}'"
            sSqlStr = String.Format(sSqlStr, SqlText(oItem.oData.Name), SqlText(oItem.oData.colorstring), sChgDate, sChgTime, SqlText(oItem.oData.Id))
            PublicDim.Acc.RunSqlIud(sSqlStr)
            oItem.setValue()
            For Each smSgNode In Me.oParentNode.Nodes
                oSgInfo = smSgNode.Tag
                If oSgInfo.id.value = oItem.oData.Id Then
                    oSgInfo.mc.value = oItem.oData.Name
                    smSgNode.Text = "【" & oItem.oData.Id & "】 " & oItem.oData.Name
                End If
            Next
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            oRun.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a new group into the slot of the edited item on the selected page and adds a tree
    ''' node for it. A duplicate id stops the insert.
    ''' </summary>
    Private Sub SaveInsert(ByVal oItem As TouchItem, ByRef dClose As Boolean)
        Dim oRun As smartOneLight.running
        Dim sSqlSel, sSqlStr, sRet, sRowIndex, sColRowIndex As String
        Dim sChgDate, sChgTime As String
        Dim smSgNode As TreeNode
        Dim oSgInfo As SpGroupInfo
        sSqlSel = "select 'Y' from spgroup where bz='" & GroupBz & "' and id='" & SqlText(oItem.oData.Id) & "'"
        oRun = New smartOneLight.running
        sChgDate = Format(Date.Now, "yyyy-MM-dd")
        sChgTime = Format(Date.Now, "HH:mm:ss")
        Try
            oRun.Text = "正在提交数据..."
            oRun.Show()
            Application.DoEvents()
            sRet = PublicDim.Acc.RunOneOne(sSqlSel, "V")
            ' RunOneOne returns "Y" only when a row with this id and kind already exists.
            If sRet = "Y" Then
                smartOneLight.Tools.ShowMsg("输入的数据已经存在!!请确认数据.", "")
                ' dClose is passed by reference, so the code that raised SaveClick sees False when
                ' the id is a duplicate.
                dClose = False

                Exit Sub
            End If
            ' The page comes from the selected page item and the slot from the item's own Index.
            ' Both are joined as "PP--CC", matching what ShowItems parses.
            Dim nPageIndex As Integer = CType(IG.SelectItem, PageItem).PageIndex
            sRowIndex = GetS.AutoBh(nPageIndex.ToString, "0", 2)
            sRowIndex = sRowIndex
            sColRowIndex = GetS.AutoBh(oItem.oData.Index.ToString, "0", 2)
            sSqlStr = "insert spgroup (id,mc,bz,rowindex,onlyid,other1,chgdate,chgtime) values ('{0}','{1}','{2}','{3}','{4}','{5}','{6}','{7}')"
            ' onlyid gets a new GUID for each insert.
            sSqlStr = String.Format(sSqlStr, SqlText(oItem.oData.Id), SqlText(oItem.oData.Name), GroupBz, sRowIndex & "--" & sColRowIndex, System.Guid.NewGuid.ToString, SqlText(oItem.oData.colorstring), sChgDate, sChgTime)
            PublicDim.Acc.RunSqlIud(sSqlStr)
            oItem.setValue()
            oSgInfo = New SpGroupInfo
            oSgInfo.bz.value = GroupBz
            oSgInfo.id.value = oItem.oData.Id
            oSgInfo.mc.value = oItem.oData.Name
            smSgNode = Me.oParentNode.Nodes.Add("【" & oItem.oData.Id & "】 " & oItem.oData.Name & "(" & sRowIndex & "--" & sColRowIndex & ")")
            ' Icon 4 is used for sale groups and icon 8 for platform groups; any other kind keeps
            ' the default image.
            Select Case GroupBz
                Case "@SALEGROUP"
                    smSgNode.ImageIndex = 4
                    smSgNode.SelectedImageIndex = 4
                Case "@PLATFORM"
                    smSgNode.ImageIndex = 8
                    smSgNode.SelectedImageIndex = 8
            End Select

            smSgNode.Tag = oSgInfo
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")
        Finally
            oRun.Dispose()
        End Try

        Exit Sub

    End Sub

    ''' <summary>
    ''' Dispatches on the mode string the form raises: "CHG" in any case means update, and every
    ''' other value means insert.
    ''' </summary>
    Private Sub SaveClick(ByVal sSaveMode As String, ByVal oItem As TouchItem, ByRef dClose As Boolean)

        If UCase(sSaveMode) = "CHG" Then
            SaveUpdate(oItem, dClose)
        Else
            SaveInsert(oItem, dClose)

        End If
    End Sub
    Private Sub TouchPage_itemChanged(ByVal oItem As TouchItem) Handles TouchPage.itemChanged
        Dim frmA As New frmAddTouchItem
        ' The current id and name are copied into the form so the user edits the existing values.
        frmA.text_Id.Text = oItem.oData.Id
        frmA.text_Name.Text = oItem.oData.Name
        frmA.Mode = "CHG"
        frmA.oItem = oItem
        RemoveHandler frmA.SaveClick, AddressOf Me.SaveClick
        AddHandler frmA.SaveClick, AddressOf Me.SaveClick
        frmA.ShowDialog()
        frmA.Dispose()
    End Sub
    Private Sub DeletItem(ByVal oItem As TouchItem)
        ' Nothing is deleted unless the user answers yes.
        If GetMsg.YesNo("是否删除此组??", "NO", "系统提示") = "N" Then Exit Sub
        Dim oRun As smartOneLight.running
        Dim sSqlStr As String
        Dim smSgNode As TreeNode
        Dim oSgInfo As SpGroupInfo
        ' The id is kept here because the tree search below runs after oItem.Clear().
        Dim tId As String = oItem.oData.Id
        oRun = New smartOneLight.running

        Try
            oRun.Text = "正在删除数据..."
            oRun.Show()
            Application.DoEvents()
            sSqlStr = "delete spgroup where bz='" & GroupBz & "' and id='{0}'"
            sSqlStr = String.Format(sSqlStr, SqlText(oItem.oData.Id))
            PublicDim.Acc.RunSqlIud(sSqlStr)
            oItem.Clear()
            oItem.setValue()
            For Each smSgNode In Me.oParentNode.Nodes
                oSgInfo = smSgNode.Tag
                If oSgInfo.id.value = tId Then
                    ' Leaving the loop right after Remove avoids continuing to enumerate a
                    ' collection that was just changed, which would throw.
                    oParentNode.Nodes.Remove(smSgNode)
                    Exit For
                End If
            Next
        Catch ex As Exception
            smartOneLight.Tools.ShowErr(ex, "")

        Finally
            oRun.Dispose()
        End Try

    End Sub

    Private Sub TouchPage_itemDeleted(ByVal oItem As TouchItem) Handles TouchPage.itemDeleted
        DeletItem(oItem)
    End Sub

End Class
