Imports System.IO

Namespace VerUpdateTools
    ''' <summary>
    ''' 准备升级. 同步服务把程序的升级包下载到 WcfUpdatePath\(程序)\(程序).Rar, 版本在同目录
    ''' Ver.Ini [Ver] Ver; 比当前版本新时复制到 WcfUpdatePath\(程序)\(程序)\(程序).Rar, 引导程序由此升级.
    ''' </summary>
    Public Class VerUpdateTools
        ''' <summary>
        ''' Supplies WcfUpdatePath, the root folder that holds one sub-folder per program.
        ''' </summary>
        Public Para As ParaInfoClass.ParaInfo = New ParaInfoClass.ParaInfo

        Public Sub Copy_Update_Rar_To_Can(ByVal sApp As String, ByVal sCurVer As String)
            If Not Directory.Exists(Para.WcfUpdatePath) Then Exit Sub
            For Each sDir As String In Directory.GetDirectories(Para.WcfUpdatePath)
                Dim sName As String = Path.GetFileName(sDir)
                ' The folder name is compared without regard to case, so a folder "POS" matches
                ' sApp "pos".
                If Not String.Equals(sName, sApp, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim sRar As String = Path.Combine(sDir, sName & ".Rar")
                Dim sVer As String = smartOneLight.Tools.RIni(Path.Combine(sDir, "Ver.Ini"), "Ver", "Ver", "")
                ' A missing package, or a version that is not newer, ends the whole search. Only
                ' the first folder that matches sApp is ever looked at.
                If Not File.Exists(sRar) OrElse Not IsNewer(sVer, sCurVer) Then Exit Sub
                Directory.CreateDirectory(Path.Combine(sDir, sName))
                ' Overwrite is True, so a package copied on an earlier run is replaced.
                File.Copy(sRar, Path.Combine(sDir, sName, sName & ".Rar"), True)
                Exit Sub
            Next
        End Sub

        Private Shared Function IsNewer(ByVal sVer As String, ByVal sCurVer As String) As Boolean
            Dim v1 As Version = Nothing, v2 As Version = Nothing
            ' When both strings parse as System.Version, they are compared numerically, e.g.
            ' "1.10.0" is newer than "1.9.0". And evaluates both TryParse calls, so v1 and v2 are
            ' both filled before the comparison.
            If Version.TryParse(sVer, v1) And Version.TryParse(sCurVer, v2) Then Return v1 > v2
            ' Fallback is an ordinal string comparison, under which "1.10" sorts before "1.9". An
            ' empty sVer is never newer.
            Return sVer <> "" And String.Compare(sVer, sCurVer, StringComparison.Ordinal) > 0
        End Function
    End Class
End Namespace
