' Stand-in for the radio modem and the lights behind it (a device), for trying LightsManagement
' without the hardware.
'   mono ModemRadio.exe [PortLocal [PortProgramme]]   UDP, 10000 and 10001 unless told
'   mono ModemRadio.exe /dev/pts/N                    the far end of socat's pty pair
' Each order frame with a good CRC is printed, the light keeps its colour (a number over 90, the
' general 100 or a block's general number, sets every light: the stand-in does not know the blocks)
' and the sender gets the acknowledgement; a state request is answered with the light's own colour.
' A line "number colour" typed here sets that light's colour and sends a request frame to the program.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports Chronelec.Fonctions

Module Programme
    Private Const DEMANDE_ETAT As Byte = 8
    Private _Couleurs(100) As Byte
    Private _Udp As UdpClient
    Private _Programme As IPEndPoint
    Private _Port As FileStream

    Sub Main(Arguments() As String)
        If Arguments.Length > 0 AndAlso Arguments(0).StartsWith("/") Then
            _Port = New FileStream(Arguments(0), FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
            Console.WriteLine("Modem on " & Arguments(0))
        Else
            Dim PortLocal As Integer = If(Arguments.Length > 0, CInt(Arguments(0)), 10000)
            _Programme = New IPEndPoint(IPAddress.Loopback, If(Arguments.Length > 1, CInt(Arguments(1)), 10001))
            _Udp = New UdpClient(New IPEndPoint(IPAddress.Loopback, PortLocal))
            Console.WriteLine("Modem on UDP port " & PortLocal)
        End If
        Dim Lecture As New Thread(AddressOf Recevoir) With {.IsBackground = True}
        Lecture.Start()
        Do
            Dim Ligne As String = Console.ReadLine()
            If Ligne Is Nothing Then Exit Do
            Dim Parties() As String = Ligne.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
            If Parties.Length = 2 Then
                Regler(CByte(Parties(0)), CByte(Parties(1)))
                Envoyer(Trame(CByte(Parties(0)), CByte(Parties(1))))
            End If
        Loop
    End Sub

    ''' <summary>AA AA 2D D4, number twice, colour twice, track 1, identifier 0, CRC high then low.</summary>
    Private Function Trame(Numero As Byte, Couleur As Byte) As Byte()
        Dim Octets() As Byte = {&HAA, &HAA, &H2D, &HD4, Numero, Numero, Couleur, Couleur, 1, 0, 0, 0}
        Dim Controle As UInteger = CRC.CalculerCrcInverser(Octets, &H8408, &HFFFF, 4, 9)
        Octets(10) = CByte(Controle \ 256)
        Octets(11) = CByte(Controle Mod 256)
        Return Octets
    End Function

    Private Sub Envoyer(Octets() As Byte)
        If _Port IsNot Nothing Then
            _Port.Write(Octets, 0, Octets.Length)
            _Port.Flush()
        Else
            _Udp.Send(Octets, Octets.Length, _Programme)
        End If
    End Sub

    Private Sub Recevoir()
        Dim Tampon As New List(Of Byte)
        Dim Lu(255) As Byte
        Do
            If _Port IsNot Nothing Then
                Dim Nombre As Integer = _Port.Read(Lu, 0, Lu.Length)
                If Nombre <= 0 Then Exit Do
                Tampon.AddRange(Lu.Take(Nombre))
            Else
                Dim Distant As New IPEndPoint(IPAddress.Any, 0)
                Tampon.AddRange(_Udp.Receive(Distant))
                _Programme = Distant
            End If
            Traiter(Tampon)
        Loop
    End Sub

    ''' <summary>The light takes the colour; a number over 90 sets every light.</summary>
    Private Sub Regler(Numero As Byte, Couleur As Byte)
        If Numero > 90 Then
            For n As Integer = 0 To 100
                _Couleurs(n) = Couleur
            Next
        Else
            _Couleurs(Numero) = Couleur
        End If
    End Sub

    ''' <summary>Handles each whole frame in the buffer and keeps a frame cut at its end.</summary>
    Private Sub Traiter(Tampon As List(Of Byte))
        Do
            Dim Debut As Integer = -1
            For i As Integer = 0 To Tampon.Count - 4
                If Tampon(i) = &HAA AndAlso Tampon(i + 1) = &HAA AndAlso Tampon(i + 2) = &H2D AndAlso Tampon(i + 3) = &HD4 Then
                    Debut = i
                    Exit For
                End If
            Next
            If Debut = -1 OrElse Tampon.Count - Debut < 12 Then Exit Do
            Dim Octets() As Byte = Tampon.Skip(Debut).Take(12).ToArray()
            Tampon.RemoveRange(0, Debut + 12)
            If CRC.CalculerCrcInverser(Octets, &H8408, &HFFFF, 4, 9) <> Octets(10) * 256UI + Octets(11) Then Continue Do
            Dim Numero As Byte = Octets(4), Couleur As Byte = Octets(6)
            Console.WriteLine("Light " & Numero & " colour " & Couleur)
            If Couleur = DEMANDE_ETAT Then
                Couleur = _Couleurs(Math.Min(Numero, CByte(100)))
            Else
                Regler(Numero, Couleur)
            End If
            Dim Ack() As Byte = {6, Numero, Couleur, Octets(8), 0, 0}
            Dim Controle As UInteger = CRC.CalculerCrcInverser(Ack, &H8408, &HFFFF, 0, 3)
            Ack(4) = CByte(Controle \ 256)
            Ack(5) = CByte(Controle Mod 256)
            Envoyer(Ack)
        Loop
    End Sub
End Module
