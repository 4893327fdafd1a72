' Touch-list subclass whose constructor only runs the designer's InitializeComponent.
Partial Public Class SeekList
    Inherits GroupPageBrower.TouchList

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

    End Sub
End Class
