''' <summary>
''' Shows the text placed in sShow on load and closes on a picture box click or on the key code
''' registered as "QXXS".
''' </summary>
Public Class frmMustShow

    Public sShow As String
    Private _CancKey As Integer = 0
    Private Sub frmMustShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        labMs.Text = sShow

        '取消
        _CancKey = PublicDim.Kproc.GetKeysById("QXXS") '取消
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' keyData includes modifier flags, so only an exact match with the stored code closes the
        ' form.
        If CInt(keyData) = _CancKey Then
            Me.Close()
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
End Class
