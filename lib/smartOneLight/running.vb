Namespace smartOneLight
    ''' <summary>Topmost "please wait" box; its Text is the message it shows. Code that shows it closes it.</summary>
    Public Class running
        Inherits Form
        ''' <summary>
        ''' The label fills the whole client area, so the message sits centred in the 360 by 48 box
        ''' set in the constructor. This default text shows until Text is set.
        ''' </summary>
        Private labMsg As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "程序正在运行....请稍后.."}

        Public Sub New()
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.ControlBox = False
            Me.ShowInTaskbar = False
            Me.TopMost = True
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.ClientSize = New Size(360, 48)
            Me.Controls.Add(labMsg)
        End Sub

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                ' Text is overridable, so it can run while the base Form is still being built,
                ' before labMsg is initialized. The check lets such an early call through without
                ' failing, and later calls update the label too.
                If labMsg IsNot Nothing Then labMsg.Text = value
            End Set
        End Property
    End Class
End Namespace
