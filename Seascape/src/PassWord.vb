' Password entry checked on Enter against PublicDim.CurrentSky.Password: PasswordOk carries the
' accepted text, and EscKey fires on Escape or after the fifth wrong entry. Load links NumKey1 to
' the text box.
Imports TouchPro
Public Class PassWord
    Public Event PasswordOk(ByVal sPassword As String)
    Public Event EscKey()
    Public Overrides Property Text() As String
        Get
            Return txtPass.Text
        End Get
        Set(ByVal value As String)
            txtPass.Text = value
        End Set
    End Property
    Public ScreenKeyBorad
    Private Sub txtPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPass.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            RaiseEvent EscKey()
        End If
        ' Backspace clears the whole entry, not just one character.
        If (e.KeyCode = Keys.Back) Then
            txtPass.Text = ""
            e.Handled = True
        End If
        If (e.KeyCode = Keys.Enter) Then
            If (Text.Trim = "") Then
                labError.Text = "请输入密码!!密码不能是空白"
                txtPass.Focus()
            ElseIf (Text.Trim <> PublicDim.CurrentSky.Password) Then
                ' Cs starts at 1 against AllCs 5, so the first failure shows 4 chances and Cs then
                ' becomes 2.
                labError.Text = "错误!!密码输入错误!您还有【" + CShort(AllCs - Cs).ToString + "】次机会"
                txtPass.Focus()
                Cs = Cs + 1
                Text = ""
                ' Cs reaches 6 on the fifth failure, right after the message has shown 0 chances.
                If (Cs >= AllCs + 1) Then
                    RaiseEvent EscKey()
                End If
            Else
                ' Copied first because clearing Text empties txtPass; the untrimmed text is what
                ' gets passed on.
                Dim sPass As String = txtPass.Text
                Text = ""
                RaiseEvent PasswordOk(sPass)
            End If
        End If
    End Sub
    Private Cs As Short = 1
    Private AllCs As Short = 5

    Private Sub PassWord_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPass.BackColor = Panel1.BackColor
        Me.NumKey1.ObjMe = Me.txtPass
    End Sub
End Class
