' Stand-in for the Esc_Print device library: the ESC/POS receipt printer, the customer pole display
' and the cash drawer. There is no device here: what would reach a device is appended, readable, to
' a file under Tools.DevicePath (打印.txt for the printer and Net_port, 显示屏.txt, 钱箱.txt), each
' sending headed by a line "---- device port baud time ----". Control characters (ESC commands)
' are written as <1B>.
'
' Template format (the files PPara.PrintFile, DispPlayFile and OpenBoxFile name; a name without a
' folder is looked for in <AppPath>..\PosPrint\): plain UTF-8 text, sent line by line.
'   {field}        is replaced by ReplFieldValue(field, -1) (a head field).
'   [loop table]   starts a block that runs up to the line [end]; the block is sent once per row
'   ...            0 .. GetForNum(table)-1, and its {field} are replaced by ReplFieldValue(field, row).
'   [end]
' Everything else is sent as it stands. The drawer's template has no fields: sending it opens the
' drawer.
Imports System.IO

Namespace Esc_Print
    Public Class PrintClass
        Public Enum E_device
            显示屏
            钱箱
            打印
            Net_port
        End Enum

        Public Delegate Function D_ReplFieldValue(ByVal sField As String, ByVal nRow As Integer) As String
        Public Delegate Function D_GetForNum(ByVal sTable As String) As Integer

        ''' <summary>Value of a field: nRow = -1 for a head field, else the row of a loop table.</summary>
        Public ReplFieldValue As D_ReplFieldValue
        ''' <summary>Row count of a loop table ("xs" lines, "xsfk" payments).</summary>
        Public GetForNum As D_GetForNum

        Public PrintData As New EscData

        ''' <summary>Loads the device's template and port. The preview image and the last two
        ''' arguments are not used here. A missing template leaves PrintData.Setting Nothing.</summary>
        Public Sub LoadFile(ByVal eDevice As E_device, ByVal sTemplate As String, ByVal sPrevImage As String, ByVal sPort As String, ByVal sBaud As String, ByVal oPara As Object, ByVal s As String)
            Dim oSet As New EscSetting
            oSet.Device = eDevice
            oSet.Port = sPort
            oSet.Baud = sBaud
            PrintData.Setting = Nothing
            PrintData.Print.axcom = Nothing
            If sTemplate Is Nothing OrElse sTemplate.Trim = "" Then Exit Sub
            oSet.FileName = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "PosPrint", sTemplate))
            If Not File.Exists(oSet.FileName) Then Exit Sub
            oSet.Lines = File.ReadAllLines(oSet.FileName)
            If getIsComPort(sPort) Then
                PrintData.Print.axcom = New MSCommLib.MSComm
                PrintData.Print.axcom.CommPort = CShort(Val(Mid(sPort.Trim, 4)))
                PrintData.Print.axcom.Settings = sBaud
            End If
            PrintData.Setting = oSet
        End Sub

        ''' <summary>True when the device sits on a COM port.</summary>
        Public ReadOnly Property getIsCom As Boolean
            Get
                If PrintData.Setting Is Nothing Then Return False
                Return getIsComPort(PrintData.Setting.Port)
            End Get
        End Property

        ''' <summary>Fills the loaded template through ReplFieldValue and GetForNum and sends it. A
        ''' receipt is kept as the last receipt, and is printed only while Tools.isPrint or
        ''' Tools.isForce_Print is set.</summary>
        Public Function PrintOut() As Boolean
            Dim oSet As EscSetting = PrintData.Setting
            If oSet Is Nothing Then Return False
            Dim sText As String = Tools.Render(oSet.Lines, AddressOf FieldValue, AddressOf RowCount)
            If oSet.Device = E_device.打印 Then
                Directory.CreateDirectory(Tools.DevicePath)
                File.WriteAllText(Path.Combine(Tools.DevicePath, "打印_Back.txt"), sText)
                If Not (Tools.isPrint Or Tools.isForce_Print) Then Return False
            End If
            PrintData.printString(sText)
            Return True
        End Function

        ''' <summary>Prints the last receipt again.</summary>
        Public Sub PrintBackFile()
            Dim sFile As String = Path.Combine(Tools.DevicePath, "打印_Back.txt")
            If Not File.Exists(sFile) Then Exit Sub
            PrintData.printString(File.ReadAllText(sFile))
        End Sub

        Private Function FieldValue(ByVal sTable As String, ByVal sField As String, ByVal nRow As Integer) As String
            If ReplFieldValue Is Nothing Then Return ""
            Return ReplFieldValue(sField, nRow)
        End Function

        Private Function RowCount(ByVal sTable As String) As Integer
            If GetForNum Is Nothing Then Return 0
            Return GetForNum(sTable)
        End Function

        Private Shared Function getIsComPort(ByVal sPort As String) As Boolean
            If sPort Is Nothing Then Return False
            Return sPort.Trim.ToUpper.StartsWith("COM")
        End Function
    End Class

    ''' <summary>What LoadFile loaded: device, template and port.</summary>
    Public Class EscSetting
        Public Device As PrintClass.E_device
        Public FileName As String = ""
        Public Lines() As String = {}
        Public Port As String = ""
        Public Baud As String = ""
    End Class

    ''' <summary>The device's port: a COM device holds its serial control, which the drawer may
    ''' share with the printer.</summary>
    Public Class EscPort
        Public axcom As MSCommLib.MSComm
    End Class

    Public Class EscData
        ''' <summary>Nothing until a template is loaded.</summary>
        Public Setting As EscSetting
        Public Print As New EscPort

        ''' <summary>Sends text to the device as it stands. A device without a loaded template
        ''' gets nothing.</summary>
        Public Sub printString(ByVal sText As String)
            If Setting Is Nothing Then Exit Sub
            Dim sPort As String = Setting.Port
            If Print.axcom IsNot Nothing Then sPort = "COM" & Print.axcom.CommPort.ToString
            Dim sFile As String = Setting.Device.ToString
            If Setting.Device = PrintClass.E_device.Net_port Then sFile = PrintClass.E_device.打印.ToString
            Tools.WriteDevice(sFile & ".txt", Setting.Device.ToString & " " & sPort & " " & Setting.Baud, sText)
        End Sub
    End Class
End Namespace
