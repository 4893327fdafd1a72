''' <summary>
''' Shows oMenuItem's text as the title and Ms as the body; oMenuItem must be set before ShowMs.
''' </summary>
Public Class ProcMs
    Public oMenuItem As MenuItemClass
    Public Sub ShowMs()
        labTitle.Text = oMenuItem.text
        labMs.Text = oMenuItem.Ms
    End Sub
End Class
