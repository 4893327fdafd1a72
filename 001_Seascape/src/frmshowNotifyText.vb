Public Class frmshowNotifyText

    ''' <summary>
    ''' Stays 0 (Keys.None) until Load reads the configured cancel key.
    ''' </summary>
    Private _CancKey As Integer = 0
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim e As KeyEventArgs = New KeyEventArgs(keyData Or Control.ModifierKeys)
        ' KeyCode drops the modifier bits added above, so Escape or the cancel key closes the form
        ' even with Shift, Ctrl or Alt held.
        If e.KeyCode = Keys.Escape Or e.KeyCode = _CancKey Then
            Me.Close()
        End If
        ' The key is still passed on, so KeyDown may see it as well.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Public Sub setTitle(ByVal sTitle As String, ByVal sShow As String)
        Me.lab_Title.Text = sTitle
        Me.text_Show.Text = sShow
        ' Clears any selection and puts the caret at the start of the text.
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
    End Sub
  
    Private Sub butt_Esc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Esc.Click
        Me.Close()
    End Sub

    Private Sub wB_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs)
       
    End Sub
    

    Private Sub print()
        ' Empty text sends nothing to the printer.
        If Me.text_Show.Text.Length <= 0 Then
            Exit Sub
        End If
        oEscPrint.PrintData.printString(Me.text_Show.Text)
    End Sub
    Private Sub butt_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butt_Print.Click
        print()
    End Sub

End Class
