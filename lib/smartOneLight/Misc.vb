Imports System.IO
Imports System.Runtime.CompilerServices

Namespace smartOneLight
    Public Class Dir_File
        ''' <summary>Opens a text file in the system's viewer; dWait waits until it is closed.</summary>
        Public Shared Sub OpenTextFile(ByVal sFile As String, ByVal dWait As Boolean)
            Dim p As Process = Process.Start(sFile)
            If dWait AndAlso p IsNot Nothing Then p.WaitForExit()
        End Sub
    End Class

    Public Module DbTool
        ''' <summary>Row count of the table, 0 for Nothing.</summary>
        <Extension>
        Public Function checkDataTableHaveRows(ByVal dTab As DataTable) As Integer
            Return If(dTab Is Nothing, 0, dTab.Rows.Count)
        End Function
    End Module

    Public Class ImageTools
        ''' <summary>Loads an image without keeping the file open.</summary>
        Public Shared Function loadImageFromFile(ByVal sFile As String) As Image
            Return Image.FromStream(New MemoryStream(File.ReadAllBytes(sFile)))
        End Function
    End Class

    ' Imported by the payment forms; nothing in them is used.
    Public Class CommClass
    End Class

    Public Class easymsg
    End Class
End Namespace
