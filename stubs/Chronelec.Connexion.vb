' Stand-in for the maker's Chronelec.Connexion library: a UDP link and a serial port that keep
' the bytes received until the caller removes those it has handled.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace Chronelec.Connexion

    Public Class IpEventArgs
        Inherits EventArgs
        Public IpDistanteEndPoint As IPEndPoint
        Public Sub New(IpDistanteEndPoint As IPEndPoint)
            Me.IpDistanteEndPoint = IpDistanteEndPoint
        End Sub
    End Class

    ''' <summary>A UDP socket bound to the local port, with one receive buffer per remote end.</summary>
    Public Class UdpClient
        Public Encodage As Text.Encoding = Text.Encoding.Default
        Public Event DonneesRecues(sender As Object, e As IpEventArgs)
        Private _Socket As Sockets.UdpClient
        Private _Buffers As New Dictionary(Of String, List(Of Byte))

        Public Sub OuvrirConnexion(PortLocal As Integer, AdresseLocale As String, AdresseDistante As String, PortDistant As Integer)
            Dim Locale As IPAddress = If(AdresseLocale = "", IPAddress.Any, IPAddress.Parse(AdresseLocale))
            _Socket = New Sockets.UdpClient(New IPEndPoint(Locale, PortLocal))
            Dim Lecture As New Thread(AddressOf Recevoir) With {.IsBackground = True}
            Lecture.Start(_Socket)
        End Sub

        Public Sub FermerConnexion()
            If _Socket IsNot Nothing Then _Socket.Close()
            _Socket = Nothing
        End Sub

        Public Sub EnvoyerDonnees(Octets() As Byte, Adresse As String, Port As Integer)
            _Socket.Send(Octets, Octets.Length, Adresse, Port)
        End Sub

        Public Function ObtenirBufferClient(Distant As EndPoint) As Byte()
            SyncLock _Buffers
                Dim Buffer As List(Of Byte) = Nothing
                If _Buffers.TryGetValue(Distant.ToString, Buffer) Then Return Buffer.ToArray
                Return New Byte() {}
            End SyncLock
        End Function

        Public Sub SupprimerBufferClient(Distant As EndPoint, Nombre As Integer)
            SyncLock _Buffers
                Dim Buffer As List(Of Byte) = Nothing
                If _Buffers.TryGetValue(Distant.ToString, Buffer) Then Buffer.RemoveRange(0, Math.Min(Nombre, Buffer.Count))
            End SyncLock
        End Sub

        Private Sub Recevoir(Etat As Object)
            Dim Socket As Sockets.UdpClient = CType(Etat, Sockets.UdpClient)
            Do
                Dim Distant As New IPEndPoint(IPAddress.Any, 0)
                Dim Octets() As Byte
                Try
                    Octets = Socket.Receive(Distant)
                Catch ex As SocketException
                    If Socket.Client Is Nothing Then Exit Do
                    Continue Do
                Catch ex As ObjectDisposedException
                    Exit Do
                End Try
                SyncLock _Buffers
                    If Not _Buffers.ContainsKey(Distant.ToString) Then _Buffers(Distant.ToString) = New List(Of Byte)
                    _Buffers(Distant.ToString).AddRange(Octets)
                End SyncLock
                RaiseEvent DonneesRecues(Me, New IpEventArgs(Distant))
            Loop
        End Sub
    End Class

    ''' <summary>
    ''' A serial port that reads and writes the port's device file on a thread of its own, since
    ''' Mono's SerialPort cannot open a pseudo-terminal and never raises DataReceived. A blocked
    ''' read cannot be stopped, so each device keeps one reader for the process, and closing only
    ''' detaches the port from it.
    ''' </summary>
    Public Class SerialPort
        Inherits IO.Ports.SerialPort
        Public Event DonneesRecues(sender As Object, e As EventArgs)
        Private Shared ReadOnly _Lecteurs As New Dictionary(Of String, Lecteur)
        Private _Lecteur As Lecteur
        Private ReadOnly _Buffer As New List(Of Byte)

        Private Class Lecteur
            Public Flux As FileStream
            Public Port As SerialPort
        End Class

        Public Shared Function PortsDisponibles(Trier As Boolean) As String()
            Dim Ports() As String = IO.Ports.SerialPort.GetPortNames
            If Trier Then Array.Sort(Ports)
            Return Ports
        End Function

        Public Sub OuvrirConnexion(Port As String, Vitesse As Integer, Parite As IO.Ports.Parity, Bits As Integer, Arret As IO.Ports.StopBits)
            PortName = Port
            BaudRate = Vitesse
            Parity = Parite
            DataBits = Bits
            StopBits = Arret
            SyncLock _Lecteurs
                If Not _Lecteurs.TryGetValue(Port, _Lecteur) Then
                    If Not File.Exists(Port) Then Throw New IOException(Port & " : port not found")
                    _Lecteur = New Lecteur With {.Flux = New FileStream(Port, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)}
                    _Lecteurs(Port) = _Lecteur
                    Dim Lecture As New Thread(AddressOf Lire) With {.IsBackground = True}
                    Lecture.Start(Port)
                End If
                _Lecteur.Port = Me
            End SyncLock
        End Sub

        Public Sub FermerConnexion()
            SyncLock _Lecteurs
                If _Lecteur IsNot Nothing AndAlso _Lecteur.Port Is Me Then _Lecteur.Port = Nothing
                _Lecteur = Nothing
            End SyncLock
        End Sub

        Public Sub EnvoyerDonnees(Octets() As Byte)
            _Lecteur.Flux.Write(Octets, 0, Octets.Length)
            _Lecteur.Flux.Flush()
        End Sub

        Public Function ObtenirBuffer() As Byte()
            SyncLock _Buffer
                Return _Buffer.ToArray
            End SyncLock
        End Function

        Public Sub SupprimerBuffer(Nombre As Integer)
            SyncLock _Buffer
                _Buffer.RemoveRange(0, Math.Min(Nombre, _Buffer.Count))
            End SyncLock
        End Sub

        ''' <summary>Hands the bytes read to the port attached; ends when the device goes away.</summary>
        Private Shared Sub Lire(Etat As Object)
            Dim Port As String = CStr(Etat)
            Dim Lecteur As Lecteur
            SyncLock _Lecteurs
                Lecteur = _Lecteurs(Port)
            End SyncLock
            Dim Octets(255) As Byte
            Do
                Dim Nombre As Integer
                Try
                    Nombre = Lecteur.Flux.Read(Octets, 0, Octets.Length)
                Catch ex As Exception
                    Nombre = 0
                End Try
                Dim Destinataire As SerialPort
                SyncLock _Lecteurs
                    If Nombre <= 0 Then
                        _Lecteurs.Remove(Port)
                        Lecteur.Flux.Dispose()
                        Exit Do
                    End If
                    Destinataire = Lecteur.Port
                End SyncLock
                If Destinataire IsNot Nothing Then
                    SyncLock Destinataire._Buffer
                        Destinataire._Buffer.AddRange(Octets.Take(Nombre))
                    End SyncLock
                    Destinataire.Signaler()
                End If
            Loop
        End Sub

        Private Sub Signaler()
            RaiseEvent DonneesRecues(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
