' Applies device and key settings supplied in a Server_Pod folder beside the application folder,
' and reports the version recorded in its Config.ini. Check_POD is the entry point: it reads the
' version, may delete the pushed files when this installation's Sc is in the no_update list, and
' only proceeds when OK.ini allows an update. For each enabled device it reloads that device's
' settings file and writes a timestamp back to OK.ini. The get_*_Server_POD helpers locate the
' files under SYS_POD and return an empty string when nothing is found, so callers fall back to
' the PPara paths.
Imports Esc_Print
Imports smartOneLight

Public Module Server_POD
    Public Function Check_POD() As String
        Dim sOkFile, SConfig As String
        Dim NoUpDataMdz, sPODSourceDir, sCanUpdate As String
        Dim FN1 As String = My.Computer.FileSystem.GetParentPath(AppPath)
        sPODSourceDir = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod"
        sOkFile = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\OK.ini"
        SConfig = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\Config.ini"

        Dim rDevVer As String = "------"

        rDevVer = smartOneLight.Tools.RIni(SConfig, "ver", "ver", "0.0.0.0")
        If rDevVer = "" Then
            rDevVer = "0.0.0.0"
        End If

        If Not My.Computer.FileSystem.DirectoryExists(sPODSourceDir) Then Return rDevVer

        NoUpDataMdz = smartOneLight.Tools.RIni(SConfig, "no_update", "mdz", "")
        If Not NoUpDataMdz = "" Then
            ' When the current Sc is listed, the pushed archive and SYS_POD are removed. Every
            ' get_* lookup below then returns "", and the device loads fall back to the PPara
            ' files.
            If smartOneLight.Tools.CheckScInList(NoUpDataMdz, XsSet.XsUse.Sc) Then
                If My.Computer.FileSystem.FileExists(sPODSourceDir & "\Server_Pod.rar") Then My.Computer.FileSystem.DeleteFile(sPODSourceDir & "\Server_Pod.rar")
                If My.Computer.FileSystem.DirectoryExists(sPODSourceDir & "\SYS_POD") Then My.Computer.FileSystem.DeleteDirectory(sPODSourceDir & "\SYS_POD", FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        End If

        sCanUpdate = ""
        sCanUpdate = smartOneLight.Tools.RIni(sOkFile, "info", "Can_update", "N")
        ' Only the exact value "Y" proceeds. The final write replaces it with "OVER:" plus a
        ' timestamp, so the files are applied once until Can_update is set back to "Y".
        If Not sCanUpdate = "Y" Then Return rDevVer

        Dim S As String = "", SMs As String = ""
        S = Get_Key_Server_POD()
        SMs = Get_Key_Ms_Server_POD()
        ' If no Key_Ms file was pushed, a KeyMs.ini in the application's parent folder is used
        ' instead.
        If SMs = "" Then SMs = FN1 & "\KeyMs.ini"
        If Not S = "" Then
            Kproc.SetFile(S, SMs, "NOMARKET")
            smartOneLight.Tools.WIni(sOkFile, "Update_info", "Key", "Update_OK:" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss"))
        End If

        If XsUse.isTrue(XsUse.Para.Ifshow.Value) Then
            S = Get_Display_Server_POD()
            If S = "" Then S = PPara.DispPlayFile.Value
            oEscDisPlay.LoadFile(PrintClass.E_device.显示屏, S, "", PPara.DisplayPort.Value, PPara.DisplayBaudRate.Value, PPara, "N")
            smartOneLight.Tools.WIni(sOkFile, "Update_info", "Key", "Update_OK:" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss"))
        End If

        If XsUse.isTrue(XsUse.Para.Open.Value) Then
            S = Get_OpenBox_Server_POD()
            If S = "" Then S = PPara.OpenBoxFile.Value
            oEscOpenBox.LoadFile(PrintClass.E_device.钱箱, S, "", PPara.PrintPort.Value, PPara.PrintBaudRate.Value, PPara, "N")
            ' The cash drawer shares the printer's serial port object when the printer uses a COM
            ' port, because both loads are given PrintPort.
            If oEscOpenBox.PrintData.Setting IsNot Nothing Then
                If oEscPrint.getIsCom Then oEscOpenBox.PrintData.Print.axcom = oEscPrint.PrintData.Print.axcom
            End If
            smartOneLight.Tools.WIni(sOkFile, "Update_info", "OpenBox", "Update_OK:" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss"))
        End If
        If XsUse.isTrue(XsUse.Para.Print.Value) Then
            S = Get_Print_Server_POD()
            If S = "" Then S = PPara.PrintFile.Value
            oEscPrint.LoadFile(PrintClass.E_device.打印, S, "c:\PrevPrint.jpg", PPara.PrintPort.Value, PPara.PrintBaudRate.Value, PPara, "N")
            smartOneLight.Tools.WIni(sOkFile, "Update_info", "Print", "Update_OK:" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss"))
        End If
        smartOneLight.Tools.WIni(sOkFile, "info", "Can_update", "OVER:" & Format(Date.Now, "yyyy-MM-dd HH:mm:ss"))

        Return rDevVer
    End Function


    ''' <summary>
    ''' One display file name in PPara, compared case-insensitively, selects a dedicated display
    ''' file. Any other name uses the generic display file. If the chosen file is absent, this
    ''' returns "" rather than trying the other one.
    ''' </summary>
    Public Function get_Display_Server_POD() As String
        Dim sFile As String = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\SYS_POD\Pos_print"
        If Not My.Computer.FileSystem.DirectoryExists(sFile) Then Return ""
        If UCase(PPara.DispPlayFile.Value) = UCase("LCD中文双行") Then
            If Not My.Computer.FileSystem.FileExists(sFile & "\顾客显示牌LCD中文双行.Ini") Then Return ""
            Return sFile & "\顾客显示牌LCD中文双行.Ini"
        End If
        If Not My.Computer.FileSystem.FileExists(sFile & "\顾客显示牌.Ini") Then Return ""
        Return sFile & "\顾客显示牌.Ini"
    End Function
    Public Function get_OpenBox_Server_POD() As String
        Dim sFile As String = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\SYS_POD\Pos_print"
        If Not My.Computer.FileSystem.DirectoryExists(sFile) Then Return ""

        If Not My.Computer.FileSystem.FileExists(sFile & "\钱箱.Ini") Then Return ""
        Return sFile & "\钱箱.Ini"
    End Function
    Public Function get_Print_Server_POD() As String
        Dim sFile As String = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\SYS_POD\Pos_print"
        Dim sPrintFile As String
        If Not My.Computer.FileSystem.DirectoryExists(sFile) Then Return ""
        sPrintFile = get_Use_File(sFile)
        Return sPrintFile
    End Function
    Public Function get_Help_Server_POD() As String
        Dim sFile As String = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\SYS_POD\Help"
        Dim sPrintFile As String
        If Not My.Computer.FileSystem.DirectoryExists(sFile) Then Return ""
        sPrintFile = get_Use_File(sFile)
        Return sPrintFile
    End Function
    Public Function get_Key_Server_POD() As String
        Dim sFile As String = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\SYS_POD\Key"
        Dim sPrintFile As String
        If Not My.Computer.FileSystem.DirectoryExists(sFile) Then Return ""
        sPrintFile = get_Use_File(sFile)
        Return sPrintFile
    End Function
    Public Function get_Key_Ms_Server_POD() As String
        Dim sFile As String = My.Computer.FileSystem.GetParentPath(AppPath) & "\Server_Pod\SYS_POD\Key_Ms"
        Dim sPrintFile As String
        If Not My.Computer.FileSystem.DirectoryExists(sFile) Then Return ""
        sPrintFile = get_Use_File(sFile)
        Return sPrintFile
    End Function

    ''' <summary>
    ''' If the folder holds exactly one file, that file is returned whether or not it is marked.
    ''' Otherwise only files marked by check_Use_In_FileName are considered, and the one written
    ''' most recently wins. For example, with "a(USE).ini" and "b.ini", b is skipped, so a is
    ''' returned. An empty folder or no marked file gives "". A missing folder makes GetFiles throw,
    ''' which is why callers check that the folder exists first.
    ''' </summary>
    Public Function get_Use_File(ByVal sPath As String) As String
        Dim usefiles As New List(Of Use_File_Item)
        Dim useitems As Use_File_Item = Nothing
        Dim lastDate As String = ""
        Dim aryLongFile() As String = Nothing
        Dim sLongFile As String = ""
        Dim fi As System.IO.FileInfo
        aryLongFile = System.IO.Directory.GetFiles(sPath)
        If aryLongFile.Length = 1 Then Return aryLongFile(0)
        For Each sLongFile In aryLongFile
            If Not check_Use_In_FileName(sLongFile) Then Continue For
            fi = New IO.FileInfo(sLongFile)
            ' The timestamp is stored as text in a year-first, zero-padded format, so ordinal
            ' string order matches time order.
            lastDate = Format(fi.LastWriteTime, "yyyy-MM-dd HH:mm:ss")
            useitems = New Use_File_Item
            useitems.File = sLongFile
            useitems.change_Date = lastDate
            usefiles.Add(useitems)
        Next
        If usefiles.Count <= 0 Then
            Return ""
        End If
        ' Compare sorts newest first, so element 0 is the latest marked file. Files with equal
        ' timestamps may come out in either order.
        usefiles.Sort(AddressOf Compare)
        Return usefiles(0).File

    End Function
    ''' <summary>
    ''' A file name counts as marked when it starts with four underscores or contains any one of the
    ''' four parenthesised tags.
    ''' </summary>
    Private Function check_Use_In_FileName(ByVal sLongFile As String) As Boolean
        Dim sFile As String = ""
        sFile = System.IO.Path.GetFileName(sLongFile)
        If Mid(sFile, 1, 4) = "____" Then Return True
        If sFile.Contains("(使用)") Then Return True
        If sFile.Contains("(默认)") Then Return True
        If sFile.Contains("(USE)") Then Return True
        If sFile.Contains("(当前)") Then Return True
        Return False
    End Function
    ''' <summary>
    ''' The arguments are swapped in CompareOrdinal, which makes the sort descending. For example,
    ''' "…10:05:00" sorts before "…09:30:00".
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer
        Dim i1 As Use_File_Item = x
        Dim i2 As Use_File_Item = y
        Return String.CompareOrdinal(i2.change_Date, i1.change_Date)

    End Function
    Private Class Use_File_Item
        Public File As String = ""
        Public change_Date As String = ""
    End Class

End Module
