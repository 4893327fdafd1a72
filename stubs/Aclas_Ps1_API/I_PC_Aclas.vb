' Stand-in for the electronic-scale library (a price-computing scale on a serial port). There is no
' scale here: each key press on the scale is a line "key;weight" in the file
' Esc_Print.Tools.DevicePath\电子称.txt, which a person or a test writes; GetKeyAndWeight takes the
' first line out. Each price sent back to the scale is appended to 电子称价格.txt beside it.
Imports System.IO

Namespace Aclas_Ps1_API
    Public Interface I_PC_Aclas
        Sub CreateComm()
        ''' <summary>The port number n of COMn.</summary>
        Property ComPro As Integer
        Property iBaud As Integer
        Sub OpenPort()
        ''' <summary>Sends the unit price to the scale; False while the port is not open.</summary>
        Function setPrice(ByVal dPrice As Double) As Boolean
        ''' <summary>"key;weight" of the next key pressed on the scale, "" when none was.</summary>
        Function GetKeyAndWeight() As String
    End Interface

    Public Class Tools
        ''' <summary>The scale of the model named in the settings.</summary>
        Public Shared Function getAclasByType(ByVal sType As String) As I_PC_Aclas
            Return New Aclas_Ps1(sType)
        End Function
    End Class

    Public Class Aclas_Ps1
        Implements I_PC_Aclas

        Private sType As String
        Private bCreated As Boolean
        Private bOpen As Boolean

        Public Sub New(ByVal sScaleType As String)
            sType = sScaleType
        End Sub

        Public Property ComPro As Integer Implements I_PC_Aclas.ComPro
        Public Property iBaud As Integer Implements I_PC_Aclas.iBaud

        Public Sub CreateComm() Implements I_PC_Aclas.CreateComm
            bCreated = True
        End Sub

        Public Sub OpenPort() Implements I_PC_Aclas.OpenPort
            bOpen = bCreated
        End Sub

        Public Function setPrice(ByVal dPrice As Double) As Boolean Implements I_PC_Aclas.setPrice
            If Not bOpen Then Return False
            Esc_Print.Tools.WriteDevice("电子称价格.txt", sType & " COM" & ComPro.ToString & " " & iBaud.ToString, dPrice.ToString(Globalization.CultureInfo.InvariantCulture))
            Return True
        End Function

        Public Function GetKeyAndWeight() As String Implements I_PC_Aclas.GetKeyAndWeight
            Dim sFile As String = Path.Combine(Esc_Print.Tools.DevicePath, "电子称.txt")
            If Not bOpen OrElse Not File.Exists(sFile) Then Return ""
            Dim oLines As New List(Of String)(File.ReadAllLines(sFile))
            oLines.RemoveAll(Function(s) s.Trim = "")
            If oLines.Count = 0 Then Return ""
            Dim sKeyWeight As String = oLines(0).Trim
            oLines.RemoveAt(0)
            File.WriteAllLines(sFile, oLines.ToArray)
            Return sKeyWeight
        End Function
    End Class
End Namespace
