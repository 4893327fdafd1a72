''' <summary>
''' Collects one line of text. Enter stores t_input's text in sInput_Value with DialogResult OK, and
''' Escape clears it with No. Either key hides the form and empties the box, which is emptied again
''' on each visibility change.
''' </summary>
Public Class frm_Get_3Space_Input

    Public sInput_Value As String = ""

    Private Sub frm_Get_3Space_Input_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            sInput_Value = ""
            e.Handled = True
            Me.DialogResult = DialogResult.No
            Me.Hide()
            t_input.Text = ""
        End If

        If e.KeyCode = Keys.Enter Then
            sInput_Value = t_input.Text
            e.Handled = True
            Me.DialogResult = DialogResult.OK
            Me.Hide()
            t_input.Text = ""
        End If

    End Sub


    Private Sub frm_Get_3Space_Input_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        t_input.Text = ""
        Application.DoEvents()

    End Sub
End Class
