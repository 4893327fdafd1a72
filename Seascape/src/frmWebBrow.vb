''' <summary>
''' Form that shows an HTML file in its browser control; set sHtmlFile before showing it, and
''' Escape, either 0 key or the close label closes it.
''' </summary>
Public Class frmWebBrow
    ''' <summary>
    ''' Must hold a valid URI or absolute path by Load, since New Uri throws on the empty default.
    ''' </summary>
    Public sHtmlFile As String = ""
    Private Sub frmWebBrow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        wB.Url = New Uri(Me.sHtmlFile)
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim ke As New KeyEventArgs(keyData Or Control.ModifierKeys)
        If ke.KeyCode = Keys.Escape Or ke.KeyCode = Keys.D0 Or ke.KeyCode = Keys.NumPad0 Then
            Me.Close()
        End If

        ' The key is still passed on even after Close was requested.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Public Sub setTitle(ByVal sTitle As String)
        Me.Text = sTitle
    End Sub

    Private Sub labClose_Click(sender As Object, e As EventArgs) Handles labClose.Click
        Me.Close()
    End Sub
End Class
