' Stand-in for the MSComm serial-port control, over System.IO.Ports.SerialPort.
Imports System.IO.Ports

Namespace MSCommLib
    Public Class MSComm
        Private oPort As New SerialPort
        Private sSettings As String = "9600,n,8,1"

        ''' <summary>The port number n of COMn.</summary>
        Public Property CommPort As Short
            Get
                Return CShort(Val(Mid(oPort.PortName, 4)))
            End Get
            Set(ByVal value As Short)
                oPort.PortName = "COM" & value.ToString
            End Set
        End Property

        ''' <summary>"baud,parity,data bits,stop bits", e.g. "9600,n,8,1"; the port takes the baud rate.</summary>
        Public Property Settings As String
            Get
                Return sSettings
            End Get
            Set(ByVal value As String)
                sSettings = value
                Dim nBaud As Integer = CInt(Val(value.Split(","c)(0)))
                If nBaud > 0 Then oPort.BaudRate = nBaud
            End Set
        End Property

        ''' <summary>What the port has received since the last read; the first read opens the port.</summary>
        Public ReadOnly Property Input As String
            Get
                If Not oPort.IsOpen Then oPort.Open()
                Return oPort.ReadExisting()
            End Get
        End Property
    End Class
End Namespace
