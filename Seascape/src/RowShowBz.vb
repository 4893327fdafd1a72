''' <summary>
''' Edits one group category record as a row in a group list and keeps a matching tree node in step
''' with it. SetValue copies the record into the text boxes and locks the row when the record is
''' flagged as system. Save checks the input, builds check, update and insert SQL from the record,
''' and passes them to PublicDim.Acc.CheckAndRun. It then adds or renames the tree node under
''' oParentNode. Delete asks for confirmation, refuses when the node has children, runs the delete,
''' and removes the row from its parent and the tree.
''' </summary>
Public Class RowShowBz
    Inherits GroupTools.iGroupItem

    Private Sub ButtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtSave.Click
        Save()
    End Sub
    Public Event AddNode(ByVal oNode As TreeNode)
    Public Sub SetValue()
        '设置值
        TextId.Text = oBz.id.value
        TextMc.Text = oBz.mc.value
        ' A system record ("Y") cannot be saved or deleted here, and both fields become read-only.
        If oBz.issystem.value = "Y" Then
            ButDel.Visible = False
            ButtSave.Visible = False
            TextId.ReadOnly = True
            TextMc.ReadOnly = True
            LabSys.Visible = True
        End If
    End Sub

    Private Sub Save()
        If TextId.Text.Trim = "" Then
            MsgBox("请输入编号!")
            TextId.Focus()
            Exit Sub
        End If
        If TextMc.Text.Trim = "" Then
            MsgBox("请输入名称!")
            TextMc.Focus()
            Exit Sub
        End If
        ' The constructor already creates oBz, so this runs only if a caller set it to Nothing;
        ' the new record gets a fresh GUID key.
        If oBz Is Nothing Then
            oBz = New SpGroupBzInfo
            oBz.onlyid.value = Guid.NewGuid.ToString
        End If
        oBz.id.value = TextId.Text
        oBz.mc.value = TextMc.Text


        If oBz.id.value = "" Then
            MsgBox("组类别不能为空!")
            Exit Sub
        End If


        Dim sqlStr As String
        '数据库操作
        sqlStr = oBz.InsertString(oBz.onlyid.value, "", "", False, True)
        Dim oInfo As String
        oInfo = "select top 1 'Y' from " + oBz.TableName + " where onlyid='" + Replace(CStr(oBz.onlyid.value), "'", "''") + "'"

        oInfo = oBz.CheckString()
        Dim sqlUpdate As String
        sqlUpdate = oBz.UpdateString(oBz.GetOnlyId(), "onlyid", False, True)
        ' CheckAndRun receives the check query, the update and the insert, in that order.
        PublicDim.Acc.CheckAndRun(oInfo, sqlUpdate, sqlStr)

        ' The first save adds a child under oParentNode, so that field must be set by then; id
        ' "A1" and name "Box" give the text "【A1】Box".
        If MeNode Is Nothing Then
            MeNode = oParentNode.Nodes.Add("【" + oBz.id.value + "】" + oBz.mc.value)
            MeNode.Tag = oBz
        End If
        oBz.AcceptChanges()
        MeNode.Text = "【" + oBz.id.value + "】" + oBz.mc.value
    End Sub


    Public Event Del(ByVal o As RowShowBz, ByVal oNode As TreeNode)
    Private Sub ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
        RowBzDel()

    End Sub
    Public Sub RowShowBz_IndexChanged(ByVal index As Integer) Handles Me.IndexChanged
        ' Shows a 1-based position: index 0 displays 1.
        LabIndex.Text = index + 1
    End Sub
    Private Sub RowBzDel()

        ' Any answer other than "N" continues to delete.
        If MicrocodeShared.MicrocodeStrIoClass.GetMsg.YesNo("是否删除??", "NO", "系统提示") = "N" Then Exit Sub

        Dim oTreeNode As New TreeNode
        ' Built from the current text boxes but keyed by oBz's onlyid, so the delete matches the
        ' stored row even after unsaved edits.
        Dim spDel As New SpGroupBzInfo

        spDel.id.value = TextId.Text
        spDel.onlyid.value = oBz.onlyid.value
        spDel.mc.value = TextMc.Text


        Dim flinfo As String
        ' Doubling single quotes keeps onlyid a valid SQL string literal.
        flinfo = spDel.DeleteString("where onlyid='" + Replace(CStr(spDel.onlyid.value), "'", "''") + "'")

        oTreeNode.Text = "【" + spDel.id.value + " 】 " + spDel.mc.value
        oTreeNode.Tag = spDel

        ' A node with children blocks deletion before any database work runs.
        If MeNode IsNot Nothing Then
            If MeNode.Nodes.Count > 0 Then
                MsgBox("此项目包含数据，无法删除！")
                Exit Sub
            End If
        End If
        Dim oInfo As String
        oInfo = "select top 1 'Y' from " + spDel.TableName + " where onlyid='" + Replace(CStr(spDel.onlyid.value), "'", "''") + "'"
        PublicDim.Acc.CheckAndRun(oInfo, flinfo, "")
        ' The parent control must implement GroupTools.IGroupI, or this cast throws.
        CType(Me.Parent, GroupTools.IGroupI).RemoveItem(Me)
        If MeNode IsNot Nothing Then MeNode.Remove()

    End Sub
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        oBz = New SpGroupBzInfo
        oBz.onlyid.value = Guid.NewGuid.ToString
    End Sub
    Public MeNode As TreeNode = Nothing

    Public oBz As SpGroupBzInfo = Nothing
    Public oParentNode As TreeNode = Nothing
End Class
