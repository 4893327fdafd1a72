Imports GroupTools
Partial Public Class SeekItem
    Inherits iGroupItem
    Public sShow As String = ""
    Public sMs As String = ""
    Public Mode As E_mode = E_mode.sky

    Public Enum E_mode
        sky = 0
        skj = 1
        SaleMx = 2
        SaleTxtMx = 3
        SaleFlTxtMx = 4
        FillSky = 5
        FillSkj = 6
        FillJfSky = 7
        FillJfSkj = 8
    End Enum

    ''' <summary>
    ''' Copies sShow and sMs into the labels; nothing else refreshes them, so call this after
    ''' setting those fields.
    ''' </summary>
    Public Sub SetValue()
        labShow.Text = sShow
        labMs.Text = sMs
    End Sub
    Private Sub SeekItem_IndexChanged(ByVal index As Integer) Handles MyBase.IndexChanged
        ' Index is zero-based, so index 0 shows "1".
        Me.labIndex.Text = (index + 1).ToString()
    End Sub
End Class
