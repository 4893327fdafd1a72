''' <summary>
''' A dialog that collects one text value (a scanned code, an order number, a return code or an
''' amount) and hands it back through sDynamic_Id and DialogResult. The caller sets ShowMode, and
''' optionally Je, the seek counters and CancKeyNum, before showing it. ShowMode's setter applies
''' labels and colours once, so seek_Times and seek_all_times must be set before ShowMode for their
''' values to appear. In amount mode, each text change recolours the header by the value's sign, and
''' OK refuses non-numeric input. Pressing the mouse on any listed panel or label calls the drag
''' helper with the form's handle.
''' </summary>
Public Class frm_Get_Dynamic_Id
    Private _ShowMode As E_Get_Id_Mode = E_Get_Id_Mode.得到支付条码
    Private _Me_Order_id_ As String = ""

    Property me_Order_Id() As String
        Get
            Return _Me_Order_id_
        End Get
        Set(ByVal value As String)
            _Me_Order_id_ = value
            ' Setting the order id also prefills the input box, so OK returns it unchanged unless
            ' the user edits it.
            text_DId.Text = value
        End Set
    End Property

    Property seek_Times As Integer = 1
    Property seek_all_times As Integer = 1

    Property ShowMode() As E_Get_Id_Mode
        Get
            Return _ShowMode
        End Get
        Set(ByVal value As E_Get_Id_Mode)
            _ShowMode = value
            ' lab_Je is shown again on every mode change; only the amount mode hides it, since the
            ' amount is typed in the box instead.
            lab_Je.Visible = True

            Select Case value
                Case E_Get_Id_Mode.得到支付条码
                    Me.lab_Show.Text = "请扫描输入微信条码"
                    Me.p_Show.Image = My.Resources.barCode2
                Case E_Get_Id_Mode.得到金额
                    Me.lab_Show.Text = "请输入【金额】"
                    Me.p_Show.Image = My.Resources.M2
                    Me.lab_Show.ForeColor = Drawing.Color.Blue
                    Me.lab_Je.Visible = False
                Case E_Get_Id_Mode.得到订单号
                    Me.lab_Show.Text = "请输入订单号"
                Case E_Get_Id_Mode.得到退货码
                    Me.lab_Show.Text = "请扫描/输入退货码"
                    Me.p_Top.BackColor = Drawing.Color.Red
                    Me.text_DId.ForeColor = Drawing.Color.Red
                    Me.lab_Title.Text = "等待扫描/输入退货码"
                    Me.lab_Show.ForeColor = Drawing.Color.White
                Case E_Get_Id_Mode.支付失败继续查询
                    ' The counters are read only at this moment, so later changes to seek_Times
                    ' don't reach this text unless ShowMode is assigned again.
                    lab_Show.Text = "失败查询,第【" & seek_Times.ToString & "次,共" & seek_all_times.ToString & "】次"
                    Me.p_Top.BackColor = Drawing.Color.Black
                    Me.text_DId.ForeColor = Drawing.Color.Red
                    Me.lab_Title.Text = "支付失败再次查询"
                    Me.lab_Show.ForeColor = Drawing.Color.White
                    lab_Je.Text = ""

            End Select

            ' The window caption copies whichever prompt was chosen above.
            Me.Text = lab_Show.Text
        End Set
    End Property


    Sub set_input_ReadOnly(ByVal dReadonly As Boolean)
        text_DId.ReadOnly = dReadonly
    End Sub


    Private _Je As Decimal = 0

    Property Je() As Decimal
        Get
            Return _Je
        End Get
        Set(ByVal value As Decimal)
            _Je = value
            ' The format gives two decimals and at least one integer digit, e.g. 5 shows "￥ 5.00"
            ' and -12.5 shows "￥ -12.50".
            Me.lab_Je.Text = "￥ " & Format(_Je, "######0.00")
            ' A negative amount switches to refund colouring; assigning a non-negative value later
            ' does not restore the earlier colours.
            If Me.Je < 0 Then
                Me.lab_Title.Text = "等待退款..."
                Me.p_Title.BackColor = Drawing.Color.Red
                Me.p_Top.BackColor = Drawing.Color.Red
                Me.lab_Je.ForeColor = Drawing.Color.Red
            End If
        End Set
    End Property

    ''' <summary>
    ''' -1 matches no key code, so the cancel shortcut stays off until the caller sets a key value.
    ''' </summary>
    Public CancKeyNum As Integer = -1
    Public sDynamic_Id As String = ""

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If ShowMode = E_Get_Id_Mode.得到金额 Then
            ' IsNumeric accepts a leading minus, so negative refund amounts pass; empty text fails
            ' and keeps the dialog open with the text selected.
            If Not IsNumeric(Me.text_DId.Text) Then
                text_DId.SelectAll()
                Me.text_DId.Focus()
                Exit Sub
            End If
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' The caller reads sDynamic_Id after the dialog closes; cancelling leaves it empty.
        sDynamic_Id = text_DId.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        sDynamic_Id = ""
        Me.Close()
    End Sub

    Private Sub text_DId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles text_DId.KeyDown

        If e.KeyCode = CancKeyNum Then
            ' Passing Nothing works because the cancel handler never uses its arguments.
            Cancel_Button_Click(Nothing, Nothing)
            Exit Sub
        End If
    End Sub

    Private Sub frm_Get_Dynamic_Id_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, p_Top.MouseDown, p_Show.MouseDown, lab_Show.MouseDown, lab_Je.MouseDown, p_Bottom.MouseDown, lab_Xx.MouseDown, p_Title.MouseDown, p_Icon.MouseDown, lab_Title.MouseDown, p_All.MouseDown, T_Panel.MouseDown
        LordaTro_Tools.DropForm_No_Title(Me.Handle)
    End Sub

    Private Sub ChgThColor()
        If _ShowMode = E_Get_Id_Mode.得到金额 Then
            ' Only the first character after trimming decides: "-3" gives red refund colours,
            ' while "3" or empty text gives green payment colours.
            If Mid(Me.text_DId.Text.Trim, 1, 1) = "-" Then
                Me.p_Top.BackColor = Drawing.Color.Red
                Me.text_DId.ForeColor = Drawing.Color.Red
                Me.lab_Title.Text = "等待退款"
                Me.lab_Show.ForeColor = Drawing.Color.White
            Else
                Me.p_Top.BackColor = Drawing.Color.FromArgb(0, 192, 0)
                Me.text_DId.ForeColor = Drawing.Color.Black
                Me.lab_Show.ForeColor = Drawing.Color.Blue
                Me.lab_Title.Text = "等待支付"
            End If
        End If

    End Sub

    Private Sub text_DId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles text_DId.TextChanged
        ChgThColor()
    End Sub

End Class
