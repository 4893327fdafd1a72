''' <summary>
''' Displays sShow and sTitle and closes on a picture box click, Escape or the "QXXS" key. When
''' dAutoClose is set, the close button and hint are hidden and key handling is bypassed. Mode only
''' toggles Pic.
''' </summary>
Public Class frmMustShowUpdate

    Public sShow As String = ""
    Public sTitle As String = ""
    Public dAutoClose As Boolean = False

    Private _CancKey As Integer = 0
    Private Sub frmMustShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowForm()
    End Sub

    Private _iTime As Int16 = 0

    Private _Mode As String = ""

    Public Property Mode() As String
        Get
            Return _Mode
        End Get
        Set(ByVal value As String)
            _Mode = value

            ' UCase leaves the Chinese text unchanged, so Pic appears only for an exact match.
            Select Case UCase(value)
                Case "生日快乐"
                    Pic.Visible = True
                Case Else
                    Pic.Visible = False

            End Select

        End Set
    End Property
    ''' <summary>
    ''' Runs on load and reads the public fields, so it can be called again after changing them to
    ''' refresh the display.
    ''' </summary>
    Public Sub ShowForm()

        labMs.Text = sShow
        labTs.Text = sTitle

        '取消
        _CancKey = PublicDim.Kproc.GetKeysById("QXXS") '取消

        If dAutoClose Then
            PictureBox1.Visible = False
            Me.Label1.Text = ""
        Else
            PictureBox1.Visible = True
            Me.Label1.Text = "(按[ESC]或[取消]键退出)"
        End If

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' This branch returns without calling the base method, so the function yields False and no
        ' command key is processed, Escape included.
        If Me.dAutoClose Then

        Else
            If keyData = Keys.Escape Then
                Me.Close()
            End If

            If CInt(keyData) = _CancKey Then
                Me.Close()
            End If

            Return MyBase.ProcessCmdKey(msg, keyData)
        End If

    End Function

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub

    Private Sub frmMustShowUpdate_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged

    End Sub

End Class
