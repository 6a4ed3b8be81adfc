' Stand-in for My.Computer, compiled in only by the build with -p:Stubs=true: Visual Basic takes
' this class before the framework's Microsoft.VisualBasic.Devices.Computer. Its Ports hands out the
' serial port stand-in (SerialPort.vb); Audio and FileSystem stay the framework's own.
Imports System.IO.Ports

Namespace Global.Microsoft.VisualBasic.Devices

    Public Class Computer
        Inherits ServerComputer

        Public ReadOnly Property Audio As New Audio
        Public ReadOnly Property Ports As New Ports
    End Class

    Public Class Ports

        Public Function OpenSerialPort(ByVal portName As String, ByVal baudRate As Integer, ByVal parity As Parity, ByVal dataBits As Integer) As SerialPort
            Dim port As New SerialPort(Nothing)
            port.PortName = portName
            port.BaudRate = baudRate
            port.Parity = parity
            port.DataBits = dataBits
            port.Open()
            Return port
        End Function
    End Class
End Namespace
