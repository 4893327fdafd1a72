''' <summary>
''' Builds a tree of product groups and swaps an editing view into the panel PMain according to the
''' node picked. On load, InitDate reads the group and product tables into the three DataTable
''' fields. TvAdd and LoadSpGroupBz then build a root node and four fixed category nodes. Under
''' three of those categories they add one child per group row whose bz equals the category id. Each
''' node's Tag holds an SpGroupBzInfo or an SpGroupInfo, and Tv_AfterSelect uses that type and its
''' id or bz to pick which Add method runs. Every Add method disposes the previous view through
''' ClearPMain before docking the new one.
''' </summary>
Public Class SpUserDefined
    ''' <summary>
    ''' Product rows from zsp0, handed by reference to the product-detail views.
    ''' </summary>
    Private dSp As DataTable = Nothing
    ''' <summary>
    ''' Filled by a zero-row query, so it holds only the column layout of spgroup.
    ''' </summary>
    Private dTabBz As DataTable = Nothing
    ''' <summary>
    ''' All spgroup rows ordered by id; LoadSpGroup scans it once per category.
    ''' </summary>
    Private dTabGroup As DataTable = Nothing
    Private Sub TvAdd()
        Dim oParent As TreeNode = Tv.Nodes.Add("【galdetra】商品自定义组规化")
        ' The Tag is a String, so selecting the root matches neither type test in Tv_AfterSelect
        ' and no view is shown.
        oParent.Tag = "ROOT"
        oParent.SelectedImageIndex = 3
        oParent.ImageIndex = 3
        LoadSpGroupBz(oParent)
        oParent.Expand()

    End Sub
    Private Sub InitDate()
        ' Using disposes the progress form on every exit path, including Exit Sub and the Catch
        ' branch.
        Using oMsg As New smartOneLight.running
            Dim sql As String = ""
            Try
                oMsg.Text = "加载商品组...."
                oMsg.Show()
                ' Lets the progress message paint before the queries block the UI thread.
                Application.DoEvents()
                ' The two dialects differ only in how rows are limited: LIMIT for MySql, TOP
                ' otherwise. Each sends three statements in one batch.
                If PublicDim.myDbType = DbFactory.DbFactory.DbType.MySql Then
                    ' First statement returns no rows, second returns all groups, third returns
                    ' every product with the mc of its mrcs from zcs and of its flno from zsp,
                    ' each subquery capped at one row.
                    sql = "select  * from spgroup order by id limit 0;select * from spgroup order by id;" + _
                    "select spno,longmc,bz,spgg,dw,bzbz1,mrcs,lsj,(select mc from zcs where mrcs=cno limit 1) as mrcsmc,flno,(select  mc from zsp where zsp0.flno=zsp.flno limit 1) as flnomc  from zsp0 order by spno"
                Else
                    sql = "select  top 0 * from spgroup order by id ;select * from spgroup order by id;" + _
                    "select spno,longmc,bz,spgg,dw,bzbz1,mrcs,lsj,(select top 1 mc from zcs where mrcs=cno ) as mrcsmc,flno,(select  top 1 mc from zsp where zsp0.flno=zsp.flno ) as flnomc  from zsp0 order by spno"
                End If

                Dim dx As DataSet = PublicDim.Acc.getDataSet(sql, "Bz", "Gr", "zsp0")
                ' A Nothing result is reported as a connection failure; the fields stay Nothing
                ' and no tree is built.
                If dx Is Nothing Then
                    MsgBox("数据库连接失败!!!")
                    Exit Sub
                End If
                dTabBz = dx.Tables("Bz")
                dTabGroup = dx.Tables("Gr")
                dSp = dx.Tables("zsp0")
                ' Must follow the assignment of dTabGroup, because LoadSpGroup iterates it.
                TvAdd()
                Tv.ExpandAll()
                Tv.Focus()
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "")
            End Try
        End Using


    End Sub
    Private Sub SpUserDefined_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(27) is the Escape key.
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        InitDate()
    End Sub
    Private Sub AddSpGroupTouch_CYFL(ByVal oNode As TreeNode, Optional ByVal sGroupBz As String = "")
        ' Hiding the panel and pumping messages keeps the old view from being seen half torn down
        ' during the swap.
        PMain.Visible = False
        Application.DoEvents()
        Dim dview As New ShowTouchGroup_FL()
        ' Properties are set before the view is added to the panel.
        dview.GroupBz = sGroupBz
        dview.oParentNode = oNode

        ClearPMain()
        Application.DoEvents()
        dview.Dock = DockStyle.Fill
        PMain.Controls.Add(dview)
        PMain.Visible = True
    End Sub
    Private Sub AddSpGroupMxTouchFL(ByVal oNode As TreeNode, Optional ByVal sGroupBz As String = "")
        PMain.Visible = False
        Application.DoEvents()
        Dim dview As New ShowTouchGroupMx_FL()
        ' The view receives the same product table instance this form holds.
        dview.dSptab = dSp
        dview.GroupBz = sGroupBz
        dview.oParentNode = oNode

        ClearPMain()
        Application.DoEvents()
        dview.Dock = DockStyle.Fill
        PMain.Controls.Add(dview)
        PMain.Visible = True
    End Sub
    Private Sub Tv_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Tv.AfterSelect
        Dim oNode As TreeNode = Nothing
        If e.Node Is Nothing Then

        ElseIf e.Node.Tag Is Nothing Then
            Exit Sub

        ElseIf e.Node.Tag.GetType Is GetType(SpGroupBzInfo) Then

            Dim oInfo As SpGroupBzInfo = CType(e.Node.Tag, SpGroupBzInfo)
            'select case
            Select Case UCase(oInfo.id.value)
                Case UCase("@TGBIG")
                    AddSpGroupTouch_CYFL(e.Node, UCase("@TGBIG"))
                Case "@SALEGROUP"
                    AddSpGroupTouch(e.Node, "@SALEGROUP")
                Case "@PLATFORM"
                    AddSpGroupTouch(e.Node, "@PLATFORM")
                Case "@ACLAS"
                    AddAclasTouch(e.Node, "@ACLAS")
            End Select


        ElseIf e.Node.Tag.GetType Is GetType(SpGroupInfo) Then

            ' Groups under @ACLAS have no case here, so selecting one leaves the current view in
            ' place.
            Select Case UCase(CType(e.Node.Tag, SpGroupInfo).bz.value)
                Case UCase("@TGBIG")
                    AddSpGroupMxTouchFL(e.Node, UCase("@TGBIG"))
                Case "@SALEGROUP"
                    AddSpGroupMxTouch(e.Node, "@SALEGROUP")
                Case "@PLATFORM"
                    AddSpGroupMxTouch(e.Node, "@PLATFORM")
            End Select

        End If
    End Sub
    Private Sub AddAclasTouch(ByVal oNode As TreeNode, Optional ByVal sGroupBz As String = "")
        PMain.Visible = False
        Application.DoEvents()
        Dim dview As New DjTouchControl

        dview.dSP = dSp
        ' parentId is fixed to "Aclas" whatever sGroupBz is passed.
        dview.parentId = "Aclas"
        dview.GroupBz = sGroupBz
        dview.oParentNode = oNode

        ClearPMain()
        Application.DoEvents()
        dview.Dock = DockStyle.Fill
        PMain.Controls.Add(dview)
        PMain.Visible = True
    End Sub
    Private Sub AddSpGroupTouch(ByVal oNode As TreeNode, Optional ByVal sGroupBz As String = "")
        PMain.Visible = False
        Application.DoEvents()
        Dim dview As New ShowTouchGroup
        dview.GroupBz = sGroupBz
        dview.oParentNode = oNode

        ClearPMain()
        Application.DoEvents()
        dview.Dock = DockStyle.Fill
        PMain.Controls.Add(dview)
        PMain.Visible = True
    End Sub
    ''' <summary>
    ''' 商品
    ''' </summary>
    ''' <param name="oNode"></param>
    ''' <param name="sGroupBz"></param>
    ''' <remarks></remarks>
    Private Sub AddSpGroupMxTouch(ByVal oNode As TreeNode, Optional ByVal sGroupBz As String = "")
        PMain.Visible = False
        Application.DoEvents()
        Dim dview As New ShowTouchGroupMx
        dview.dSpTab = dSp
        dview.GroupBz = sGroupBz
        dview.oParentNode = oNode

        ClearPMain()
        Application.DoEvents()
        dview.Dock = DockStyle.Fill
        PMain.Controls.Add(dview)
        PMain.Visible = True
    End Sub
    ''' <summary>
    ''' True only when the first control in PMain has exactly type T; a subclass of T or an empty
    ''' panel gives False.
    ''' </summary>
    Private Function CheckNowShow(Of T)() As Boolean
        If PMain.Controls.Count <= 0 Then
            Return False
        End If
        If PMain.Controls(0).GetType Is GetType(T) Then
            Return True
        Else
            Return False
        End If
    End Function
    Private Sub ClearPMain()
        ' Upper bound Count-1 yields a zero-length array for an empty panel, so the loop is
        ' skipped. Controls.Clear removes without disposing, so each old view is disposed
        ' afterwards to release its resources.
        Dim oOld(PMain.Controls.Count - 1) As Control
        PMain.Controls.CopyTo(oOld, 0)
        PMain.Controls.Clear()
        For Each oCtl As Control In oOld
            oCtl.Dispose()
        Next
    End Sub
    Private Sub NewNode(ByVal oNode As TreeNode)
        ' Requires a selected node, since the new node is added under Tv.SelectedNode.
        Tv.SelectedNode.Nodes.Add(oNode)
        Tv.SelectedNode.Expand()
    End Sub
    Private Sub DelNode(ByVal oNode As TreeNode)
        ' Matches by display text among the children of the first root node.
        For Each oTNode As TreeNode In Tv.Nodes(0).Nodes
            If oTNode.Text = oNode.Text Then
                Tv.Nodes.Remove(oTNode)
            End If
        Next
    End Sub
    Private Sub NewMx(ByVal oNode As TreeNode)
    End Sub
    Private Sub LoadSpGroupBz(ByVal oParent As TreeNode)
        Dim oBz As RowShowBz = Nothing
        Dim oNode As TreeNode = Nothing
        ' Each category gets a fresh RowShowBz. Its node text is built as "【id】mc", and its
        ' SpGroupBzInfo becomes the Tag read by Tv_AfterSelect.
        oBz = New RowShowBz
        oBz.oBz.id.value = "@SALEGROUP"
        oBz.oBz.mc.value = "触摸屏快速销售"
        oBz.oParentNode = oParent
        oNode = oParent.Nodes.Add("【" + oBz.oBz.id.value + "】" + oBz.oBz.mc.value)
        oNode.ImageIndex = 4
        oNode.SelectedImageIndex = 4
        oNode.Tag = oBz.oBz
        ' Called right after the category node is added, so matching groups hang beneath it.
        LoadSpGroup(oNode, oBz.oBz.id.value)

        oBz = New RowShowBz
        oBz.oBz.id.value = "@PLATFORM"
        oBz.oBz.mc.value = "散货区触摸屏销售"
        oBz.oParentNode = oParent
        oNode = oParent.Nodes.Add("【" + oBz.oBz.id.value + "】" + oBz.oBz.mc.value)
        oNode.ImageIndex = 5
        oNode.SelectedImageIndex = 5
        oNode.Tag = oBz.oBz
        LoadSpGroup(oNode, oBz.oBz.id.value)

        oBz = New RowShowBz
        oBz.oBz.id.value = "@ACLAS"
        oBz.oBz.mc.value = "顶尖通讯称商品对应表"
        oBz.oParentNode = oParent
        oNode = oParent.Nodes.Add("【" + oBz.oBz.id.value + "】" + oBz.oBz.mc.value)
        oNode.ImageIndex = 10
        oNode.SelectedImageIndex = 10
        ' No LoadSpGroup call here, so the @ACLAS node gets no group children from this method.
        oNode.Tag = oBz.oBz

        oBz = New RowShowBz
        oBz.oBz.id.value = "@TGBIG"
        oBz.oBz.mc.value = "触摸屏模式商品设置"
        oBz.oParentNode = oParent
        oNode = oParent.Nodes.Add("【" + oBz.oBz.id.value + "】" + oBz.oBz.mc.value)
        oNode.ImageIndex = 11
        oNode.SelectedImageIndex = 11
        oNode.Tag = oBz.oBz
        LoadSpGroup(oNode, oBz.oBz.id.value)
    End Sub
    Private Sub LoadSpGroup(ByVal oParent As TreeNode, ByVal sBz As String)
        Dim oGroup As RowShowGroup = Nothing
        Dim oNode As TreeNode = Nothing
        ' Each category call rescans every row. A row whose bz equals none of the three ids passed
        ' in gets no node.
        For Each dr As DataRow In dTabGroup.Rows
            oGroup = New RowShowGroup
            oGroup.oGroup.Convert(dr)
            If oGroup.oGroup.bz.value = sBz Then
                oGroup.oParentNode = oParent
                Dim remark As String = ""
                Select Case oGroup.oGroup.bz.value
                    Case "@SALEGROUP", "@PLATFORM"
                        ' For example, a @SALEGROUP row with id G1, mc Fruit and rowindex 3
                        ' becomes "【G1】Fruit(3)"; @TGBIG rows get no suffix.
                        remark = "(" + oGroup.oGroup.rowindex.value + ")"
                End Select

                oNode = oParent.Nodes.Add("【" + oGroup.oGroup.id.value + "】" + oGroup.oGroup.mc.value + remark)
                oNode.Tag = oGroup.oGroup
                ' @TGBIG groups match no case and keep the tree's default image.
                Select Case oGroup.oGroup.bz.value
                    Case "@SALEGROUP"
                        oNode.ImageIndex = 4
                        oNode.SelectedImageIndex = 4
                    Case "@PLATFORM"
                        oNode.ImageIndex = 8
                        oNode.SelectedImageIndex = 8
                    Case "@ACLAS"
                        oNode.ImageIndex = 10
                        oNode.SelectedImageIndex = 10
                End Select
            End If
        Next
    End Sub

    Private Sub butt_quit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_quit.Click
        Me.Close()
    End Sub
End Class
