Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports System.Xml.Serialization
Imports Syvivex.MyFunctions

''' <summary>
''' A display window: on screen IndexEcran, inside Marges, the grid of channel NumeroCanal that the
''' timing server sends. The link: a TCP connection to the address and port of the settings, the
''' channel number sent as one text line, then GrilleTv documents as XmlSerializer writes them,
''' each ended by a zero byte. A lost connection is tried again every few seconds.
''' </summary>
Public Class FormTV
    Inherits Form

    ''' <summary>
    ''' Index into Screen.AllScreens; MiseEnPage throws IndexOutOfRangeException when it is outside
    ''' the screens present.
    ''' </summary>
    Public IndexEcran As Integer
    Public NumeroCanal As Integer
    Public Marges As Padding

    ''' <summary>
    ''' Milliseconds the reader thread waits after a lost or refused connection before it connects
    ''' again.
    ''' </summary>
    Private Const DELAI_RECONNEXION As Integer = 2000
    ''' <summary>
    ''' Owned by the UI thread: the reader thread hands each grid over through BeginInvoke, and
    ''' OnPaint reads it from here.
    ''' </summary>
    Private _Grille As GrilleTv
    Private _Client As TcpClient
    ''' <summary>
    ''' Channel that the open connection announced; EtatConnexion compares it with NumeroCanal to
    ''' decide whether to reconnect.
    ''' </summary>
    Private _CanalConnecte As Integer
    Private _Adresse As String
    Private _Port As Integer
    Private _Connecte As Boolean
    Private _Lecture As Thread
    ''' <summary>
    ''' Last flag seen, so Recevoir starts a flag image only when the flag changes, not on every
    ''' grid carrying the same flag.
    ''' </summary>
    Private _Drapeau As GrilleTv.EnumDrapeauCourse = GrilleTv.EnumDrapeauCourse.Aucun
    Private _ImageDrapeau As Drawing.Image
    Private _FinImageDrapeau As DateTime
    ''' <summary>
    ''' Runs from construction, every 250 ms, so a flag image is removed at most a quarter second
    ''' after its end time.
    ''' </summary>
    Private WithEvents _Minuterie As New Windows.Forms.Timer With {.Interval = 250, .Enabled = True}

    Public Sub New()
        ' With no border and manual placement, the Bounds set by MiseEnPage are kept exactly as
        ' computed.
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        BackColor = Color.Black
        DoubleBuffered = True
    End Sub

    Public Sub MiseEnPage()
        Dim Zone As Rectangle = Screen.AllScreens(IndexEcran).Bounds
        ' Padding.Horizontal and Vertical are the sums of both sides. For example, a 1920x1080
        ' screen at (0,0) with margins of 10 on each side gives (10, 10, 1900, 1060).
        Bounds = New Rectangle(Zone.Left + Marges.Left, Zone.Top + Marges.Top, Zone.Width - Marges.Horizontal, Zone.Height - Marges.Vertical)
    End Sub

    ''' <summary>
    ''' Takes the address and port of the settings here, on the UI thread; opens the connection
    ''' when it is not open, or is open to another address, port or channel, and shows its state.
    ''' On another channel the grid held is dropped, so the welcome view shows until its grid comes.
    ''' </summary>
    Public Sub EtatConnexion()
        With My.Forms.FormMain.MesParametres
            ' Computed before the fields below are overwritten, since it compares the new settings
            ' with the ones the running connection used.
            Dim Autre As Boolean = .AdresseIP <> _Adresse OrElse .Port <> _Port OrElse _CanalConnecte <> NumeroCanal
            _Adresse = .AdresseIP
            _Port = .Port
            If _CanalConnecte <> NumeroCanal Then _Grille = Nothing
            ' The reader thread is started once for the life of the window; later calls only force
            ' a reconnect.
            If _Lecture Is Nothing Then
                _Lecture = New Thread(AddressOf Lire) With {.IsBackground = True}
                _Lecture.Start()
            ElseIf _Connecte AndAlso Autre Then
                ' Closing makes the blocked Read in Lire throw, so the thread drops the connection
                ' and, after DELAI_RECONNEXION, connects with the new address, port and channel.
                ' When not connected, the next attempt picks them up anyway.
                _Client.Close()
            End If
        End With
        Invalidate()
        AfficherEtat()
    End Sub

    Private Sub AfficherEtat()
        With My.Forms.FormMain.tsslConnexionReseauValeur
            .Text = If(_Connecte, My.Resources.lang.ConnexionEtablie, My.Resources.lang.ConnexionPerdue)
            .Image = If(_Connecte, My.Resources.ConnexionValide16x16, My.Resources.ConnexionInvalide16x16)
        End With
    End Sub

    ''' <summary>Writes the grid this window holds to GrilleTv.xml in the data folder.</summary>
    Public Sub SerialiserGrille()
        ' When no grid has arrived yet, a new default GrilleTv is written, so the file always
        ' holds a document.
        SerialiserXml.Ecrire(Path.Combine(Fichier.ObtenirRepertoireData(), "GrilleTv.xml"), If(_Grille, New GrilleTv))
    End Sub

    Private Sub Lire()
        Dim Serialiseur As New XmlSerializer(GetType(GrilleTv))
        ' Each pass is one connection attempt; the loop only ends once the form is disposed.
        Do Until IsDisposed
            Try
                _Client = New TcpClient(_Adresse, _Port)
                ' Recorded before the channel line is sent, so EtatConnexion sees which channel
                ' this connection serves. Channel 3 goes out as the ASCII bytes "3" and a line
                ' feed.
                _CanalConnecte = NumeroCanal
                Dim Flux As NetworkStream = _Client.GetStream()
                Dim Canal() As Byte = System.Text.Encoding.ASCII.GetBytes(_CanalConnecte & vbLf)
                Flux.Write(Canal, 0, Canal.Length)
                Signaler(True)
                Dim Tampon As New List(Of Byte)
                Dim Octets(4095) As Byte
                Do
                    Dim Nombre As Integer = Flux.Read(Octets, 0, Octets.Length)
                    If Nombre <= 0 Then Exit Do
                    ' Bytes pile up here across reads, since one Read can hold part of a document,
                    ' or several of them.
                    Tampon.AddRange(Octets.Take(Nombre))
                    ' Each zero byte ends one document. If a read brings "<A/>", a zero byte and
                    ' then "<B", the first document is parsed and "<B" waits for the rest.
                    Dim Fin As Integer = Tampon.IndexOf(0)
                    Do While Fin <> -1
                        Using Document As New MemoryStream(Tampon.Take(Fin).ToArray())
                            ' Parsed on this thread. A malformed document throws, which is logged
                            ' by the last Catch and drops the connection.
                            Dim Grille As GrilleTv = CType(Serialiseur.Deserialize(Document), GrilleTv)
                            ' Marshalled to the UI thread, since _Grille and painting belong to
                            ' it.
                            BeginInvoke(New Action(Sub() Recevoir(Grille)))
                        End Using
                        ' Removes the document and its zero byte, so IndexOf then finds the next
                        ' terminator or -1.
                        Tampon.RemoveRange(0, Fin + 1)
                        Fin = Tampon.IndexOf(0)
                    Loop
                Loop
            Catch ex As IOException
            Catch ex As SocketException
            Catch ex As Exception
                Syvivex.MyTrace.TraceApp.Ecrire(ex)
            End Try
            If _Client IsNot Nothing Then _Client.Close()
            Signaler(False)
            Thread.Sleep(DELAI_RECONNEXION)
        Loop
    End Sub

    ''' <summary>A state signalled before the window had its handle is shown now.</summary>
    Protected Overrides Sub OnHandleCreated(e As EventArgs)
        MyBase.OnHandleCreated(e)
        AfficherEtat()
    End Sub

    Private Sub Signaler(Connecte As Boolean)
        ' Set before marshalling, so AfficherEtat reads the new state whether it runs through
        ' BeginInvoke or later from OnHandleCreated.
        _Connecte = Connecte
        Try
            ' BeginInvoke can still throw if the handle is destroyed between the check and the
            ' call; the state is then simply not shown.
            If IsHandleCreated Then BeginInvoke(New Action(AddressOf AfficherEtat))
        Catch ex As InvalidOperationException
        End Try
    End Sub

    ''' <summary>A new grid replaces the one shown; a change of flag shows that flag's image for its time.</summary>
    Private Sub Recevoir(Grille As GrilleTv)
        _Grille = Grille
        If Grille.Drapeau <> _Drapeau Then
            _Drapeau = Grille.Drapeau
            Dim Images As New Dictionary(Of GrilleTv.EnumDrapeauCourse, ImagesDurees.EnumImageDuree) From {
                {GrilleTv.EnumDrapeauCourse.Vert, ImagesDurees.EnumImageDuree.DrapeauVert},
                {GrilleTv.EnumDrapeauCourse.Jaune, ImagesDurees.EnumImageDuree.DrapeauJaune},
                {GrilleTv.EnumDrapeauCourse.Rouge, ImagesDurees.EnumImageDuree.DrapeauRouge},
                {GrilleTv.EnumDrapeauCourse.Damier, ImagesDurees.EnumImageDuree.DrapeauDamier},
                {GrilleTv.EnumDrapeauCourse.ZoneLente, ImagesDurees.EnumImageDuree.SlowZone},
                {GrilleTv.EnumDrapeauCourse.Arret, ImagesDurees.EnumImageDuree.StopCourse}}
            ' Flags not in the table, such as Aucun, start no image; an image already shown stays
            ' until its own end time.
            If Images.ContainsKey(_Drapeau) Then
                Dim Image As ImageDuree = My.Forms.FormMain.MesParametres.MesImagesDurees.MesImages(Images(_Drapeau))
                If File.Exists(Image.Image) Then
                    ' FromFile keeps the file open until the timer disposes the image.
                    _ImageDrapeau = Drawing.Image.FromFile(Image.Image)
                    ' Valeur is the display time in seconds taken from the settings.
                    _FinImageDrapeau = DateTime.Now.AddSeconds(Image.Valeur)
                End If
            End If
        End If
        Invalidate()
    End Sub

    Private Sub _Minuterie_Tick(sender As Object, e As EventArgs) Handles _Minuterie.Tick
        If _ImageDrapeau IsNot Nothing AndAlso DateTime.Now >= _FinImageDrapeau Then
            _ImageDrapeau.Dispose()
            _ImageDrapeau = Nothing
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim G As Graphics = e.Graphics
        G.Clear(BackColor)
        ' A flag image covers the whole window and takes precedence over both the grid and the
        ' welcome view.
        If _ImageDrapeau IsNot Nothing Then
            G.DrawImage(_ImageDrapeau, ClientRectangle)
        ElseIf _Grille Is Nothing Then
            DessinerAccueil(G)
        Else
            DessinerGrille(G)
        End If
    End Sub

    Private Sub DessinerAccueil(G As Graphics)
        With My.Forms.FormMain.MesParametres
            Dim Accueil As String = .MesImagesDurees.MesImages(ImagesDurees.EnumImageDuree.ImageAccueil).Image
            If File.Exists(Accueil) Then
                Using Image As Drawing.Image = Drawing.Image.FromFile(Accueil)
                    G.DrawImage(Image, ClientRectangle)
                End Using
            End If
            ' Text height is a twelfth of the client height, at least 8 px; a 1080 px window gives
            ' 90 px.
            Using Police As New Font(FontFamily.GenericSansSerif, Math.Max(8, ClientSize.Height \ 12), GraphicsUnit.Pixel)
                TextRenderer.DrawText(G, .TexteAccueil, Police, ClientRectangle, Color.White, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
            End Using
        End With
    End Sub

    ''' <summary>
    ''' The top panel, the column headers, NombreLignes rows of one DonneeGrille per column, rows
    ''' alternating odd and even, then the messages in the bottom panel.
    ''' </summary>
    Private Sub DessinerGrille(G As Graphics)
        ' NombreLignes rows plus a top panel, a header row and a bottom panel. With 10 rows and
        ' 1080 px, each row is 83 px and the bottom panel takes the remaining 84 px from y 996.
        Dim Hauteur As Integer = ClientSize.Height \ (_Grille.NombreLignes + 3)
        Dim Largeur As Integer = ClientSize.Width
        Dim Haut As New Rectangle(0, 0, Largeur, Hauteur)
        Dim Temps As String
        ' Shows the remaining time when it is positive, otherwise the elapsed time; 3725 seconds
        ' shows as 01:02:05.
        If _Grille.TempsCourseRestant > 0 Then
            Temps = TimeSpan.FromSeconds(_Grille.TempsCourseRestant).ToString("hh\:mm\:ss")
        Else
            Temps = TimeSpan.FromSeconds(_Grille.TempsCourse).ToString("hh\:mm\:ss")
        End If
        Cellule(G, ElementsGrille.EnumElementsGrille.PanneauHaut, "", Haut, ColonneGrille.EnumAlignement.Gauche)
        ' The top row splits into half for the race name, a quarter for the time of day, an eighth
        ' for the race time and the rest. At 1920 px these are 0-960, 960-1440, 1440-1680 and
        ' 1680-1920.
        Dim Quart As Integer = Largeur \ 4
        Cellule(G, ElementsGrille.EnumElementsGrille.NomCourse, _Grille.NomCourse, New Rectangle(0, 0, Quart * 2, Hauteur), ColonneGrille.EnumAlignement.Gauche)
        Cellule(G, ElementsGrille.EnumElementsGrille.HeureJour, _Grille.HeureJour.ToString("hh\:mm\:ss"), New Rectangle(Quart * 2, 0, Quart, Hauteur), ColonneGrille.EnumAlignement.Centre)
        Cellule(G, If(_Grille.TempsCourseRestant > 0, ElementsGrille.EnumElementsGrille.TempsCourseRestant, ElementsGrille.EnumElementsGrille.TempsCourse), Temps, New Rectangle(Quart * 3, 0, Quart \ 2, Hauteur), ColonneGrille.EnumAlignement.Centre)
        Cellule(G, ElementsGrille.EnumElementsGrille.TempsCourse, _Grille.ToursRestant, New Rectangle(Quart * 3 + Quart \ 2, 0, Largeur - Quart * 3 - Quart \ 2, Hauteur), ColonneGrille.EnumAlignement.Droite)

        Dim Colonnes As List(Of ColonneGrille) = _Grille.MesColonnesGrille
        ' Column widths are relative weights. Max keeps the divisor at 1 or more when there are no
        ' columns or all weights are zero.
        Dim Total As Integer = Math.Max(1, Colonnes.Sum(Function(C) C.Largeur))
        Dim Gauches As New List(Of Integer) From {0}
        For Each Colonne As ColonneGrille In Colonnes
            ' Each left edge adds (weight × width) \ total, with * applying before \. Weights 1,
            ' 2, 1 on 800 px give edges 0, 200, 600, 800. Each column rounds down on its own, so
            ' weights 1, 1, 1 end at 798, leaving 2 px unpainted.
            Gauches.Add(Gauches.Last + Colonne.Largeur * Largeur \ Total)
        Next
        For C As Integer = 0 To Colonnes.Count - 1
            Cellule(G, ElementsGrille.EnumElementsGrille.EnteteColonne, Colonnes(C).Texte, New Rectangle(Gauches(C), Hauteur, Gauches(C + 1) - Gauches(C), Hauteur), Colonnes(C).Alignement)
        Next
        For Ligne As Integer = 0 To _Grille.NombreLignes - 1
            ' Row 0 is drawn as the odd element, counting rows from 1.
            Dim Element As ElementsGrille.EnumElementsGrille = If(Ligne Mod 2 = 0, ElementsGrille.EnumElementsGrille.LigneImpaire, ElementsGrille.EnumElementsGrille.LignePaire)
            For C As Integer = 0 To Colonnes.Count - 1
                ' Data is a flat list read row by row, with Colonnes.Count cells per row.
                Dim Index As Integer = Ligne * Colonnes.Count + C
                ' Exit For only leaves this row. Later rows also stop at their first cell, so rows
                ' without data stay black.
                If Index >= _Grille.MesDonneesGrille.Count Then Exit For
                Dim Donnee As DonneeGrille = _Grille.MesDonneesGrille(Index)
                ' Data rows start below the top panel and the header row, hence Ligne + 2.
                Cellule(G, If(Donnee.Flag = DonneeGrille.EnumFlag.Aucun, Element, ElementDuFlag(Donnee.Flag)), Donnee.Texte, New Rectangle(Gauches(C), Hauteur * (Ligne + 2), Gauches(C + 1) - Gauches(C), Hauteur), Colonnes(C).Alignement)
            Next
        Next
        Dim Bas As New Rectangle(0, Hauteur * (_Grille.NombreLignes + 2), Largeur, ClientSize.Height - Hauteur * (_Grille.NombreLignes + 2))
        Cellule(G, ElementsGrille.EnumElementsGrille.PanneauBas, "", Bas, ColonneGrille.EnumAlignement.Centre)
        Cellule(G, ElementsGrille.EnumElementsGrille.MessagesHistorique, _Grille.Messages, Bas, ColonneGrille.EnumAlignement.Centre)
    End Sub

    ''' <summary>The element whose colours a cell takes for its category or marker.</summary>
    Private Shared Function ElementDuFlag(Flag As DonneeGrille.EnumFlag) As ElementsGrille.EnumElementsGrille
        Select Case Flag
            Case DonneeGrille.EnumFlag.MeilleurTourAbsolu : Return ElementsGrille.EnumElementsGrille.MeilleurTourAbsolu
            Case DonneeGrille.EnumFlag.MeilleurTourPersonnel : Return ElementsGrille.EnumElementsGrille.MeilleurTourPersonnel
            Case DonneeGrille.EnumFlag.EntreeStand : Return ElementsGrille.EnumElementsGrille.EntreeStand
            Case DonneeGrille.EnumFlag.SortieStand : Return ElementsGrille.EnumElementsGrille.SortieStand
            Case DonneeGrille.EnumFlag.BoucleJoker : Return ElementsGrille.EnumElementsGrille.BoucleJoker
            ' Categories map by offset: a flag n after Categorie1 gives the element n after
            ' Categorie1. Both enums must keep their categories consecutive and in the same order.
            Case Else : Return ElementsGrille.EnumElementsGrille.Categorie1 + Flag - DonneeGrille.EnumFlag.Categorie1
        End Select
    End Function

    ''' <summary>Fills the zone with the element's background and writes the text in its font and foreground.</summary>
    Private Shared Sub Cellule(G As Graphics, Element As ElementsGrille.EnumElementsGrille, Texte As String, Zone As Rectangle, Alignement As ColonneGrille.EnumAlignement)
        Dim Style As ElementGrille = My.Forms.FormMain.MesParametres.MesElementsGrille.ListeElementsGrille(Element)
        Using Fond As New SolidBrush(Color.FromArgb(Style.ArrierePlan))
            G.FillRectangle(Fond, Zone)
        End Using
        If String.IsNullOrEmpty(Texte) Then Return
        ' The alignment's numeric value indexes this array, so the enum must keep the order
        ' Gauche, Centre, Droite. A value above 2 throws IndexOutOfRangeException.
        Dim Position As TextFormatFlags = {TextFormatFlags.Left, TextFormatFlags.HorizontalCenter, TextFormatFlags.Right}(Alignement)
        Using Police As New Font(Style.Police, Style.Taille, Style.Style)
            TextRenderer.DrawText(G, Texte, Police, Zone, Color.FromArgb(Style.PremierPlan), Position Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Using
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        ' Ends any blocked Read; the reader thread is a background thread, so it does not keep the
        ' process alive.
        If _Client IsNot Nothing Then _Client.Close()
        MyBase.OnFormClosed(e)
    End Sub

End Class
