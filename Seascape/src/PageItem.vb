''' <summary>
''' Shows a page label inside a group item. setValue displays ShowName, or "第[n]页" with n =
''' PageIndex + 1 when the name is blank, so index 0 shows page 1. The rename button is shown only
''' when chgName is set, and it raises showNameChanged so handlers can reject a new name.
''' </summary>
Public Class PageItem
    Inherits GroupTools.iGroupItem

    Public Event showNameChanged(nPageIndex As Integer, sNewName As String, sOldName As String, ByRef dOk As Boolean)
    Private Sub butt_ChgName_Click(sender As Object, e As EventArgs) Handles butt_ChgName.Click
        Dim sTmp = InputBox("请输入要更改的名称", "改名", ShowName)
        Dim dChgOK As Boolean = True
        ' Handlers receive the new and old names and can set dChgOK to False by reference to keep
        ' the old name. A cancelled InputBox passes an empty string.
        RaiseEvent showNameChanged(PageIndex, sTmp, ShowName, dChgOK)
        If dChgOK Then
            ShowName = sTmp
            setValue()
        End If


    End Sub

    Private _ChgName As Boolean = False

    Property chgName As Boolean
        Get
            Return Me._ChgName
        End Get
        Set(value As Boolean)
            Me._ChgName = value
            butt_ChgName.Visible = value
        End Set

    End Property

    Private _ShowName As String = ""
    Public Property ShowName As String
        Get
            Return Me._ShowName
        End Get
        Set(value As String)
            Me._ShowName = value
        End Set
    End Property

    Private _PageIndex As Integer = 0
    Public Property PageIndex As Integer
        Get
            Return Me._PageIndex
        End Get
        Set(value As Integer)
            Me._PageIndex = value
            setValue()
        End Set
    End Property

    Public Sub setValue()
        If ShowName.Trim() = "" Then
            lab_Index.Text = "第[" & (PageIndex + 1).ToString + "]页"
        Else
            lab_Index.Text = ShowName
        End If
    End Sub
End Class
