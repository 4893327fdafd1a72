' A Windows Forms row control that edits one group record (SpGroupInfo) and mirrors it as a child
' node under a parent TreeNode. SetValue copies the record into the text boxes, and Save validates
' the input, inserts or updates through Acc depending on Mode, then creates or renames the tree
' node. Delete removes the group row and its detail rows, takes this control out of its container
' and drops the node. Mode drives SetUi, which locks the id box once the record is stored.
Imports System.Windows.Forms
Imports MicrocodeShared
Imports ParaInfoClass
Imports PublicDim

Public Class RowShowGroup
    Inherits GroupTools.iGroupItem
    '定义节点
    Public MeNode As TreeNode = Nothing
    Public oParentNode As TreeNode = Nothing
    Public oGroup As SpGroupInfo = Nothing
    ''' <summary>
    ''' "N" means the record is not yet stored and "C" means it is; set it through Mode so SetUi
    ''' runs.
    ''' </summary>
    Private _Mode As String = "N"
    '赋值
    Public Sub SetValue()
        TextId.Text = oGroup.id.value
        TextMc.Text = oGroup.mc.value
        Textbz.Text = oGroup.bz.value
        Labonlyid.Text = oGroup.onlyid.value
    End Sub
    Property Mode() As String
        Get
            Return _Mode
        End Get
        Set(ByVal value As String)
            _Mode = value
            SetUi()
        End Set
    End Property
    '保存
    Private Sub ButtSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtSave.Click
        '保存商品信息
        Save()
        ' oParentNode must be set before saving, or this line and the node creation in Save fail.
        oParentNode.Expand()
    End Sub
    '改变index属性时发生
    Private Sub RowShowGroup_IndexChanged(ByVal index As Integer) Handles Me.IndexChanged
        ' The index is zero-based and the label is one-based, so index 0 shows 1.
        LabIndex.Text = index + 1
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
        ' The constructor already creates oGroup, so this only runs if a caller set it to Nothing.
        If oGroup Is Nothing Then
            oGroup = New SpGroupInfo
            oGroup.onlyid.value = Guid.NewGuid.ToString
        End If
        oGroup.id.value = TextId.Text
        oGroup.mc.value = TextMc.Text
        oGroup.bz.value = Textbz.Text

        Try
            If Mode = "N" Then
                ' A "Y" result means the id already exists; the boxes are cleared, nothing is
                ' inserted and Mode stays "N".
                If Acc.RunSqlIud(oGroup.CheckString) = "Y" Then
                    MsgBox("已经存在编号为【" & oGroup.id.value & "】的商品组.")
                    TextId.Text = ""
                    TextMc.Text = ""
                    Exit Sub
                End If
                Acc.RunSqlIud(oGroup.InsertString(oGroup.onlyid.value, "", "", False, True))
            Else
                Acc.RunSqlIud(oGroup.UpdateString("bz,id,onlyid", "", False, True))
            End If


            oGroup.AcceptChanges()
            Labonlyid.Text = oGroup.onlyid.value
            ' Later saves now take the update branch, and SetUi makes the id read-only.
            Mode = "C"
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' The node is added only on the first successful save and renamed after that, e.g. id A1
        ' with name Tea gives 【A1】Tea.
        If MeNode Is Nothing Then
            MeNode = oParentNode.Nodes.Add("【" & oGroup.id.value & "】" & oGroup.mc.value)
            MeNode.Tag = oGroup
        End If
        MeNode.Text = "【" & oGroup.id.value & "】" & oGroup.mc.value
    End Sub

    Public Event DelNode(ByVal oRowShowGroup As RowShowGroup, ByVal oNode As TreeNode)

    Private Sub ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
        '删除数据
        If MicrocodeStrIoClass.GetMsg.YesNo("是否删除??", "NO", "系统提示") = "N" Then Exit Sub
        '创建一个商品信息
        Dim oGroupInfo As New SpGroupInfo
        oGroupInfo.onlyid.value = Labonlyid.Text
        ' Single quotes are doubled so that O'B becomes O''B inside the SQL literal.
        Dim DeleStr As String = oGroupInfo.DeleteString(" where onlyid='" & Replace(oGroupInfo.onlyid.value, "'", "''") & "'")
        '创建节点
        oGroupInfo.id.value = TextId.Text
        oGroupInfo.onlyid.value = Labonlyid.Text
        oGroupInfo.mc.value = TextMc.Text
        oGroupInfo.bz.value = Textbz.Text
        Dim oNode As New TreeNode
        oNode.Text = "【" & oGroupInfo.id.value & "】" & oGroupInfo.mc.value
        oNode.Tag = oGroupInfo
        Dim oSpgroupMxInfo As New SpgroupMxInfo
        ' Detail rows are matched on the id and bz text as typed, not on onlyid.
        Dim DeleGroupMxStr As String = oSpgroupMxInfo.DeleteString(" where parentid='" & Replace(oGroupInfo.id.value, "'", "''") & "' and parentbz='" & Replace(oGroupInfo.bz.value, "'", "''") & "'")
        Acc.RunSqlIud(DeleStr)
        Acc.RunSqlIud(DeleGroupMxStr)
        ' The parent control must implement GroupTools.IGroupI, or this cast throws.
        CType(Me.Parent, GroupTools.IGroupI).RemoveItem(Me)
        If MeNode IsNot Nothing Then
            MeNode.Remove()
        End If
    End Sub

    Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
        oGroup = New SpGroupInfo()
        oGroup.onlyid.value = Guid.NewGuid.ToString()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Private Sub RowShowGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetUi()
    End Sub


    Private Sub SetUi()
        ' Only locks the row; setting Mode back to "N" does not restore the colour or unlock the
        ' id box.
        If Mode = "C" Then
            Me.BackColor = Color.Silver
            TextId.ReadOnly = True
        End If
    End Sub
End Class
