' Shows the spGroup rows whose bz equals GroupBz as a touch layout of pages (PageItem entries in
' IG) and slots on TouchPage, and keeps the tree nodes under oParentNode in step. Each row's
' RowIndex holds "PP--II", a page code and a slot code. On load, InitData reads every row, gives a
' free slot to rows whose RowIndex lacks "--" (queuing UPDATEs in dRunTable), builds the page list
' and runs the queue. Selecting a page loads its rows into slots. Adding and editing go through
' frmAddTouchItem, whose SaveClick event routes to SaveInsert or SaveUpdate.
Imports GroupTools
Public Class ShowTouchGroup

    Dim dGroupTab As DataTable
    Dim dRunTable As DataTable
    Public oParentNode As TreeNode
    Public GroupBz As String = "@SALEGROUP"

    Private Sub p_Page_SizeChanged(sender As Object, e As EventArgs) Handles p_Page.SizeChanged
        ' The "/" result is a Double and is converted back for the Integer position; e.g. a page
        ' width of 800 and TouchPage width of 500 gives Left 150, centring it.
        Me.TouchPage.Left = (p_Page.Width - Me.TouchPage.Width) / 2
        Me.TouchPage.Top = (p_Page.Height - Me.TouchPage.Height) / 2
    End Sub

    Private Sub butt_AddPage_Click(sender As Object, e As EventArgs) Handles butt_AddPage.Click
        Dim oPage As New PageItem
        ' The new page's index equals the current count, so indices stay contiguous when pages are
        ' only added this way.
        oPage.PageIndex = IG.Items.Count
        IG.Additem(oPage)

    End Sub

    Private Sub InitData()
        ' A one-column queue of SQL text, filled by showPageOne and sent to the database as one
        ' batch below.
        dRunTable = New DataTable
        dRunTable.Columns.Add("RunSql", GetType(String))
        Using oRunning As New smartOneLight.running
            Dim FindSql As String = ""
            Try
                oRunning.Text = "正在得到分组数据..."
                oRunning.Show()
                Windows.Forms.Application.DoEvents()
                ' ifnull/isnull turn NULL RowIndex and other1 into empty strings, so showPageOne
                ' can read RowIndex as a String without hitting DBNull.
                If PublicDim.myDbType = DbFactory.DbFactory.DbType.MySql Then
                    FindSql = "select id,mc,ifnull(rowIndex,'') as rowindex,ifnull(other1,'') as other1 from spGroup where bz='" & GroupBz & "' order by rowindex"
                Else
                    FindSql = "select id,mc,isnull(rowIndex,'') as rowindex,isnull(other1,'') as other1 from spGroup where bz='" & GroupBz & "' order by rowindex"
                End If
                dGroupTab = PublicDim.Acc.GetDataTable(FindSql, "Table")
                ' showPageOne must run before PageFz, so the highest page counted includes slots
                ' just assigned in memory.
                showPageOne(dGroupTab)
                PageFz(dGroupTab)
                If dRunTable.Rows.Count > 0 Then
                    oRunning.Text = "发现有老版本的数据,现在正在设置位置...."
                    Windows.Forms.Application.DoEvents()
                    Try
                        PublicDim.Acc.RunSqlMore(dRunTable)
                        ' The queue is emptied only after the batch succeeds.
                        dRunTable.Rows.Clear()
                    Catch ex As Exception
                        smartOneLight.Tools.ShowErr(ex, "")
                    End Try
                End If
                dGroupTab.Dispose()
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try
        End Using
    End Sub

    Private Sub showPageOne(ByVal dTab As DataTable)
        Dim sBh As String
        Dim FindSql As String = ""

        For Each orow As DataRow In dTab.Rows
            ' Column lookup ignores case, so this finds the "rowindex" alias from the query.
            sBh = orow("RowIndex")

            If sBh.Contains("--") = False Then
                ' The search sees rows already given a slot earlier in this loop, because each is
                ' written back below; e.g. with "00--00" and "00--01" taken this returns "00--02",
                ' and the next unplaced row gets "00--03".
                sBh = checkRowIndexInTable(dTab)
                FindSql = "update spGroup set RowIndex='" & sBh & "' where bz='" & GroupBz & "' and id='" & SqlText(orow("id").ToString) & "'"
                dRunTable.Rows.Add(FindSql)
                ' When every slot is full the result is empty; the row keeps its old value in
                ' memory, though the UPDATE is still queued.
                If sBh <> "" Then
                    orow("rowIndex") = sBh
                End If
            End If
        Next
        ' Commits the in-memory RowIndex edits so the table has no pending changes.
        dTab.AcceptChanges()
        dRunTable.AcceptChanges()
    End Sub

    '每一页上放的项目 个数有总个数
    Private Sub PageFz(ByVal dTab As DataTable)
        Dim sBh As String = ""
        ' The maximum is a string comparison, which matches page order because the page code is
        ' the first two characters. With no rows, Compute gives DBNull, whose text has no "--", so
        ' page 00 alone is built.
        sBh = dTab.Compute("max(rowindex)", "").ToString
        If sBh.Contains("--") = False Then
            sBh = "00"
        Else
            sBh = Mid(sBh, 1, 2)
        End If
        If sBh.Trim = "" Then
            sBh = "00"
        End If

        ' e.g. a maximum of "03--05" gives "03", so pages 0 through 3 are created.
        Dim iMaxPage As Integer = Val(sBh)

        For i As Integer = 0 To iMaxPage
            sBh = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(i.ToString, "0", 2)
            Dim oPage As New PageItem
            oPage.PageIndex = i
            IG.Additem(oPage)

        Next

    End Sub

    Private Function checkRowIndexInTable(ByVal dTab As DataTable) As String
        Dim DR() As DataRow

        Dim pk As String = "00"
        Dim ik As String = "00"
        ' Scans pages 00 to 99 and, within each, slots 0 to maxCount-1, returning the first code
        ' not in the table; "" if all are taken.
        For iiPage As Integer = 0 To 99
            pk = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(iiPage.ToString, "0", 2)
            For i As Integer = 0 To TouchPage.maxCount - 1
                ik = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(i.ToString, "0", 2)
                DR = dTab.Select("RowIndex='" & pk & "--" & ik & "'")
                If DR.Length <= 0 Then
                    Return pk & "--" & ik
                End If
            Next
        Next
        Return ""

    End Function

    Private Function SqlText(ByVal sValue As String) As String
        ' Doubles single quotes so values sit inside quoted literals, e.g. O'Neil becomes O''Neil;
        ' MySQL also treats backslash as an escape, so it is doubled there first.
        If sValue Is Nothing Then Return ""
        If PublicDim.myDbType = DbFactory.DbFactory.DbType.MySql Then
            sValue = sValue.Replace("\", "\\")
        End If
        Return sValue.Replace("'", "''")
    End Function

    Private Sub ShowTouchGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitData()

    End Sub

    Private Sub IG_ItemAfterSelected(oldSender As Object, sender As Object) Handles IG.ItemAfterSelected
        ' Called with Nothing when no page is selected, leaving the current display as is.
        If sender Is Nothing Then Exit Sub
        TouchPage.Visible = True
        ShowItems(CType(sender, PageItem).PageIndex)

    End Sub

    Private Sub ShowItems(ByVal nPageIndex As Integer)
        ' This two-character code is compared with the first two characters of RowIndex in the
        ' query.
        Dim sPage As String = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(nPageIndex.ToString, "0", 2)

        Dim iItem As Integer = 0
        Dim SpIndex As Integer = 0
        Dim FindSql As String = ""
        ' Empties every slot first, so slots with no row on this page show blank.
        TouchPage.ClearData()
        If PublicDim.myDbType = DbFactory.DbFactory.DbType.MySql Then
            FindSql = "select id,mc,ifnull(rowIndex,'') as rowindex,ifnull(other1,'') as other1 from spGroup where bz='" & GroupBz & "' and substr(RowIndex, 1, 2)='" & sPage & "' order by rowindex"
        Else
            FindSql = "select id,mc,isnull(rowIndex,'') as rowindex,isnull(other1,'') as other1 from spGroup where bz='" & GroupBz & "' and substring(RowIndex, 1, 2)='" & sPage & "' order by rowindex"
        End If
        Using oRunning As New smartOneLight.running
            Try
                oRunning.Text = "得到本页分组项目..."
                oRunning.Show()
                Windows.Forms.Application.DoEvents()
                Dim dTab As DataTable = PublicDim.Acc.GetDataTable(FindSql, "Table")
                For Each orow In dTab.Rows
                    ' Characters 5 and 6 are the slot after "PP--"; e.g. "02--07" fills
                    ' dataList(7). Val returns 0 for non-numeric text.
                    SpIndex = Val(Mid(orow("RowIndex").ToString, 5, 2))
                    TouchPage.dataList(SpIndex).covertFromSpGroup(CType(orow, DataRow))
                    ' At most maxCount rows are placed.
                    If iItem = TouchPage.maxCount - 1 Then Exit For
                    iItem = iItem + 1
                Next
                TouchPage.setBindData()
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try
        End Using

    End Sub

    ''' <summary>
    ''' Mode is not set here, unlike itemChanged, so the save goes to whatever SaveClick does with
    ''' the dialog's own mode.
    ''' </summary>
    Private Sub TouchPage_itemAdded(oItem As TouchItem) Handles TouchPage.itemAdded
        Dim ofrmTouchItem As New frmAddTouchItem
        ofrmTouchItem.oItem = oItem
        ' The handler gets dClose by reference, so a save can set it to False to keep the dialog
        ' open.
        AddHandler ofrmTouchItem.SaveClick, AddressOf SaveClick
        ofrmTouchItem.ShowDialog()
        ofrmTouchItem.Dispose()
    End Sub

    Private Sub SaveUpdate(ByVal oItem As TouchItem, ByRef dClose As Boolean)
        Using oRunning As New smartOneLight.running
            Try
                oRunning.Text = "正在提交修改的数据..."
                oRunning.Show()
                Windows.Forms.Application.DoEvents()
                ' Only mc and other1 change; rowindex is left alone, so the item stays in its
                ' slot.
                Dim insertSql As String = "update spgroup set mc='{0}',other1='{1}'  where bz='" & GroupBz & "' and id='{2}'"
                insertSql = String.Format(insertSql, SqlText(oItem.oData.Name), SqlText(oItem.oData.colorstring), SqlText(oItem.oData.Id))
                PublicDim.Acc.RunSqlIud(insertSql)
                oItem.setValue()

                ' Each child node's Tag is a SpGroupInfo; the node with the matching id gets the
                ' new name in its cached info and in its text.
                For Each onode As TreeNode In oParentNode.Nodes
                    Dim oSpGroup As SpGroupInfo = onode.Tag
                    If oSpGroup.id.value = oItem.oData.Id Then
                        oSpGroup.mc.value = oItem.oData.Name
                        onode.Text = "【" & oItem.oData.Id & "】 " & oItem.oData.Name
                    End If
                Next


            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try
        End Using

    End Sub

    Private Sub SaveInsert(ByVal oItem As TouchItem, ByRef dClose As Boolean)
        ' Ids must be unique within one bz; this query returns 'Y' when the id is already used.
        Dim FindSql As String = "select 'Y' from spgroup where bz='" & GroupBz & "' and id='" & SqlText(oItem.oData.Id) & "'"
        Using oRunning As New smartOneLight.running
            Try
                oRunning.Text = "正在提交数据..."
                oRunning.Show()
                Windows.Forms.Application.DoEvents()
                Dim oReg As String = PublicDim.Acc.RunOneOne(FindSql, "V")
                If oReg = "Y" Then
                    smartOneLight.Tools.ShowMsg("输入的数据已经存在!!请确认数据.", "")
                    ' Keeps the dialog open so the user can change the id.
                    dClose = False
                    Exit Sub
                End If
                ' The page comes from the selected PageItem and the slot from the item's Index;
                ' e.g. page 1, Index 3 stores "01--03".
                Dim nPageIndex As Integer = CType(IG.SelectItem, PageItem).PageIndex
                Dim sPage As String = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(nPageIndex.ToString, "0", 2)
                sPage = sPage

                Dim sPosition As String = MicrocodeShared.MicrocodeStrIoClass.GetS.AutoBh(oItem.oData.Index.ToString, "0", 2)
                Dim insertSql As String = "insert into spgroup (id,mc,bz,rowindex,onlyid,other1) values ('{0}','{1}','{2}','{3}','{4}','{5}')"
                ' onlyid gets a new GUID for every inserted row.
                insertSql = String.Format(insertSql, SqlText(oItem.oData.Id), SqlText(oItem.oData.Name), GroupBz, sPage & "--" & sPosition, Guid.NewGuid.ToString, SqlText(oItem.oData.colorstring))
                PublicDim.Acc.RunSqlIud(insertSql)
                oItem.setValue()
                Dim oSpGroup As New SpGroupInfo
                oSpGroup.bz.value = GroupBz
                oSpGroup.id.value = oItem.oData.Id
                oSpGroup.mc.value = oItem.oData.Name
                '加载树节点......
                Dim ItemNode As TreeNode = oParentNode.Nodes.Add("【" & oItem.oData.Id & "】 " & oItem.oData.Name & "(" & sPage & "--" & sPosition & ")")
                ' Only these two group kinds set an icon; other bz values keep the tree's default
                ' image.
                Select Case GroupBz
                    Case "@SALEGROUP"
                        ItemNode.ImageIndex = 4
                        ItemNode.SelectedImageIndex = 4
                    Case "@PLATFORM"
                        ItemNode.ImageIndex = 8
                        ItemNode.SelectedImageIndex = 8

                End Select

                ItemNode.Tag = oSpGroup
                '树节点加载完毕

            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try
        End Using
    End Sub

    Private Sub SaveClick(ByVal sSaveMode As String, ByVal oItem As TouchItem, ByRef dClose As Boolean)
        ' Case-insensitive; any mode other than CHG inserts a new row.
        If UCase(sSaveMode) = "CHG" Then
            '修改数据模式
            SaveUpdate(oItem, dClose)
            Exit Sub
        End If
        '增加数据模式
        SaveInsert(oItem, dClose)

    End Sub

    Private Sub TouchPage_itemChanged(oItem As TouchItem) Handles TouchPage.itemChanged
        Dim ofrmTouchItem As New frmAddTouchItem
        ' Pre-fills the dialog with the current id and name for editing.
        ofrmTouchItem.text_Id.Text = oItem.oData.Id
        ofrmTouchItem.text_Name.Text = oItem.oData.Name
        ofrmTouchItem.Mode = "CHG"
        ofrmTouchItem.oItem = oItem
        AddHandler ofrmTouchItem.SaveClick, AddressOf SaveClick
        ofrmTouchItem.ShowDialog()
        ofrmTouchItem.Dispose()

    End Sub

    Private Sub DeletItem(ByVal oItem As TouchItem)
        ' Anything other than "N" goes on to the delete.
        If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("是否删除此组??", "NO", "系统提示") = "N" Then Exit Sub
        ' Kept before the item is cleared, for the tree-node search after the delete.
        Dim sId As String = oItem.oData.Id
        Using oRunning As New smartOneLight.running
            Try
                oRunning.Text = "正在删除数据..."
                oRunning.Show()
                Windows.Forms.Application.DoEvents()

                Dim ActionSql As String = "delete from spgroup where bz='" & GroupBz & "' and id='{0}'"
                ActionSql = String.Format(ActionSql, SqlText(oItem.oData.Id))


                PublicDim.Acc.RunSqlIud(ActionSql)
                oItem.Clear()
                oItem.setValue()
                For Each onode As TreeNode In oParentNode.Nodes
                    Dim oSpGroup As SpGroupInfo = onode.Tag
                    If oSpGroup.id.value = sId Then
                        ' Leaving right after the removal means only the first matching node goes
                        ' and the loop does not step further through the changed collection.
                        oParentNode.Nodes.Remove(onode)
                        Exit For
                    End If
                Next
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try
        End Using
    End Sub

    Private Sub TouchPage_itemDeleted(oItem As TouchItem) Handles TouchPage.itemDeleted
        '删除分类项目
        DeletItem(oItem)
    End Sub
End Class
