''' <summary>
''' Shows a title and a block of text in a dialog. The text comes either from the caller through
''' setTitle or, in Help mode, from the help file whose path Server_POD returns when the form loads,
''' so showMode must be set before loading. Escape or the configured cancel key closes the form. F8
''' or the print button sends non-empty text to oEscPrint.
''' </summary>
Public Class frmshowNotifyText

    ''' <summary>
    ''' Filled in Load, so before that only Escape closes the form.
    ''' </summary>
    Private _CancKey As Integer = 0
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' KeyCode strips the modifier bits, so the key matches Escape or _CancKey whatever
        ' modifiers are held.
        Dim e As KeyEventArgs = New KeyEventArgs(keyData Or Control.ModifierKeys)
        If e.KeyCode = Keys.Escape Or e.KeyCode = _CancKey Then
            Me.Close()
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Public Enum E_Show_Mode
        Text
        Help
    End Enum
    ''' <summary>Help 显示服务器下发的帮助文件 (Server_Pod\SYS_POD\Help)</summary>
    Public showMode As E_Show_Mode = E_Show_Mode.Text

    Public Sub setTitle(ByVal sTitle As String, ByVal sShow As String)
        Me.lab_Title.Text = sTitle
        Me.text_Show.Text = sShow
        ' Clears any highlight and puts the caret at the top of the text.
        Me.text_Show.SelectionLength = 0
        Me.text_Show.SelectionStart = 0
    End Sub
    Private Sub frm_ShowText_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Or e.KeyCode = _CancKey Then
            Me.Close()
            e.Handled = True
        End If

        If e.KeyCode = Keys.F8 Then
            print()
            e.Handled = True
        End If
    End Sub

    Private Sub frmshowText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        _CancKey = Kproc.GetKeysById("QXXS")
        If showMode = E_Show_Mode.Help Then
            Dim sHelp As String = Server_POD.get_Help_Server_POD()
            ' An empty path shows a placeholder message instead of reading a file.
            setTitle("帮助", If(sHelp = "", "没有帮助文件", My.Computer.FileSystem.ReadAllText(sHelp, smartOneLight.Tools.AnsiEncoding)))
        End If
    End Sub
  
    Private Sub butt_Esc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Esc.Click
        Me.Close()
    End Sub

    Private Sub wB_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
       
    End Sub
    

    Private Sub print()
        If Me.text_Show.Text.Length <= 0 Then
            Exit Sub
        End If
        oEscPrint.PrintData.printString(Me.text_Show.Text)
    End Sub
    Private Sub butt_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Print.Click
        print()
    End Sub

End Class
