Imports GroupPageBrower
''' <summary>前端任务列表的一行 (frm_Task_Job 的 PC 分页)</summary>
Public Class frm_Task_Job_info
    Inherits GroupPageBrower.GmItem

    ''' <summary>
    ''' The labels stack inside one row: the number sits on the left, and the task name, description
    ''' and table name sit one under another.
    ''' </summary>
    Private lab_idx As New Label
    Private lab_gm As New Label
    Private lab_desc As New Label
    Private lab_table As New Label

    Public Sub New()
        lab_idx.SetBounds(3, 3, 36, 30)
        lab_idx.Font = New Font("宋体", 14, FontStyle.Bold)
        lab_gm.SetBounds(42, 3, 370, 24)
        lab_gm.Font = New Font("宋体", 12, FontStyle.Bold)
        lab_gm.ForeColor = Color.Yellow
        lab_desc.SetBounds(42, 29, 370, 36)
        lab_table.SetBounds(42, 67, 370, 20)
        lab_table.ForeColor = Color.Gray
        Me.Controls.AddRange(New Control() {lab_idx, lab_gm, lab_desc, lab_table})
    End Sub

    ''' <summary>
    ''' Each time the base item raises E_SetValue, the labels are refilled from the current dRow.
    ''' </summary>
    Private Sub frm_Task_Job_info_E_SetValue() Handles Me.E_SetValue
        Show_Data()
    End Sub

    Public Sub Show_Data()
        ' The index is shown plus one, so the row at index 0 displays as 1.
        lab_idx.Text = rowInTableIndex + 1
        ' ToString on a DBNull column gives an empty label instead of an error.
        lab_gm.Text = dRow("task_gm").ToString
        lab_desc.Text = dRow("task_desc").ToString
        lab_table.Text = dRow("Task_database_table").ToString
    End Sub

End Class
