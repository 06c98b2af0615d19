' Queues on/off orders for numbered lights and sends them over whichever transport OuvrirConnexion
' opened, serial port or UDP, sending one order per timer tick. AjouterFeuEnvoi fills the shared
' list, and _Timer_Elapsed walks it in round-robin. Each order is resent until its counter runs
' out or an acknowledgement removes it. Bytes received on either transport go through
' TraiterBuffer, which raises AckRecu for acknowledgements and DemanderEtat for request frames.
' The list and both indexes are only touched under _SyncObjet, since the timer callback, the
' receive handlers and callers can all reach them.
Imports System.IO.Ports
Imports System.Timers
Imports Chronelec
Imports Chronelec.Connexion
Imports Chronelec.Fonctions

Public Class FeuxEnvoi


  Private WithEvents _Timer As Timers.Timer
  Private WithEvents _SerialPort As Connexion.SerialPort
  Private WithEvents _UdpClient As Connexion.UdpClient
  Private _AdresseDistante As String
  Private _PortDistant As Integer

  Private _SyncObjet As New Object
  Private _FeuxEnvoi As New List(Of FeuEnvoiItem)
  ''' <summary>
  ''' Position of the next order to send; removals can leave it past the end or at -1, and
  ''' _Timer_Elapsed wraps it back to 0.
  ''' </summary>
  Private _IndexEnvoi As Integer = 0
  ''' <summary>
  ''' Index of the order sent by the latest tick, or -1 when no order awaits an acknowledgement; an
  ''' ACK only removes the order at this index.
  ''' </summary>
  Private _IndexAck As Integer
  ''' <summary>
  ''' Starts at 0 if the property is never set, so new orders are then dropped after their first
  ''' send.
  ''' </summary>
  Private _NombreEnvoiMax As Integer
  ' Evènements
  Public Event AckRecu(Numero As Byte, CouleurFeu As ControleFeu.EnumCouleurFeu)
  Public Event DemanderEtat(Numero As Byte, CouleurFeu As ControleFeu.EnumCouleurFeu)
  ' Entetes-Codes  utilise par les messages.
  Private Const CARACTERE_ACK As Byte = &H6

  Public Property NombreEnvoiMax As Integer
    Get
      Return _NombreEnvoiMax
    End Get
    Set(value As Integer)
      ' Values below 1 are clamped, so each order is sent at least once.
      If value < 1 Then value = 1
      _NombreEnvoiMax = value
    End Set
  End Property

  Public Sub New()

    ' Création du timer d'envoi des ordres d'allumage/extinction des feux.
    _Timer = New Timers.Timer(200)
    ' One-shot: each tick re-arms the timer itself only while orders remain, so an empty queue
    ' stops sending until AjouterFeuEnvoi enables it again.
    _Timer.AutoReset = False
  End Sub

  Public Sub OuvrirConnexion(PortCom As String)
    Try
      ' The handler is attached before opening, so a failed open can detach it and rethrow without
      ' leaving ticks wired up.
      AddHandler _Timer.Elapsed, AddressOf _Timer_Elapsed
      _SerialPort = New Connexion.SerialPort
      ' 9600 baud, no parity, 8 data bits, one stop bit.
      _SerialPort.OuvrirConnexion(PortCom, 9600, Parity.None, 8, StopBits.One)
    Catch ex As Exception
      RemoveHandler _Timer.Elapsed, AddressOf _Timer_Elapsed
      Throw
    End Try
  End Sub

  Public Sub OuvrirConnexion(PortLocal As Integer, AdresseIpDistante As String, PortDistant As Integer)
    ' Kept for EnvoyerDonnees, which addresses every datagram to this remote endpoint.
    _AdresseDistante = AdresseIpDistante
    _PortDistant = PortDistant
    Try
      AddHandler _Timer.Elapsed, AddressOf _Timer_Elapsed
      _UdpClient = New Connexion.UdpClient
      _UdpClient.Encodage = System.Text.Encoding.GetEncoding(1252)
      _UdpClient.OuvrirConnexion(PortLocal, "", AdresseIpDistante, PortDistant)
    Catch ex As Exception
      RemoveHandler _Timer.Elapsed, AddressOf _Timer_Elapsed
      Throw
    End Try
  End Sub

  Public Sub FermerConnexion()
    ' Arret du timer d'envoi des ordres d'allumage/extinction des feux.
    SyncLock _SyncObjet
      ' Pending orders are cleared under the lock before the timer stops, so any tick that still
      ' fires finds nothing to send.
      SupprimerFeuxEnvoi()
    End SyncLock
    RemoveHandler _Timer.Elapsed, AddressOf _Timer_Elapsed
    _Timer.Enabled = False
    ' Only one transport is closed, and serial is checked first, the same order EnvoyerDonnees
    ' uses.
    If _SerialPort IsNot Nothing Then
      _SerialPort.FermerConnexion()
      _SerialPort = Nothing
    ElseIf _UdpClient IsNot Nothing Then
      _UdpClient.FermerConnexion()
      _UdpClient = Nothing
    End If
  End Sub

  Public Sub AjouterFeuEnvoi(Numeros() As Byte, CouleurFeu As ControleFeu.EnumCouleurFeu, DemandeEtat As Boolean)
    ' The lock is held across the loop so no tick can send between additions; the inner overload
    ' re-enters the same lock, which SyncLock allows on one thread.
    SyncLock _SyncObjet
      For i = 0 To Numeros.Count - 1
        AjouterFeuEnvoi(Numeros(i), CouleurFeu, DemandeEtat)
      Next
    End SyncLock
  End Sub
  Public Sub AjouterFeuEnvoi(Numero As Byte, CouleurFeu As ControleFeu.EnumCouleurFeu, DemandeEtat As Boolean)
    Dim i As Integer
    Dim Existe As Boolean
    SyncLock _SyncObjet
      ' A number above 90 first discards every pending order and resets both indexes before this
      ' one is queued.
      If Numero > 90 Then SupprimerFeuxEnvoi()
      ' Vérifier si le feu est déjà en file d'attente pour être envoyé.
      Existe = False
      For i = 0 To _FeuxEnvoi.Count - 1
        ' A light already queued is updated in place rather than duplicated: its colour and state
        ' flag are replaced and its send counter restarts at NombreEnvoiMax.
        If _FeuxEnvoi(i).Numero = Numero Then
          _FeuxEnvoi(i).CouleurFeu = CouleurFeu
          _FeuxEnvoi(i).CompteurEnvoi = _NombreEnvoiMax
          _FeuxEnvoi(i).DemandeEtat = DemandeEtat
          Existe = True
          Exit For
        End If
      Next
      ' S'il n'existe pas, l'ajouter à la liste.
      If Existe = False Then
        _FeuxEnvoi.Add(New FeuEnvoiItem(Numero, CouleurFeu, DemandeEtat, _NombreEnvoiMax))
      End If
    End SyncLock
    ' Restarts the one-shot timer if the queue had drained; a tick already pending is left alone.
    If _Timer.Enabled = False Then _Timer.Enabled = True
  End Sub

  Private Sub SupprimerFeuxEnvoi()
    _FeuxEnvoi.Clear()
    _IndexAck = -1
    _IndexEnvoi = 0
  End Sub

  Private Sub EnvoyerDonnees(Octets() As Byte)
    If _SerialPort IsNot Nothing Then
      _SerialPort.EnvoyerDonnees(Octets)
    ElseIf _UdpClient IsNot Nothing Then
      _UdpClient.EnvoyerDonnees(Octets, _AdresseDistante, _PortDistant)
    End If
  End Sub
  Private Sub _Timer_Elapsed(sender As Object, e As ElapsedEventArgs)
    Try
      SyncLock _SyncObjet
        If _FeuxEnvoi.Count = 0 Then Exit Sub
        ' Wraps the round-robin index, which removals can leave past the end or at -1.
        If _IndexEnvoi < 0 OrElse _IndexEnvoi >= _FeuxEnvoi.Count Then _IndexEnvoi = 0
        TraceApp.Ecrire(TraceLevel.Info, "FEU " & _FeuxEnvoi(_IndexEnvoi).ToString)
        EnvoyerDonnees(ObtenirCodage(_FeuxEnvoi(_IndexEnvoi).Numero, _FeuxEnvoi(_IndexEnvoi).CouleurFeu))
        ' Remembered so that an ACK arriving before the next tick removes exactly this order.
        _IndexAck = _IndexEnvoi
        ' When asked, a second frame carrying the DemandeEtat colour follows for the same light.
        If _FeuxEnvoi(_IndexEnvoi).DemandeEtat = True Then EnvoyerDonnees(ObtenirCodage(_FeuxEnvoi(_IndexEnvoi).Numero, ControleFeu.EnumCouleurFeu.DemandeEtat))
        _FeuxEnvoi(_IndexEnvoi).CompteurEnvoi -= 1
        ' With NombreEnvoiMax = 3, the order goes out on three visits, and on the third its
        ' counter reaches 0 and it is removed. Removal leaves _IndexEnvoi already pointing at the
        ' following order, so the index is not advanced.
        If _FeuxEnvoi(_IndexEnvoi).CompteurEnvoi <= 0 Then
          _FeuxEnvoi.RemoveAt(_IndexEnvoi)
          _IndexAck = -1
        Else
          _IndexEnvoi += 1
        End If
        ' Re-arm only while work remains; the early return on an empty list also leaves the timer
        ' stopped.
        If _FeuxEnvoi.Count <> 0 Then _Timer.Enabled = True
      End SyncLock
    Catch ex As Exception
      TraceApp.Ecrire(ex)
      ' A failed send leaves its order queued, so the timer goes on with the queue.
      If _FeuxEnvoi.Count <> 0 Then _Timer.Enabled = True
    End Try
  End Sub

  ''' <summary>
  ''' Ajout de l'entête, CRC et caractères de fin pour l'envoi 
  ''' Message :
  ''' AA AA | 2D | D4 | Numéro Feu |Numéro Feu |Couleur Feu |Couleur Feu |Numéro Piste| Numéro Identifiant | CRC Poids fort |CRC Poids faible
  ''' CRC=      0x8408 init=0xFFFF fin=0xFFFF. sur Numéro Feu à Numéro Identifiant
  ''' </summary>
  Private Function ObtenirCodage(Numero As Byte, CouleurFeu As ControleFeu.EnumCouleurFeu, Optional NumeroPiste As Byte = 1, Optional NumeroIdentifiant As Byte = 0) As Byte()
    ' The frame is 12 bytes: a fixed header in bytes 0 to 3, the number and the colour each
    ' written twice, then the track, the identifier and two CRC bytes.
    Dim Codage() As Byte
    ReDim Codage(11)
    Codage(0) = &HAA
    Codage(1) = &HAA
    Codage(2) = &H2D
    Codage(3) = &HD4
    Codage(4) = Numero
    Codage(5) = Numero
    Codage(6) = CouleurFeu
    Codage(7) = CouleurFeu
    Codage(8) = NumeroPiste
    Codage(9) = NumeroIdentifiant
    Codage(10) = 0
    Codage(11) = 0
    Dim CrcInverser As UInt32
    ' The CRC is taken over indexes 4 to 9, the light number through the identifier.
    CrcInverser = CRC.CalculerCrcInverser(Codage, &H8408, &HFFFF, 4, 9)
    ' High byte first: a CRC of &H1A2B gives &H1A, then &H2B.
    Codage(10) = CrcInverser \ 256
    Codage(11) = CrcInverser Mod 256
    Return Codage
  End Function


  Private Sub _SerialPort_DonneesRecues(sender As Object, e As EventArgs) Handles _SerialPort.DonneesRecues
    Dim Octets() As Byte = Nothing, NombreOctetsTraites As Integer
    Try
      If _SerialPort IsNot Nothing Then Octets = _SerialPort.ObtenirBuffer
      If Octets IsNot Nothing AndAlso Octets.Length > 0 Then
        NombreOctetsTraites = TraiterBuffer(Octets)
        ' Only the bytes TraiterBuffer consumed are dropped, so a frame split across two
        ' receptions stays buffered for the next call.
        If NombreOctetsTraites <> 0 Then _SerialPort.SupprimerBuffer(NombreOctetsTraites)
      End If
    Catch ex As Exception
      TraceApp.Ecrire(ex)
    End Try
  End Sub

  Private Sub _UdpClient_DonneesRecues(sender As Object, e As Connexion.IpEventArgs) Handles _UdpClient.DonneesRecues
    Dim Octets() As Byte = Nothing, NombreOctetsTraites As Integer
    Try
      ' The buffer is kept per remote endpoint, so bytes from different senders are not mixed.
      If _UdpClient IsNot Nothing Then Octets = _UdpClient.ObtenirBufferClient(e.IpDistanteEndPoint)
      If Octets IsNot Nothing AndAlso Octets.Length > 0 Then
        NombreOctetsTraites = TraiterBuffer(Octets)
        If NombreOctetsTraites <> 0 Then _UdpClient.SupprimerBufferClient(e.IpDistanteEndPoint, NombreOctetsTraites)
      End If
    Catch ex As Exception
      TraceApp.Ecrire(ex)
    End Try
  End Sub

  Private Function TraiterBuffer(Octets() As Byte) As Integer
    Dim CrcInverser As UInt32, NumeroOuCouleur As Byte, NumeroPiste As Byte, NumeroIdentifiant As Byte
    Dim CouleurFeu As ControleFeu.EnumCouleurFeu
    Dim Taille As Integer
    Try
      ' Taille counts the leading bytes consumed, up to just after the last recognised frame; 0
      ' means nothing was consumed.
      Taille = 0
      For i = 0 To Octets.Length - 1
        ' Recherche d'un code d'acquittement d'allumage/extinction des feux. 
        If Octets(i) = CARACTERE_ACK AndAlso i + 5 < Octets.Length Then
          NumeroOuCouleur = Octets(i + 1)
          CouleurFeu = Octets(i + 2)
          NumeroPiste = Octets(i + 3)
          CrcInverser = Octets(i + 4) * CUInt(256) + Octets(i + 5)
          ' The CRC covers the &H06 byte through the track byte.
          If CRC.CalculerCrcInverser(Octets, &H8408, &HFFFF, i, i + 3) = CrcInverser Then
            ' Lorsque nous recevons un acquittement, on supprime le feu de la liste d'attente d'envoi.
            SyncLock _SyncObjet
              ' The order is removed only if the ACK names the light sent by the latest tick. Take
              ' [A, B, C] with B sent at index 1: the index moves on to 2 (C). After B is removed,
              ' the decrement gives 1, which is still C.
              If _IndexAck <> -1 AndAlso _IndexAck < _FeuxEnvoi.Count AndAlso _FeuxEnvoi(_IndexAck).Numero = NumeroOuCouleur Then
                _FeuxEnvoi.RemoveAt(_IndexAck)
                _IndexEnvoi -= 1
              End If
            End SyncLock
            TraceApp.Ecrire(TraceLevel.Info, "ACK FEU " & NumeroOuCouleur & " " & [Enum].GetName(GetType(ControleFeu.EnumCouleurFeu), CouleurFeu))
            ' Envoyer l'evènement comme ackrecu de numero de feu et couleur
            RaiseEvent AckRecu(NumeroOuCouleur, CouleurFeu)
          End If
          ' Skips past the frame whether or not the CRC matched, and the loop's Next adds one
          ' more; an ACK at index 2 sets Taille to 8.
          i += 5
          Taille = i + 1
          ' Recherche un code de demande d'allumage d'un feu.
        ElseIf Octets(i) = &HD4 AndAlso i - 3 >= 0 AndAlso Octets(i - 1) = &H2D AndAlso Octets(i - 2) = &HAA AndAlso Octets(i - 3) = &HAA Then
          ' Offsets from &HD4 follow the ObtenirCodage layout: number at +1 and +2, colour at +3
          ' and +4, track +5, identifier +6, CRC +7 and +8. Only the first copy of each doubled
          ' field is read.
          NumeroOuCouleur = Octets(i + 1)
          CouleurFeu = Octets(i + 3)
          NumeroPiste = Octets(i + 5)
          NumeroIdentifiant = Octets(i + 6)
          CrcInverser = Octets(i + 7) * CUInt(256) + Octets(i + 8)
          ' Checked over the same span ObtenirCodage uses, number through identifier.
          If CRC.CalculerCrcInverser(Octets, &H8408, &HFFFF, i + 1, i + 6) = CrcInverser Then
            ' Lorsque la couleur sélectionnée n'est pas DemandeEtat, on déclenche l'événement DemanderEtat
            If CouleurFeu <> ControleFeu.EnumCouleurFeu.DemandeEtat Then RaiseEvent DemanderEtat(NumeroOuCouleur, CouleurFeu)
          End If
          i += 8
          Taille = i + 1
        End If
      Next
    Catch ex As Exception
      ' An exception stops the scan but still returns the count of bytes consumed up to that
      ' point.
      TraceApp.Ecrire(ex)
    End Try
    Return Taille
  End Function

End Class
