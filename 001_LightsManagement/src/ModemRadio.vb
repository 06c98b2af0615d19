''' <summary>
''' How the radio modem is reached: a serial port, or UDP from PortLocal to AddresseDistante and
''' PortDistant. A new install uses the network link on this machine.
''' </summary>
Public Class ModemRadio
    Public UtiliserPortCom As Boolean = False
    Public PortCom As String = "COM1"
    Public PortLocal As Integer = 10001
    Public AddresseDistante As String = "127.0.0.1"
    Public PortDistant As Integer = 10000
    Public ModeLecture As Boolean = False
End Class
