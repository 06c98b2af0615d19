Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Xml.Serialization
Imports RemoteDisplay

''' <summary>The timing server on the test's side of a loopback TCP socket.</summary>
Public Class ServeurEssai
    Implements IDisposable
    ''' <summary>
    ''' Same port the tests set with P.Port = 14123, so the form under test connects here.
    ''' </summary>
    Public Const PORT As Integer = 14123
    Private ReadOnly _Ecoute As New TcpListener(IPAddress.Loopback, PORT)
    Private _Client As TcpClient
    Public Canal As String

    Public Sub New()
        _Ecoute.Start()
        ' A background thread accepts clients one after another; for each, the first line it sends
        ' is stored in Canal, and only then does it replace the current client. Stop makes
        ' AcceptTcpClient throw, and the empty Catch ends the thread quietly.
        Dim Accueil As New Threading.Thread(Sub()
                                                Try
                                                    Do
                                                        Dim Client As TcpClient = _Ecoute.AcceptTcpClient()
                                                        Canal = New StreamReader(Client.GetStream()).ReadLine()
                                                        _Client = Client
                                                    Loop
                                                Catch ex As Exception
                                                End Try
                                            End Sub) With {.IsBackground = True}
        Accueil.Start()
    End Sub

    ''' <summary>
    ''' True only after a client has connected and sent its first line, since _Client is set after
    ''' ReadLine returns.
    ''' </summary>
    Public ReadOnly Property Connecte As Boolean
        Get
            Return _Client IsNot Nothing
        End Get
    End Property

    Public Sub Envoyer(Octets() As Byte)
        ' Writes to the latest client only; before any connection _Client is Nothing and this
        ' throws.
        _Client.GetStream().Write(Octets, 0, Octets.Length)
    End Sub

    ''' <summary>A grid as XmlSerializer writes it, ended by a zero byte.</summary>
    Public Shared Function Document(Grille As GrilleTv) As Byte()
        Using Flux As New MemoryStream
            Dim Serialiseur As New XmlSerializer(GetType(GrilleTv))
            Serialiseur.Serialize(Flux, Grille)
            ' The trailing zero byte marks where the XML document ends on the stream.
            Flux.WriteByte(0)
            Return Flux.ToArray()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the listener also ends the accept thread; only the latest client is closed.
        _Ecoute.Stop()
        If _Client IsNot Nothing Then _Client.Close()
    End Sub
End Class
