''' <summary>
''' Displays a message with a title, text and icon. The title and message properties read and write
''' their labels directly, with no backing field. Setting mess_icon stores the choice, picks the
''' logo image and, for most choices, colours the title panel. Pressing the mouse on the form or its
''' panels, logo or labels calls one helper with the window handle, and the yes button closes the
''' form.
''' </summary>
Public Class frm_TL_Message

    ''' <summary>
    ''' One handler serves the form and each of these child controls, so a press on any of them
    ''' makes the same call with this window's handle.
    ''' </summary>
    Private Sub frm_Message_MouseDown(sender As Object, e As MouseEventArgs) Handles _
                Me.MouseDown, _
                p_All.MouseDown, _
                p_Title.MouseDown, _
                pic_Logo.MouseDown, _
                lab_Title.MouseDown, _
                p_Bottom.MouseDown, _
                lab_Show.MouseDown
        LordaTro_Tools.DropForm_No_Title(Me.Handle)
    End Sub
    Public Property title As String
        Get
            Return lab_Title.Text
        End Get
        Set(value As String)
            lab_Title.Text = value
        End Set
    End Property

    Public Property message As String
        Get
            Return lab_Show.Text
        End Get
        Set(value As String)
            lab_Show.Text = value
        End Set
    End Property
    ''' <summary>
    ''' The members take the values 0 to 8 in declared order, and the mess_icon setter matches them
    ''' by these numbers, not by name.
    ''' </summary>
    Enum Message_Icon
        Ok
        Err
        Info
        Ask
        Message
        No
        OK3
        Err3
        warning
    End Enum
    Private _mess_Icon As Message_Icon
    Public Property mess_icon As Message_Icon
        Get
            Return _mess_Icon
        End Get
        Set(value As Message_Icon)
            _mess_Icon = value
            ' Info (2), warning (8) and Message through Case Else change only the image, so the
            ' title panel keeps whatever colour it had before; for example Err3 (7) gives the stop
            ' image on dark red 102,0,0, while No (5) gives that same image on dim gray.
            Select Case value
                Case Is = 0
                    pic_Logo.Image = My.Resources.Resources.accept
                    p_Title.BackColor = Color.Green
                Case Is = 3
                    pic_Logo.Image = My.Resources.Resources.ask
                    p_Title.BackColor = Color.Purple
                Case Is = 1
                    pic_Logo.Image = My.Resources.Resources.Error2
                    p_Title.BackColor = Color.Red
                Case Is = 7
                    pic_Logo.Image = My.Resources.Resources._Stop
                    p_Title.BackColor = Color.FromArgb(102, 0, 0)
                Case Is = 2
                    pic_Logo.Image = My.Resources.Resources.Info
                Case Is = 8
                    pic_Logo.Image = My.Resources.Resources.dw
                Case Is = 5
                    pic_Logo.Image = My.Resources.Resources._Stop
                    p_Title.BackColor = Color.DimGray
                Case Is = 6
                    pic_Logo.Image = My.Resources.Resources.ok3
                    p_Title.BackColor = Color.DarkGreen
                Case Else
                    pic_Logo.Image = My.Resources.Resources.Message
            End Select
        End Set
    End Property

    Private Sub butt_Yes_Click(sender As Object, e As EventArgs) Handles butt_Yes.Click
        Me.Close()
    End Sub
End Class
