''' <summary>
''' Shows one data row's time, theme, item count and print count on labels, and refreshes them each
''' time E_SetValue is raised.
''' </summary>
Public Class Control_PCR_Dj_Info
    Private Sub Take_Away_Info_E_SetValue() Handles Me.E_SetValue
        Call Show_Data()
    End Sub

    Public Sub Show_Data()
        ' The ny and servertime fields share one label, separated by a space.
        Me.lab_ny.Text = "时间:" & Me.dRow("ny").ToString & " " & Me.dRow("servertime").ToString
        Me.lab_theme.Text = "主题:" & Me.dRow("theme").ToString
        Me.lab_sp_Count.Text = "商品数:" & Me.dRow("sp_count").ToString
        Me.lab_Print_Count.Text = "打印:(" & Me.dRow("print_count").ToString & ")次"
        Me.Label_idx.Text = Me.RowIndex
    End Sub
End Class
