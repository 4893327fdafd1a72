' Shows the prompt for picking a cashier, with key hints that depend on the app edition, and keeps
' keyboard focus on TF.
Imports GroupTools
Imports XsClass
Public Class UserAll



    Private Sub TF_LostFocus(sender As Object, e As EventArgs) Handles TF.LostFocus
        ' Pulling focus back here keeps key presses going to TF.
        TF.Focus()
    End Sub

    Private Sub UserAll_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If meVer = XsSetInfo.AppVer.Lite Then
            lab_show.Text = "左右键来选择收款员  [*] 修改 [+] 添加 [-] 删除"
        Else
            lab_show.Text = "使用左右键选择收款员,由公司统一修改"
        End If

    End Sub
End Class
