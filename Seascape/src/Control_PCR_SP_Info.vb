''' <summary>
''' Whenever E_SetValue is raised, Show_Data redraws the control's three labels from the current
''' dRow and RowIndex, so this control has no display state of its own.
''' </summary>
Public Class Control_PCR_SP_Info
    Private Sub Take_Away_Info_E_SetValue() Handles Me.E_SetValue
        Call Show_Data()
    End Sub

    Public Sub Show_Data()
        ' spno 1001, tm 690123, longmc Cola, price 3.5 show as "1001(690123) Cola 3.5".
        Me.lab_show1.Text = dRow("spno").ToString & "(" & dRow("tm").ToString & ") " & dRow("longmc").ToString & " " & dRow("price").ToString
        Me.lab_show2.Text = "标签数量:" & dRow("print_num").ToString
        ' RowIndex is assigned straight to Text, so Visual Basic converts it to a string
        ' implicitly.
        Me.Label_idx.Text = Me.RowIndex
    End Sub
End Class
