''' <summary>便民服务 (功能键 butt_BmFw, 报表号 "7"): 本机没有配置便民服务项目时只显示提示.</summary>
Public Class frmQdtSelect
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Text = "便民服务"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(360, 160)
        Me.KeyPreview = True
        Dim lab As New Label With {.Text = "暂无便民服务项目", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Dim butt As New Button With {.Text = "关闭", .Dock = DockStyle.Bottom, .Height = 40, .DialogResult = DialogResult.Cancel}
        Me.Controls.Add(lab)
        Me.Controls.Add(butt)
        ' As CancelButton, this button is clicked by Escape, and its Cancel result closes the form
        ' when it is shown as a dialog.
        Me.CancelButton = butt
    End Sub

End Class
