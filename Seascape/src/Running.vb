''' <summary>
''' Topmost notice with no control box, so code that shows it must close it.
''' </summary>
Public Class Running

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

End Class
