Namespace Y_UI
    ''' <summary>设置窗口的共同外观: 可编辑的表格(前 nReadOnly 列只读)和 保存(butSave, 调用 oSave)、取消 按钮.</summary>
    Friend Module EditForm
        ''' <summary>
        ''' Each aColumns entry is "name=header". An entry without "=" makes a(1) fail. Columns
        ''' before index nReadOnly are read-only; for example, 2 of 3 leaves only the third column
        ''' editable. The caller fills the rows.
        ''' </summary>
        Friend Function EditGrid(ByVal oFrm As Form, ByVal sName As String, ByVal aColumns() As String, ByVal nReadOnly As Integer, ByVal oSave As Action) As DataGridView
            XsUi.UiTools.SetDialog(oFrm, "", 640, 470)
            ' The form does not see keys first, so the grid's own KeyDown gets them.
            oFrm.KeyPreview = False
            Dim g As DataGridView = XsUi.UiTools.NewGrid(oFrm)
            g.Name = sName
            g.ReadOnly = False
            g.SelectionMode = DataGridViewSelectionMode.CellSelect
            g.SetBounds(10, 10, 620, 400)
            For i As Integer = 0 To aColumns.Length - 1
                Dim a() As String = aColumns(i).Split("="c)
                g.Columns.Add(a(0), a(1))
                g.Columns(a(0)).ReadOnly = i < nReadOnly
            Next
            ' oSave runs on click. The window is closed only if that save path closes it, for
            ' example through SaveAndClose.
            Dim b As Button = XsUi.UiTools.NewButton(oFrm, "保存", 400, 424, Sub(s As Object, e As EventArgs) oSave())
            b.Name = "butSave"
            oFrm.CancelButton = XsUi.UiTools.NewButton(oFrm, "取消", 520, 424, Sub(s As Object, e As EventArgs) oFrm.Close())
            Return g
        End Function

        ''' <summary>写回文件, 提示已经保存并关闭窗口; 出错时提示, 窗口不关.</summary>
        Friend Sub SaveAndClose(ByVal oFrm As Form, ByVal oSave As Action, ByVal sWhat As String)
            Try
                ' The message, DialogResult OK and Close run only after oSave returns without an
                ' exception. On failure the window stays open with the edits still in it.
                oSave()
                smartOneLight.Tools.ShowMsg(sWhat & "已经保存")
                oFrm.DialogResult = DialogResult.OK
                oFrm.Close()
            Catch ex As Exception
                smartOneLight.Tools.ShowErr(ex, "保存" & sWhat)
            End Try
        End Sub
    End Module
End Namespace
