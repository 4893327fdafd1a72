Imports ProcInfoClass

Namespace Y_UI
    ''' <summary>
    ''' 自定义按键功能: 表格列出功能键表 Kproc 的功能(功能号、说明、按键、上级、禁用);
    ''' 选中按键格后按下一个键即改为这个键. 保存时检查键名和重复, 写回按键文件(ProcInfo.Save).
    ''' </summary>
    Public Class SetProcKey
        Inherits Form

        Private _Kproc As ProcInfo
        Private ReadOnly gridKey As DataGridView

        Public Sub New()
            ' Id and Ms are read-only. Key and ParentId are editable, and so is the Disabled
            ' checkbox column added next.
            gridKey = EditGrid(Me, "gridKey", {"Id=功能号", "Ms=说明", "Key=按键", "ParentId=上级功能号"}, 2, AddressOf SaveClick)
            gridKey.Columns.Add(New DataGridViewCheckBoxColumn With {.Name = "Disabled", .HeaderText = "禁用"})
            AddHandler gridKey.KeyDown, AddressOf Grid_KeyDown
            Me.Text = "自定义按键功能"
            Me.Controls.Add(New Label With {.Text = "选中按键格, 按下新的键即可修改", .Location = New Point(10, 430), .AutoSize = True})
        End Sub

        Public Property Kproc As ProcInfo
            Get
                Return _Kproc
            End Get
            Set(ByVal value As ProcInfo)
                ' Rebuilds all rows. Each row's Tag holds its ProcItem, so SaveClick writes back
                ' to the same objects.
                _Kproc = value
                gridKey.Rows.Clear()
                If value Is Nothing Then Exit Property
                For Each o As ProcItem In value.Items
                    ' The enum name, for example "F5", is what SaveClick parses back.
                    Dim n As Integer = gridKey.Rows.Add(o.Id, o.Ms, o.Key.ToString, o.ParentId, o.Disabled)
                    gridKey.Rows(n).Tag = o
                Next
            End Set
        End Property

        ''' <summary>按键格里按下的键就是新的按键.</summary>
        Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            ' Only the Key column captures keys. Other cells keep normal editing.
            If gridKey.CurrentCell Is Nothing OrElse gridKey.CurrentCell.OwningColumn.Name <> "Key" Then Exit Sub
            ' Pressing F5 writes "F5". KeyCode excludes Ctrl, Shift and Alt, so combinations are
            ' stored as the bare key.
            gridKey.CurrentCell.Value = e.KeyCode.ToString
            e.Handled = True
            ' Stops the key from also reaching the grid and starting an edit or moving the cell.
            e.SuppressKeyPress = True
        End Sub

        Private Sub SaveClick()
            ' Commits a value still being typed so the loop reads it.
            gridKey.EndEdit()
            Dim oKeys As New Dictionary(Of Keys, String)
            Dim aKey(gridKey.Rows.Count - 1) As Keys
            For Each r As DataGridViewRow In gridKey.Rows
                ' An empty cell stays Keys.None, meaning no key.
                Dim sKey As String = If(r.Cells("Key").Value, "").ToString.Trim
                Dim k As Keys = Keys.None
                ' Parsing ignores case, so "f5" is accepted. A bad name stops the save before any
                ' ProcItem is changed.
                If sKey <> "" AndAlso Not [Enum].TryParse(sKey, True, k) Then
                    smartOneLight.Tools.ShowMsg("按键【" & sKey & "】不对(" & r.Cells("Id").Value.ToString & ")")
                    Exit Sub
                End If
                Dim bDisabled As Boolean = CBool(If(r.Cells("Disabled").Value, False))
                ' Only enabled rows with a key count. Two rows may share F5 if one of them is
                ' disabled.
                If k <> Keys.None AndAlso Not bDisabled Then
                    If oKeys.ContainsKey(k) Then
                        smartOneLight.Tools.ShowMsg("按键【" & k.ToString & "】重复: " & oKeys(k) & ", " & r.Cells("Id").Value.ToString)
                        Exit Sub
                    End If
                    oKeys(k) = r.Cells("Id").Value.ToString
                End If
                ' Kept by row index and applied in the second loop, only after every row has
                ' passed the checks.
                aKey(r.Index) = k
            Next
            For Each r As DataGridViewRow In gridKey.Rows
                Dim o As ProcItem = CType(r.Tag, ProcItem)
                o.Key = aKey(r.Index)
                o.ParentId = If(r.Cells("ParentId").Value, "").ToString.Trim
                o.Disabled = CBool(If(r.Cells("Disabled").Value, False))
            Next
            ' Writes through the Save of the same ProcInfo whose items were just updated.
            SaveAndClose(Me, AddressOf _Kproc.Save, "按键")
        End Sub
    End Class
End Namespace
