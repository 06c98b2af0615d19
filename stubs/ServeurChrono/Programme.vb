' Stand-in for the timing server (a server), for trying RemoteDisplay without it.
'   mono ServeurChrono.exe Folder [Port]      port 14000 unless told
' It listens on 127.0.0.1, reads each client's channel line, and sends that channel's grid, the
' file N.xml of Folder (N the channel), followed by a zero byte, again whenever the file changes.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Programme
    Private _Dossier As String

    Sub Main(Arguments() As String)
        _Dossier = Arguments(0)
        Dim Port As Integer = If(Arguments.Length > 1, CInt(Arguments(1)), 14000)
        Dim Ecoute As New TcpListener(IPAddress.Loopback, Port)
        Ecoute.Start()
        Console.WriteLine("Timing server on port " & Port & ", grids in " & _Dossier)
        Do
            Dim Client As TcpClient = Ecoute.AcceptTcpClient()
            Dim Service As New Thread(AddressOf Servir) With {.IsBackground = True}
            Service.Start(Client)
        Loop
    End Sub

    Private Sub Servir(Etat As Object)
        Using Client As TcpClient = CType(Etat, TcpClient), Flux As NetworkStream = Client.GetStream()
            Try
                Dim Canal As String = New StreamReader(Flux).ReadLine().Trim()
                Console.WriteLine("Client on channel " & Canal)
                Dim Fichier As String = Path.Combine(_Dossier, Canal & ".xml")
                Dim Envoye As DateTime = DateTime.MinValue
                Do
                    If File.Exists(Fichier) AndAlso File.GetLastWriteTimeUtc(Fichier) <> Envoye Then
                        Envoye = File.GetLastWriteTimeUtc(Fichier)
                        Dim Grille() As Byte = File.ReadAllBytes(Fichier).Concat({CByte(0)}).ToArray()
                        Flux.Write(Grille, 0, Grille.Length)
                    End If
                    If Client.Client.Poll(500000, SelectMode.SelectRead) AndAlso Client.Available = 0 Then Exit Do
                Loop
            Catch ex As IOException
            End Try
            Console.WriteLine("Client gone")
        End Using
    End Sub
End Module
