' Whenever the base item raises E_SetValue, fills this item's labels from its data row, colors the
' accept status and shows or hides two markers.
Imports GroupPageBrower
Public Class Take_Away_Info
    Inherits GroupPageBrower.GmItem
    Private Sub Take_Away_Info_E_SetValue() Handles Me.E_SetValue
        Show_Data()
    End Sub
    Public Sub Show_Data()
        Label1.Text = drow("show1").ToString
        Label2.Text = drow("show2").ToString
        Label3.Text = drow("show3").ToString
        Label4.Text = drow("show4").ToString
        lab_accept.Text = drow("accept_order").ToString
        ' Only an exact match turns the status yellow; any other text shows gray.
        If lab_accept.Text = "已接单" Then
            lab_accept.ForeColor = Color.Yellow
        Else
            lab_accept.ForeColor = Color.Gray
        End If
        ' The row index is zero-based, so the first row displays 1.
        Label_idx.Text = rowInTableIndex + 1
        lab_Tk.Visible = Not (drow("tk").ToString = "")
        lab_order.Visible = drow("order_type") = "订单"

    End Sub

End Class
