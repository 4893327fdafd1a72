Namespace GroupTools
    ''' <summary>
    ''' Lets a tile (iGroupItem, GroupPageBrower.GmItem) see presses on its children, however deep
    ''' and whenever added.
    ''' </summary>
    Friend Module ChildWatch
        Friend Sub WatchMouse(ByVal oChild As Control, ByVal onDown As MouseEventHandler, ByVal onUp As MouseEventHandler)
            AddHandler oChild.MouseDown, onDown
            AddHandler oChild.MouseUp, onUp
            AddHandler oChild.ControlAdded, Sub(sender As Object, e As ControlEventArgs) WatchMouse(e.Control, onDown, onUp)
            For Each oSub As Control In oChild.Controls
                WatchMouse(oSub, onDown, onUp)
            Next
        End Sub
    End Module
End Namespace
