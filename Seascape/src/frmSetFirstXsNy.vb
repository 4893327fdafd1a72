' Lets the user pick an initial sales date on a month calendar, which starts at today, and commits
' it only after a yes/no confirmation. The date is turned into yyyy-MM-dd text, and the user is
' then asked to restart.
Imports smartOneLight.Tools
Imports MicrocodeShared
Imports MyResource

Public Class frmSetFirstXsNy

    Private Sub frmSetFirstXsNy_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter reuses the OK handler, passing Nothing, since that handler never reads sender
            ' or e.
            butt_JzOk_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub frmSetFirstXsNy_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        monNy.SelectionStart = Date.Now
    End Sub
    Private Sub butt_Quit_Click(sender As System.Object, e As System.EventArgs) Handles butt_Quit.Click
        Me.Close()
    End Sub

    Private Sub butt_JzOk_Click(sender As System.Object, e As System.EventArgs) Handles butt_JzOk.Click
        Dim outSj As String = Format(monNy.SelectionStart, "yyyy-MM-dd")
        Try
            ' An "N" answer returns before anything is saved, leaving the dialog open to pick
            ' another date.
            If MicrocodeStrIoClass.GetMsg().YesNo("您选择的初始化销售日期是【" & outSj & "】" & vbCrLf & "是否确认使用此日期作为销售日期??", "NO", "系统提示") = "N" Then
                Return
            End If
            ' SaveJzNy receives XsUse.Ny before XsUse.JzOk is given the new date.
            SaveJzNy(XsUse.Ny)
            XsUse.JzOk(outSj)
            butt_JzOk.Enabled = False
            Me.DialogResult = Windows.Forms.DialogResult.OK

            MsgBox("初始化销售日期完成!请退出系统重新启动使之生效!!")
            Me.Close()
        Catch ex As Exception
            ' Any exception from the confirmation or saving steps is reported here instead of
            ' propagating.
            ShowErr(ex, "")
        End Try


    End Sub

   
End Class
