Namespace GroupPageBrower
    ''' <summary>
    ''' The panel that holds the GmItem tiles of a PageController (its TouchListControl). The
    ''' tiles are its direct children, in the order they were added, at their designed places.
    ''' </summary>
    Public Class TouchList
        Inherits UserControl
    End Class
End Namespace
