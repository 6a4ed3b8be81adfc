' Stand-in for the serial port and the shift registers wired to its control lines, compiled in only
' by the build with -p:Stubs=true (there is no serial port here). Visual Basic takes this class
' before the framework's System.IO.Ports.SerialPort. It does the registers' work:
' - CD4094 chain, 40 outputs: each rising edge of RTS shifts the DTR level in. Each byte written
'   pulses the strobe, which latches the chain and prints "<PortName> 4094: <40 bits, oldest first>".
' - CD4021, 8 inputs from the variable SERIAL_4021 (8 characters of 0/1, unset: all 0): CD shows
'   input k+1, where k counts the rising edges of RTS since the last strobe, modulo 8.
' - CTS and DSR are high while SERIAL_CTS / SERIAL_DSR is "1".
Imports System.ComponentModel

Namespace Global.System.IO.Ports

    Public Class SerialPort
        Inherits Component

        Private chain As String = New String("0"c, 40)
        Private rts As Boolean
        Private clocks As Integer

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property Parity As Parity = Parity.None
        Public Property DataBits As Integer = 8
        Public Property Encoding As Global.System.Text.Encoding = Global.System.Text.Encoding.ASCII
        Public Property DtrEnable As Boolean

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub Open()
        End Sub

        Public Sub Close()
        End Sub

        Public Property RtsEnable As Boolean
            Get
                Return rts
            End Get
            Set(ByVal value As Boolean)
                If value And Not rts Then
                    chain = chain.Substring(1) & If(DtrEnable, "1", "0")
                    clocks += 1
                End If
                rts = value
            End Set
        End Property

        Public Sub Write(ByVal text As String)
            For n As Integer = 1 To Encoding.GetByteCount(text)
                Console.WriteLine(PortName & " 4094: " & chain)
            Next
            clocks = 0
        End Sub

        Public ReadOnly Property CDHolding As Boolean
            Get
                Dim inputs As String = Environment.GetEnvironmentVariable("SERIAL_4021") & "00000000"
                Return inputs.Chars(clocks Mod 8) = "1"c
            End Get
        End Property

        Public ReadOnly Property CtsHolding As Boolean
            Get
                Return Environment.GetEnvironmentVariable("SERIAL_CTS") = "1"
            End Get
        End Property

        Public ReadOnly Property DsrHolding As Boolean
            Get
                Return Environment.GetEnvironmentVariable("SERIAL_DSR") = "1"
            End Get
        End Property
    End Class
End Namespace
