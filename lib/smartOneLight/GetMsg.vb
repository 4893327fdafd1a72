Namespace smartOneLight
    ''' <summary>Holds GetMsg apart from Tools, so that MicrocodeStrIoClass.GetMsg wins where both are imported.</summary>
    Public Module MsgModule
        Public Class GetMsg
            ''' <summary>Yes/No question; sDefault "YES" makes Yes the default button. Returns "Y" or "N".</summary>
            Public Shared Function YesNo(ByVal sMsg As String, ByVal sDefault As String, ByVal sTitle As String) As String
                If Tools.Shown(sMsg) Then Return Tools.SilentYesNo
                Dim nDefault As MessageBoxDefaultButton = If(UCase(sDefault) = "YES", MessageBoxDefaultButton.Button1, MessageBoxDefaultButton.Button2)
                Return If(MessageBox.Show(sMsg, sTitle, MessageBoxButtons.YesNo, MessageBoxIcon.Question, nDefault) = DialogResult.Yes, "Y", "N")
            End Function
        End Class
    End Module
End Namespace
