''' <summary>A touch on a control: press and release at (x, 2) through its own OnMouseDown/OnMouseUp.</summary>
Friend Module Touch
    Friend Sub Press(ByVal oControl As Control, Optional ByVal x As Integer = 2)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, 2, 0)
        For Each sName As String In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oControl, {e})
        Next
    End Sub
End Module
