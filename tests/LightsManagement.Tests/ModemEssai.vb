Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The radio modem on the test's side of a loopback UDP socket: records each frame the program
''' sends and, when told to, acknowledges it with the light's colour as the device does.
''' </summary>
Public Class ModemEssai
    Implements IDisposable
    Private ReadOnly _Udp As UdpClient
    Public ReadOnly Trames As New ConcurrentQueue(Of Byte())
    Public ReadOnly Couleurs(255) As Byte

    Public Sub New(Acquitter As Boolean, Optional Port As Integer = 10000)
        _Udp = New UdpClient(New IPEndPoint(IPAddress.Loopback, Port))
        Dim Lecture As New Threading.Thread(Sub()
                                                Try
                                                    Do
                                                        Dim Distant As New IPEndPoint(IPAddress.Any, 0)
                                                        Dim Trame() As Byte = _Udp.Receive(Distant)
                                                        Trames.Enqueue(Trame)
                                                        If Acquitter Then Acquittement(Trame)
                                                    Loop
                                                Catch ex As Exception
                                                End Try
                                            End Sub) With {.IsBackground = True}
        Lecture.Start()
    End Sub

    Private Sub Acquittement(Trame() As Byte)
        Dim Couleur As Byte = Trame(6)
        ' A general or block number (above 90) sets every light.
        If Couleur = 8 Then
            Couleur = Couleurs(Trame(4))
        ElseIf Trame(4) > 90 Then
            For n As Integer = 0 To 255 : Couleurs(n) = Couleur : Next
        Else
            Couleurs(Trame(4)) = Couleur
        End If
        Dim Ack() As Byte = {6, Trame(4), Couleur, Trame(8), 0, 0}
        Dim Crc As UInteger = Chronelec.Fonctions.CRC.CalculerCrcInverser(Ack, &H8408, &HFFFF, 0, 3)
        Ack(4) = CByte(Crc \ 256)
        Ack(5) = CByte(Crc Mod 256)
        Envoyer(Ack)
    End Sub

    Public Sub Envoyer(Octets() As Byte)
        _Udp.Send(Octets, Octets.Length, "127.0.0.1", 10001)
    End Sub

    ''' <summary>A request frame in the form the program writes.</summary>
    Public Shared Function Requete(Numero As Byte, Couleur As Byte) As Byte()
        Dim Octets() As Byte = {&HAA, &HAA, &H2D, &HD4, Numero, Numero, Couleur, Couleur, 1, 0, 0, 0}
        Dim Crc As UInteger = Chronelec.Fonctions.CRC.CalculerCrcInverser(Octets, &H8408, &HFFFF, 4, 9)
        Octets(10) = CByte(Crc \ 256)
        Octets(11) = CByte(Crc Mod 256)
        Return Octets
    End Function

    ''' <summary>Each frame received as "number:colour".</summary>
    Public Function Ordres() As List(Of String)
        Return Trames.Select(Function(T) T(4) & ":" & T(6)).ToList
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _Udp.Close()
    End Sub

    ''' <summary>Clicks a control as the mouse does.</summary>
    Public Shared Sub Cliquer(Controle As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controle, {EventArgs.Empty})
    End Sub
End Class
