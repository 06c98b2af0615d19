' Renders a display panel into an off-screen 32-bit bitmap and asks up to two attached controls to
' repaint from it. The panel shows a mode text, an optional static or scrolling message, a
' rotating set of images and an optional general flag light. The mode text is the time of day, an
' elapsed or remaining time from a stopwatch, a lap count, or text received from a serial timing
' device. While a start procedure runs, a grid of yellow and red lights replaces all of that. A
' one-shot timer re-arms itself only while something still needs refreshing, and each call to the
' drawing routine runs under one lock shared by the public methods, the timer handler and the
' serial handler; Initialiser must run first so a bitmap exists.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO.Ports
Imports System.Timers

''' <summary>
''' The public fields and the two millisecond properties are the persisted settings; fields marked
''' XmlIgnore and the private state are rebuilt at runtime.
''' </summary>
Public Class Panneau
    'Serialisation
    Public Enum EnumMode
        HeureJour
        TempsEcoule
        TempsRestant
        CompteTour
        FeuxDepart
        TagHeuerHL960
        TagHeuerHL980
    End Enum

    ''' <summary>
    ''' Pixel gap used only when DemarrerProcedureDepart sizes the lights; the drawing itself uses
    ''' the recomputed offsets.
    ''' </summary>
    Private Const ESPACEMENT_FEUX As Int16 = 5
    ''' <summary>
    ''' Checked at the position a fixed frame length before each end byte, so a frame is accepted
    ''' only when both ends match.
    ''' </summary>
    Private Const DEBUT_TRAME_TAG_HEUER As Byte = 2
    Private Const FIN_TRAME_TAG_HEUER As Byte = 10 'LF

    'Serialisation
    Public Activer As Boolean = False
    ''' <summary>
    ''' Size of the off-screen bitmap, read when Initialiser creates it.
    ''' </summary>
    Public Dimension As New Rectangle(0, 0, 240, 60)
    Public Ecran As Int32 = 1
    Public AfficherProcedureDepart As Boolean = False
    Public AfficherFeuGeneral As Boolean = False
    ''' <summary>
    ''' Drawn after the panel contents, so it covers whatever lies under this rectangle.
    ''' </summary>
    Public EmplacementFeuGeneral As New Rectangle(0, 0, 80, 60)
    ''' <summary>
    ''' A change takes effect through AfficherMode, which restarts the stopwatch, starts the timer
    ''' and opens or closes the serial port as the new mode needs.
    ''' </summary>
    Public Mode As Int32 = 0
    ''' <summary>
    ''' Opened only in the two Tag Heuer modes, at 9600 baud, 8 data bits, no parity, one stop bit.
    ''' </summary>
    Public PortSerie As String = "COM1"

    'Mode
    Public EmplacementMode As Rectangle = Dimension
    Public PoliceCaracteresMode As New Chronelec.Fonctions.PoliceCaracteres("Microsoft Sans Serif", 10, FontStyle.Regular, Color.White, Color.Transparent)
    ''' <summary>
    ''' Offset added to the stopwatch's elapsed time in the elapsed-time mode.
    ''' </summary>
    Dim _TempsEcoule As TimeSpan = TimeSpan.Zero
    ''' <summary>
    ''' Starting value of the countdown, ten minutes by default.
    ''' </summary>
    Dim _TempsRestant As TimeSpan = TimeSpan.FromMinutes(10)
    Public CompteTour As Int32 = 0

    'Message
    Public EmplacementMessages As Rectangle = Dimension
    ''' <summary>
    ''' Seconds each image stays on screen before the timer moves to the next one.
    ''' </summary>
    Public DureeAffichage As Int32 = 10

    'Image
    Public EmplacementImages As Rectangle = Dimension

    'Attributs non sérialisés
    Dim _ImageGraphic As Bitmap = Nothing
    Dim _Graphic As Graphics = Nothing
    Dim _Texte As String = ""
    Dim _FontMode As Font = Nothing
    Dim _CouleurTexteMode As SolidBrush = Nothing
    Dim _CouleurFondMode As SolidBrush = Nothing
    ''' <summary>
    ''' The mode text is drawn from the top-left corner of its area without clipping.
    ''' </summary>
    Dim _Format As New StringFormat With {.Alignment = StringAlignment.Near, .LineAlignment = StringAlignment.Near, .FormatFlags = StringFormatFlags.NoClip, .Trimming = StringTrimming.None}
    ''' <summary>
    ''' Moved 4 pixels left on each timer tick and sent back to the start point once it passes the
    ''' end point.
    ''' </summary>
    Dim _CoordonneesMessage As Point 'Coordonnées dessin
    Dim _CoordonneesMessageDebut As Point 'Coordonnées début
    Dim _CoordonneesMessageFin As Point 'Coordonnées fin
    Dim _FontMessage As Font = Nothing
    Dim _CouleurTexteMessage As SolidBrush = Nothing
    Dim _CouleurFondMessage As SolidBrush = Nothing
    ''' <summary>
    ''' A non-scrolling message is centred both ways in the message area.
    ''' </summary>
    Dim _FormatMessage As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.Character}
    ''' <summary>
    ''' Elapsed time since the last DemarrerMinuterie; the elapsed and remaining modes derive their
    ''' text from it.
    ''' </summary>
    Dim _StopWatch As New Diagnostics.Stopwatch
    Dim _Message As Message = Nothing
    Dim _Images As New List(Of Bitmap)
    Dim _IndexImage As Int32 = 0
    ''' <summary>
    ''' Moment the current image appeared, compared with DureeAffichage on each tick.
    ''' </summary>
    Dim _DateHeureImage As DateTime = DateTime.MinValue
    Dim _ProcedureDepartEnCours As Boolean = False
    Dim _NombreFeux As Integer 'Nombre de feux à afficher
    Dim _RectangleFeu As Rectangle 'Rectangle de dessin
    Dim _OffsetFeuX As Integer 'Espace entre les feux (X)
    Dim _OffsetFeuY As Integer 'Espace entre les feux (Y)
    ''' <summary>
    ''' Number of red positions lit, counted from the left; ProcedureDepartEteindreFeux sets it back
    ''' to 0.
    ''' </summary>
    Dim _FeuRouge As Int32 'Feux rouges
    Dim _FeuxJaunes As Boolean 'Feux jaunes
    Dim _FeuxJaunesClignotement As Boolean
    ''' <summary>
    ''' Kept even while AfficherFeuGeneral is False, so the last colour shows once the light is
    ''' enabled again.
    ''' </summary>
    Dim _FeuGeneralCouleur As ControleFeu.EnumCouleurFeu = ControleFeu.EnumCouleurFeu.Noir
    Dim _FeuGeneralClignotement As Boolean

    'Autres
    <Xml.Serialization.XmlIgnore>
    Public ControleDessin1 As Control = Nothing
    <Xml.Serialization.XmlIgnore>
    Public ControleDessin2 As Control = Nothing

    ''' <summary>
    ''' One-shot timer ticking every 250 ms, or every 50 ms while a message scrolls. System.Timers
    ''' raises Elapsed on a thread pool thread, hence the lock in its handler.
    ''' </summary>
    Dim WithEvents _Timer As New Timers.Timer(250)
    Dim WithEvents _SerialPort As Chronelec.Connexion.SerialPort
    Dim _SyncObjet As New Object

    Public Event DessinChange(ByVal Sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' With AutoReset off, each Start gives exactly one Elapsed, and the handler decides whether to
    ''' start again, so ticks never overlap.
    ''' </summary>
    Public Sub New()
        _Timer.AutoReset = False
    End Sub

    Public Sub Initialiser()
        SyncLock _SyncObjet
            ' Must run before anything is drawn, because Dessiner does nothing while _Graphic
            ' is Nothing. Run it again after Dimension changes so the bitmap matches the new
            ' size; the previous bitmap and its Graphics are released.
            If _Graphic IsNot Nothing Then _Graphic.Dispose()
            If _ImageGraphic IsNot Nothing Then _ImageGraphic.Dispose()
            ' The ARGB format keeps an alpha channel, matching the Transparent defaults of the
            ' font settings.
            _ImageGraphic = New Bitmap(Dimension.Width, Dimension.Height, Imaging.PixelFormat.Format32bppArgb)
            _Graphic = Graphics.FromImage(_ImageGraphic)
            _Graphic.TextRenderingHint = TextRenderingHint.AntiAliasGridFit
            _Graphic.CompositingQuality = CompositingQuality.HighQuality
            _Graphic.SmoothingMode = SmoothingMode.HighQuality
            _Graphic.InterpolationMode = InterpolationMode.High
            ' Scroll positions depend on a measurement made with the new Graphics and on the
            ' message area, so they are recomputed here; nothing happens when no message is shown.
            CalculerEmplacementMessage()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Rebuilds the cached font and brushes for the mode text only when the setting differs from
    ''' what is cached, so repeated calls reuse the same objects. Sizes are in pixels so the text
    ''' height follows the panel's pixel geometry.
    ''' </summary>
    Private Sub InitialiserPoliceCaracteresMode()
        If _FontMode IsNot Nothing Then
            If _FontMode.FontFamily.Name <> PoliceCaracteresMode.Nom OrElse _FontMode.Size <> PoliceCaracteresMode.Taille OrElse _FontMode.Style <> PoliceCaracteresMode.Style Then
                _FontMode.Dispose()
                _FontMode = Nothing
            End If
        End If
        If _FontMode Is Nothing Then
            'Taille de l'emplacement pixel
            Try
                ' If the named font cannot be created, a generic sans-serif font with the same
                ' size and style is used instead.
                _FontMode = New Font(PoliceCaracteresMode.Nom, CSng(PoliceCaracteresMode.Taille), PoliceCaracteresMode.Style, GraphicsUnit.Pixel)
            Catch ex As Exception
                _FontMode = New Font(FontFamily.GenericSansSerif, CSng(PoliceCaracteresMode.Taille), PoliceCaracteresMode.Style, GraphicsUnit.Pixel)
            End Try
        End If

        If _CouleurTexteMode IsNot Nothing Then
            ' Comparing ARGB integers means a named colour and the same colour built from numbers
            ' count as equal, so no needless rebuild happens.
            If PoliceCaracteresMode.CouleurPremierPlanArgb <> _CouleurTexteMode.Color.ToArgb Then
                _CouleurTexteMode.Dispose()
                _CouleurTexteMode = Nothing
            End If
        End If
        If _CouleurTexteMode Is Nothing Then
            _CouleurTexteMode = New SolidBrush(PoliceCaracteresMode.CouleurPremierPlan)
        End If

        'Pas de fond rendrait le texte invisible, donc noir.
        If PoliceCaracteresMode.CouleurArrierePlanArgb = Color.Transparent.ToArgb Then
            ' The stored setting is overwritten, not just the brush, so later comparisons see
            ' black.
            PoliceCaracteresMode.CouleurArrierePlanArgb = Color.Black.ToArgb
        End If
        If _CouleurFondMode IsNot Nothing Then
            If PoliceCaracteresMode.CouleurArrierePlanArgb <> _CouleurFondMode.Color.ToArgb Then
                _CouleurFondMode.Dispose()
                _CouleurFondMode = Nothing
            End If
        End If
        If _CouleurFondMode Is Nothing Then
            _CouleurFondMode = New SolidBrush(PoliceCaracteresMode.CouleurArrierePlan)
        End If
    End Sub

    ''' <summary>
    ''' Same caching as for the mode text but with its own font and brushes, so message and mode
    ''' styles never interfere. It reads _Message, so it must run after a message has been assigned.
    ''' </summary>
    Private Sub InitialiserPoliceCaracteresMessage()
        If _FontMessage IsNot Nothing Then
            If _FontMessage.FontFamily.Name <> _Message.PoliceCaracteres.Nom OrElse _FontMessage.Size <> _Message.PoliceCaracteres.Taille OrElse _FontMessage.Style <> _Message.PoliceCaracteres.Style Then
                _FontMessage.Dispose()
                _FontMessage = Nothing
            End If
        End If
        If _FontMessage Is Nothing Then
            'Taille de l'emplacement pixel
            Try
                _FontMessage = New Font(_Message.PoliceCaracteres.Nom, CSng(_Message.PoliceCaracteres.Taille), _Message.PoliceCaracteres.Style, GraphicsUnit.Pixel)
            Catch ex As Exception
                _FontMessage = New Font(FontFamily.GenericSansSerif, CSng(_Message.PoliceCaracteres.Taille), _Message.PoliceCaracteres.Style, GraphicsUnit.Pixel)
            End Try
        End If

        If _CouleurTexteMessage IsNot Nothing Then
            If _Message.PoliceCaracteres.CouleurPremierPlanArgb <> _CouleurTexteMessage.Color.ToArgb Then
                _CouleurTexteMessage.Dispose()
                _CouleurTexteMessage = Nothing
            End If
        End If
        If _CouleurTexteMessage Is Nothing Then
            _CouleurTexteMessage = New SolidBrush(_Message.PoliceCaracteres.CouleurPremierPlan)
        End If

        'Pas de fond rendrait le texte invisible, donc noir.
        If _Message.PoliceCaracteres.CouleurArrierePlanArgb = Color.Transparent.ToArgb Then
            ' This writes into the Message object the caller passed in.
            _Message.PoliceCaracteres.CouleurArrierePlanArgb = Color.Black.ToArgb
        End If
        If _CouleurFondMessage IsNot Nothing Then
            If _Message.PoliceCaracteres.CouleurArrierePlanArgb <> _CouleurFondMessage.Color.ToArgb Then
                _CouleurFondMessage.Dispose()
                _CouleurFondMessage = Nothing
            End If
        End If
        If _CouleurFondMessage Is Nothing Then
            _CouleurFondMessage = New SolidBrush(_Message.PoliceCaracteres.CouleurArrierePlan)
        End If
    End Sub

    ''' <summary>
    ''' Clears to black, then draws either the start lights alone or the normal panel plus the
    ''' optional general light, then asks the attached controls to repaint.
    ''' </summary>
    Private Sub Dessiner()
        If _Graphic IsNot Nothing Then
            'Efface l'image
            _Graphic.Clear(Color.Black)

            If _ProcedureDepartEnCours Then
                DessinerProcedureDepart()
            Else
                DessinerPanneau()
                If AfficherFeuGeneral Then
                    DessinerFeuGeneral()
                End If
            End If

            RafraichirControlesDessin()
        End If
    End Sub

    ''' <summary>
    ''' Layers are painted mode, message, images. By default all three areas equal Dimension, so a
    ''' later layer fully hides an earlier one.
    ''' </summary>
    Private Sub DessinerPanneau()
        'Dessine le fond de mode
        _Graphic.FillRectangle(_CouleurFondMode, EmplacementMode)

        'Dessine le mode
        _Graphic.DrawString(_Texte, _FontMode, _CouleurTexteMode, EmplacementMode, _Format)

        'Dessine le message
        If _Message IsNot Nothing Then
            ' The clip keeps scrolling text, which starts at the right edge and can be wider than
            ' the area, inside the message rectangle.
            _Graphic.SetClip(EmplacementMessages)
            _Graphic.FillRectangle(_CouleurFondMessage, EmplacementMessages)
            If Not _Message.Defilant Then
                _Graphic.DrawString(_Message.Texte, _FontMessage, _CouleurTexteMessage, EmplacementMessages, _FormatMessage)
            Else
                ' A scrolling message is drawn at a point with no bounding box; only the clip
                ' limits it.
                _Graphic.DrawString(_Message.Texte, _FontMessage, _CouleurTexteMessage, _CoordonneesMessage)
            End If
            _Graphic.ResetClip()
        End If

        'Dessine l'image
        Dim P As Point
        If _Images.Count <> 0 Then
            _Graphic.FillRectangle(Brushes.Black, EmplacementImages)
            ' Centres the image with integer division: a 200-pixel-wide image in a 240-pixel area
            ' starting at X 0 is drawn at X 20.
            P.X = EmplacementImages.X + (EmplacementImages.Width - _Images(_IndexImage).Width) \ 2
            P.Y = EmplacementImages.Y + (EmplacementImages.Height - _Images(_IndexImage).Height) \ 2
            _Graphic.DrawImageUnscaled(_Images(_IndexImage), P)
        End If
    End Sub

    ''' <summary>
    ''' While _FeuGeneralClignotement is True the brush stays black, which is the off phase of a
    ''' blink; the colour returns when it is set back to False.
    ''' </summary>
    Private Sub DessinerFeuGeneral()
        'Dessine le feu général
        Dim P As Point
        Dim BrosseFeux As Brush = Brushes.Black
        Dim PoliceCaractereSafetyCar As Font = Nothing

        If Not _FeuGeneralClignotement Then
            Select Case _FeuGeneralCouleur
                Case ControleFeu.EnumCouleurFeu.Noir
                    BrosseFeux = Brushes.Black
                Case ControleFeu.EnumCouleurFeu.Rouge
                    BrosseFeux = Brushes.Red
                Case ControleFeu.EnumCouleurFeu.Jaune, ControleFeu.EnumCouleurFeu.JauneFixe
                    BrosseFeux = Brushes.Yellow
                Case ControleFeu.EnumCouleurFeu.SafetyCar
                    BrosseFeux = Brushes.Yellow
                Case ControleFeu.EnumCouleurFeu.Vert
                    BrosseFeux = Brushes.Green
                Case ControleFeu.EnumCouleurFeu.Bleu
                    BrosseFeux = Brushes.Blue
                Case ControleFeu.EnumCouleurFeu.BlancPluie
                    BrosseFeux = Brushes.White
                Case ControleFeu.EnumCouleurFeu.ChangementAdherence 'Rouge et vert
                    BrosseFeux = Brushes.Red 'Pas de nuance vers vert
                Case ControleFeu.EnumCouleurFeu.Damier
                    BrosseFeux = Brushes.White
            End Select
        End If

        ' The whole light rectangle is repainted each time, so the previous colour never shows
        ' through.
        _Graphic.FillRectangle(BrosseFeux, EmplacementFeuGeneral)

        'Dessine le Safety Car dans le Feu
        If _FeuGeneralCouleur = ControleFeu.EnumCouleurFeu.SafetyCar AndAlso Not _FeuGeneralClignotement Then
            ' The text height scales with the light: a 60-pixel-high rectangle gives 60 / 1.3 =
            ' 46.15, rounded to a 46-pixel font.
            PoliceCaractereSafetyCar = New Font(FontFamily.GenericSansSerif, CInt(EmplacementFeuGeneral.Height / 1.3), FontStyle.Bold, GraphicsUnit.Pixel)
            Dim TailleTexte As SizeF = _Graphic.MeasureString("SC", PoliceCaractereSafetyCar)
            ' Centres the measured text horizontally and vertically inside the light rectangle.
            P.X = EmplacementFeuGeneral.X + CInt((EmplacementFeuGeneral.Width - TailleTexte.Width) / 2)
            P.Y = EmplacementFeuGeneral.Y + CInt((EmplacementFeuGeneral.Height - TailleTexte.Height) / 2)
            _Graphic.DrawString("SC", PoliceCaractereSafetyCar, Brushes.Black, P)
        End If

        'Dispose
        If PoliceCaractereSafetyCar IsNot Nothing Then
            ' The font is created on each draw and disposed before returning.
            PoliceCaractereSafetyCar.Dispose()
            PoliceCaractereSafetyCar = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Lays out the lights from _NombreFeux. The yellow row of five sits on top and is drawn only
    ''' while blinking is on, but _FeuxJaunes alone decides where the red lights go. Red lights use
    ''' the top row when there are fewer than 15 lights and no yellows, and the second row
    ''' otherwise. Some layouts fill two stacked rows per red position.
    ''' </summary>
    Private Sub DessinerProcedureDepart()
        'Dessine les feux
        'Feux jaunes
        _RectangleFeu.X = _OffsetFeuX
        _RectangleFeu.Y = _OffsetFeuY
        If _FeuxJaunesClignotement Then
            For i As Int32 = 1 To 5
                _Graphic.FillEllipse(Brushes.Yellow, _RectangleFeu)
                _RectangleFeu.Offset(_RectangleFeu.Width + _OffsetFeuX, 0)
            Next
        End If

        'Feux rouges
        If _NombreFeux > 5 OrElse Not _FeuxJaunes Then
            _RectangleFeu.X = _OffsetFeuX
            If _NombreFeux < 15 AndAlso Not _FeuxJaunes Then
                _RectangleFeu.Y = _OffsetFeuY
            Else
                ' Second row: one light height plus two vertical gaps from the top.
                _RectangleFeu.Y = _RectangleFeu.Height + _OffsetFeuY * 2
            End If
            For i As Int32 = 1 To _FeuRouge
                _Graphic.FillEllipse(Brushes.Red, _RectangleFeu)
                ' Without yellows and with 10 or more lights, or with yellows and exactly 15, each
                ' red position also lights the light directly below it.
                If (Not _FeuxJaunes AndAlso _NombreFeux >= 10) OrElse (_FeuxJaunes AndAlso _NombreFeux = 15) Then
                    _RectangleFeu.Offset(0, _RectangleFeu.Height + _OffsetFeuY)
                    _Graphic.FillEllipse(Brushes.Red, _RectangleFeu)
                    ' Moves back up so the next column stays on the starting row.
                    _RectangleFeu.Offset(0, -_RectangleFeu.Height - _OffsetFeuY)
                End If
                _RectangleFeu.Offset(_RectangleFeu.Width + _OffsetFeuX, 0)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' XmlSerializer writes a TimeSpan as an empty element, so the value is persisted through the
    ''' millisecond property below instead.
    ''' </summary>
    <Xml.Serialization.XmlIgnore>
    Public Property TempsEcoule As TimeSpan
        Get
            Return _TempsEcoule
        End Get
        Set(ByVal Value As TimeSpan)
            _TempsEcoule = Value
        End Set
    End Property
    <Xml.Serialization.XmlElement("TempsEcoule")>
    Public Property TempsEcouleMilliseconde As Long
        Get
            ' Fractions of a millisecond are dropped: 1500.7 ms is saved as 1500.
            Return CLng(Math.Floor(_TempsEcoule.TotalMilliseconds))
        End Get
        Set(Value As Long)
            _TempsEcoule = TimeSpan.FromMilliseconds(Value)
        End Set
    End Property
    <Xml.Serialization.XmlIgnore>
    Public Property TempsRestant As TimeSpan
        Get
            Return _TempsRestant
        End Get
        Set(ByVal Value As TimeSpan)
            _TempsRestant = Value
        End Set
    End Property
    <Xml.Serialization.XmlElement("TempsRestant")>
    Public Property TempsRestantMilliseconde As Long
        Get
            ' Same truncation as for the elapsed time.
            Return CLng(Math.Floor(_TempsRestant.TotalMilliseconds))
        End Get
        Set(Value As Long)
            _TempsRestant = TimeSpan.FromMilliseconds(Value)
        End Set
    End Property

    ''' <summary>
    ''' Returns a copy made under the lock, so the caller gets a bitmap the timer thread will not
    ''' draw into while it is being painted. The caller owns the copy and must dispose it.
    ''' </summary>
    <Xml.Serialization.XmlIgnore>
    Public ReadOnly Property ImageGraphic As Bitmap
        Get
            SyncLock _SyncObjet
                Return CType(_ImageGraphic.Clone, Bitmap)
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' The setter does not redraw; the next drawing call picks up the new value.
    ''' </summary>
    <Xml.Serialization.XmlIgnore>
    Public Property ProcedureDepartEnCours As Boolean
        Get
            Return _ProcedureDepartEnCours
        End Get
        Set(ByVal Value As Boolean)
            _ProcedureDepartEnCours = Value
        End Set
    End Property

    ''' <summary>
    ''' Invalidate only queues a repaint of each attached control; nothing is painted here.
    ''' </summary>
    Private Sub RafraichirControlesDessin()
        If ControleDessin1 IsNot Nothing Then
            ControleDessin1.Invalidate()
        End If
        If ControleDessin2 IsNot Nothing Then
            ControleDessin2.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Closes any serial port first, then restarts or stops the stopwatch. It clears _Texte so the
    ''' text check reports a change and the new mode text is drawn at once. The timer is started
    ''' only for the three clock modes, so in lap-count mode a new CompteTour value appears only
    ''' after another call.
    ''' </summary>
    Public Sub AfficherMode()
        FermerConnexion()
        If Mode = EnumMode.TempsEcoule OrElse Mode = EnumMode.TempsRestant Then
            DemarrerMinuterie()
        Else
            ArreterMinuterie()
        End If
        SyncLock _SyncObjet
            ' In the start-light and Tag Heuer modes the text check yields an empty string, so the
            ' mode area stays blank until a frame arrives.
            _Texte = ""
            VerifierChangementTexte()
            InitialiserPoliceCaracteresMode()
            Dessiner()
        End SyncLock
        If Mode = EnumMode.HeureJour OrElse Mode = EnumMode.TempsEcoule OrElse Mode = EnumMode.TempsRestant Then
            _Timer.Start()
        End If

        'Demander info au chrono
        Try
            ' The port is opened after the first drawing, and any failure to open it is passed on
            ' to the caller.
            If Mode = EnumMode.TagHeuerHL960 OrElse Mode = EnumMode.TagHeuerHL980 Then
                OuvrirConnexion(PortSerie)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Each tick gathers two flags: redraw only if something visible changed, and restart only
    ''' while a clock, a scrolling message or images need further ticks. With neither flag the timer
    ''' stays stopped.
    ''' </summary>
    Private Sub _Timer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles _Timer.Elapsed
        SyncLock _SyncObjet
            Dim Redemarrer As Boolean = False, Redessiner As Boolean = False
            'Mode
            If Mode = EnumMode.HeureJour OrElse Mode = EnumMode.TempsEcoule OrElse Mode = EnumMode.TempsRestant Then
                If VerifierChangementTexte() Then
                    Redessiner = True
                End If
                Redemarrer = True
            End If

            'Message défilant
            If _Message IsNot Nothing AndAlso _Message.Defilant Then
                ' At the 50 ms interval set by AfficherMessage this moves about 80 pixels per
                ' second.
                _CoordonneesMessage.X -= 4
                ' The end point lies one text width left of the area, so the wrap happens only
                ' once the whole text has left the area.
                If _CoordonneesMessage.X < _CoordonneesMessageFin.X Then
                    _CoordonneesMessage.X = _CoordonneesMessageDebut.X
                End If
                Redessiner = True
                Redemarrer = True
            End If

            'Image animée
            If _Images.Count <> 0 Then
                Redemarrer = True
                ' With DureeAffichage at 10 the image changes on the first tick at least 10
                ' seconds after it appeared, so up to one interval late.
                If DateTime.Now.Subtract(_DateHeureImage).TotalSeconds >= DureeAffichage Then
                    Redessiner = True
                    _IndexImage += 1
                    ' After the last image the index wraps back to the first.
                    If _IndexImage > _Images.Count - 1 Then _IndexImage = 0
                    _DateHeureImage = DateTime.Now
                End If
            End If

            If Redessiner Then
                Dessiner()
            End If

            If Redemarrer Then
                _Timer.Start()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Builds the text for the current mode and returns True only when it differs from the text on
    ''' screen. Ticks come every 250 ms, but a redraw happens only when the shown second changes.
    ''' Modes without a case here produce an empty string.
    ''' </summary>
    Private Function VerifierChangementTexte() As Boolean
        Dim T As String = ""
        Select Case Mode
            Case EnumMode.HeureJour
                T = Date.Now.ToString("HH:mm:ss")
            Case EnumMode.TempsEcoule
                ' Elapsed time is the saved offset plus the time counted since the mode was
                ' applied.
                Dim TempsEcouleMinuterie As TimeSpan = Me.TempsEcoule.Add(_StopWatch.Elapsed)
                T = Chronelec.Fonctions.Conversion.TimeSpanToString(TempsEcouleMinuterie, "hh:mm:ss")
            Case EnumMode.TempsRestant
                ' With 10 minutes left and 0.4 s elapsed the value is 10:00.6, so if the formatter
                ' drops fractions the first second still shows the starting value.
                Dim TempsRestantArrondi As TimeSpan = Me.TempsRestant.Add(TimeSpan.FromSeconds(1)) 'Car complément de seconde
                Dim TempsRestantMinuterie As TimeSpan = TempsRestantArrondi.Subtract(_StopWatch.Elapsed)

                If TempsRestantMinuterie < TimeSpan.Zero Then 'Quand c'est tombé à cheval sur la seconde. Le temps restant ne peut être que positif.
                    ' Stopping the stopwatch freezes Elapsed, so the display stays at zero on
                    ' later ticks.
                    TempsRestantMinuterie = TimeSpan.Zero
                    ArreterMinuterie()
                End If
                T = Chronelec.Fonctions.Conversion.TimeSpanToString(TempsRestantMinuterie, "hh:mm:ss")
            Case EnumMode.CompteTour
                T = CompteTour.ToString
        End Select

        ' Only a real change updates _Texte, so the returned flag tells the caller whether a
        ' redraw is needed.
        If _Texte <> T Then
            _Texte = T
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reset before Start sets Elapsed back to zero, so each AfficherMode in a timed mode counts
    ''' again from TempsEcoule or TempsRestant.
    ''' </summary>
    Private Sub DemarrerMinuterie()
        _StopWatch.Reset()
        _StopWatch.Start()
    End Sub

    ''' <summary>
    ''' Stop keeps the elapsed value instead of clearing it.
    ''' </summary>
    Private Sub ArreterMinuterie()
        _StopWatch.Stop()
    End Sub

    ''' <summary>
    ''' The font must exist before positions are computed, because the measurement uses it; drawing
    ''' needs both. A scrolling message switches the timer to 50 ms ticks, while a static one leaves
    ''' the timer as it was. Initialiser must have run, since the measurement uses the Graphics
    ''' object.
    ''' </summary>
    Public Sub AfficherMessage(ByVal Message As Message)
        SyncLock _SyncObjet
            _Message = Message
            InitialiserPoliceCaracteresMessage()
            CalculerEmplacementMessage()
            Dessiner()
            If _Message.Defilant Then
                _Timer.Interval = 50
                _Timer.Start()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Scrolling runs from the right edge of the message area to one text width left of its left
    ''' edge, along the top of the area. A 300-pixel text in an area from X 0 to 240 starts at 240
    ''' and wraps below -300. The mode font is used for measuring if no message font has been built
    ''' yet.
    ''' </summary>
    Private Sub CalculerEmplacementMessage()
        'Message
        If _Message IsNot Nothing Then
            Dim TailleTexte As SizeF = _Graphic.MeasureString(_Message.Texte, If(_FontMessage, _FontMode))

            _CoordonneesMessageDebut.X = EmplacementMessages.Right
            _CoordonneesMessageFin.X = CInt(EmplacementMessages.Left - TailleTexte.Width)
            _CoordonneesMessageDebut.Y = EmplacementMessages.Top
            _CoordonneesMessageFin.Y = EmplacementMessages.Top

            _CoordonneesMessage = _CoordonneesMessageDebut
        End If
    End Sub

    ''' <summary>
    ''' Puts the timer back to 250 ms and restarts it; the next tick stops it again if nothing else
    ''' needs refreshing.
    ''' </summary>
    Public Sub EffacerMessage()
        SyncLock _SyncObjet
            _Message = Nothing
            Dessiner()
            _Timer.Interval = 250
            _Timer.Start()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Inside Panneau the name Image means the nested class below, which exposes Bitmap. Each
    ''' picture is resized to the image area; a failing one is logged and skipped, so the list can
    ''' end up shorter than the input.
    ''' </summary>
    Public Sub AfficherImages(ByVal Images() As Image)
        SyncLock _SyncObjet
            EffacerImages()
            Dim Image As Bitmap
            For i As Int32 = 0 To Images.Length - 1
                Try
                    Image = Chronelec.Fonctions.Image.Redimensionner(Images(i).Bitmap, EmplacementImages.Size, True, InterpolationMode.HighQualityBicubic)

                    ' The stored bitmaps belong to this panel and are disposed by EffacerImages.
                    _Images.Add(Image)
                Catch ex As Exception
                    Chronelec.TraceApp.Ecrire(ex)
                End Try
            Next
            ' Restarts the rotation at the first image with a fresh display time.
            _IndexImage = 0
            _DateHeureImage = DateTime.Now
            Dessiner()
            _Timer.Start()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Disposes each stored bitmap before clearing the list. SyncLock is re-entrant for the same
    ''' thread, so AfficherImages can call this while it holds the lock.
    ''' </summary>
    Public Sub EffacerImages()
        SyncLock _SyncObjet
            For i As Int32 = 0 To _Images.Count - 1
                If _Images(i) IsNot Nothing Then
                    _Images(i).Dispose()
                    _Images(i) = Nothing
                End If
            Next
            _Images.Clear()
            Dessiner()
            _Timer.Start()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Sizes square lights from the panel: five per row, rows = NombreFeux \ 5. For 240x60 and 10
    ''' lights the width is (240 - 30) / 5 = 42 and the height (60 - 15) / 2 = 22.5 floored to 22,
    ''' so the square side is 22. The gaps become (240 - 110) / 6 = 21.67 floored to 21 horizontally
    ''' and (60 - 44) / 4 = 4 vertically. Nothing happens unless AfficherProcedureDepart is True.
    ''' </summary>
    Public Sub DemarrerProcedureDepart(ByVal NombreFeux As Integer)
        SyncLock _SyncObjet
            If AfficherProcedureDepart Then
                _ProcedureDepartEnCours = True
                _NombreFeux = NombreFeux
                _RectangleFeu.Width = CInt(Math.Floor((Dimension.Width - 6 * ESPACEMENT_FEUX) / 5))
                Dim NbrLigneFeux As Integer = _NombreFeux \ 5
                _RectangleFeu.Height = CInt(Math.Floor((Dimension.Height - (NbrLigneFeux + 1) * ESPACEMENT_FEUX) / NbrLigneFeux))

                If _RectangleFeu.Width > _RectangleFeu.Height Then
                    _RectangleFeu.Width = _RectangleFeu.Height
                Else
                    _RectangleFeu.Height = _RectangleFeu.Width
                End If
                _OffsetFeuX = CInt(Math.Floor((Dimension.Width - 5 * _RectangleFeu.Width) / 6))
                _OffsetFeuY = CInt(Math.Floor((Dimension.Height - NbrLigneFeux * _RectangleFeu.Height) / 4))

                ' Starts the procedure with every light off and draws that state.
                ProcedureDepartEteindreFeux()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Unlike the other start-light methods this does not check AfficherProcedureDepart; it always
    ''' returns to the normal panel.
    ''' </summary>
    Public Sub ArreterProcedureDepart()
        SyncLock _SyncObjet
            _ProcedureDepartEnCours = False
            Dessiner()
        End SyncLock
    End Sub

    Public Sub ProcedureDepartFeuRouge(ByVal NumeroFeuRouge As Integer)
        SyncLock _SyncObjet
            If AfficherProcedureDepart Then
                ' The number is the count of red positions drawn from the left, not the index of a
                ' single light.
                _FeuRouge = NumeroFeuRouge
                Dessiner()
            End If
        End SyncLock
    End Sub

    Public Sub ProcedureDepartFeuxJaunes(ByVal Clignotement As Boolean)
        SyncLock _SyncObjet
            If AfficherProcedureDepart Then
                ' _FeuxJaunes stays True until ProcedureDepartEteindreFeux, and it moves the reds
                ' to the second row even when the yellows are not drawn.
                _FeuxJaunes = True
                _FeuxJaunesClignotement = Clignotement
                Dessiner()
            End If
        End SyncLock
    End Sub

    Public Sub ProcedureDepartEteindreFeux()
        SyncLock _SyncObjet
            If AfficherProcedureDepart Then
                _FeuRouge = 0
                _FeuxJaunes = False
                _FeuxJaunesClignotement = False
                Dessiner()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' The colour is stored even when the general light is hidden; showing a new colour also ends
    ''' any blink off phase.
    ''' </summary>
    Public Sub FeuGeneral(ByVal CouleurFeu As ControleFeu.EnumCouleurFeu)
        SyncLock _SyncObjet
            _FeuGeneralCouleur = CouleurFeu
            If AfficherFeuGeneral Then
                _FeuGeneralClignotement = False
                Dessiner()
            End If
        End SyncLock
    End Sub

    ''' <summary>
    ''' Sets only the blink phase; the stored colour is kept.
    ''' </summary>
    Public Sub FeuGeneral(ByVal Clignotement As Boolean)
        SyncLock _SyncObjet
            If AfficherFeuGeneral Then
                _FeuGeneralClignotement = Clignotement
                Dessiner()
            End If
        End SyncLock
    End Sub

    Public Sub OuvrirConnexion(ByVal PortCom As String)
        Try
            ' A new port object is created on each call, and any failure to open it is passed on
            ' to the caller.
            _SerialPort = New Chronelec.Connexion.SerialPort
            _SerialPort.OuvrirConnexion(PortCom, 9600, Parity.None, 8, StopBits.One)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub FermerConnexion()
        Try
            ' Assigning Nothing to the WithEvents field also unhooks its DonneesRecues handler.
            ' Errors while closing are ignored so a mode change can go on.
            If _SerialPort IsNot Nothing Then
                _SerialPort.FermerConnexion()
                _SerialPort = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Evènements
    Private Sub _SerialPort_DonneesRecues(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _SerialPort.DonneesRecues
        ' Only the count returned by TraiterBuffer goes to SupprimerBuffer, so bytes after the
        ' last complete frame stay for the next event.
        Dim Reponses As Byte() = Nothing
        Dim NombreOctetsTraite As Int32
        Try
            Reponses = _SerialPort.ObtenirBuffer
            If Reponses IsNot Nothing AndAlso Reponses.Length > 0 Then
                'Traitement du buffer
                NombreOctetsTraite = TraiterBuffer(Reponses)
                If NombreOctetsTraite <> 0 Then
                    _SerialPort.SupprimerBuffer(NombreOctetsTraite)
                End If
            End If
        Catch ex As Exception
            Chronelec.TraceApp.Ecrire(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scans for each end byte and looks back a fixed distance for the start byte: 16 bytes for the
    ''' HL960 and 11 for the HL980. For an HL960 end byte at index 20 the frame starts at 4, the
    ''' time characters are at 12 to 17, and the returned count is 21. The return value is the
    ''' number of bytes up to and including the last frame whose start byte matched.
    ''' </summary>
    Private Function TraiterBuffer(ByVal Octets() As Byte) As Int32
        Dim DebutOctet As Int32
        Dim NombreOctetsTraite As Int32
        Try
            NombreOctetsTraite = 0
            Dim Texte As String
            Dim PanneauEnCoursAffichage As Boolean = False
            For i As Int32 = 0 To Octets.Length - 1
                If Octets(i) = FIN_TRAME_TAG_HEUER Then
                    If Mode = EnumMode.TagHeuerHL960 Then
                        DebutOctet = i - 16
                    Else
                        DebutOctet = i - 11
                    End If
                    If DebutOctet >= 0 Then
                        If Octets(DebutOctet) = DEBUT_TRAME_TAG_HEUER Then
                            If Mode = EnumMode.TagHeuerHL960 Then
                                ' An HL960 frame is displayed only when the byte two after the
                                ' start equals 49.
                                If Octets(DebutOctet + 2) = 49 Then
                                    ' Six characters at offset 8, with spaces turned into zeros: "
                                    ' 12345" becomes "012345" and then "01:23:45".
                                    Texte = _SerialPort.Encoding.GetString(Octets, DebutOctet + 8, 6).Replace(" "c, "0"c)
                                    If Texte.Length = 6 Then 'H
                                        Texte = Texte.Substring(0, 2) & ":" & Texte.Substring(2, 2) & ":" & Texte.Substring(4, 2)
                                    ElseIf Texte.Length = 5 Then 'M
                                        Texte = Texte.Substring(0, 1) & ":" & Texte.Substring(1, 2) & ":" & Texte.Substring(3, 2)
                                    ElseIf Texte.Length = 4 Then 'S
                                        Texte = Texte.Substring(0, 2) & ":" & Texte.Substring(2, 2)
                                    ElseIf Texte.Length = 3 Then '10ièmes
                                        Texte = Texte.Substring(0, 1) & ":" & Texte.Substring(1, 2)
                                    End If
                                    _Texte = Texte
                                    PanneauEnCoursAffichage = True
                                End If
                            Else 'HL980
                                ' For the HL980 the check is one byte after the start, and the
                                ' eight characters from offset 3 are shown as received.
                                If Octets(DebutOctet + 1) = 49 Then
                                    _Texte = _SerialPort.Encoding.GetString(Octets, DebutOctet + 3, 8)
                                    PanneauEnCoursAffichage = True
                                End If
                            End If

                            ' Counts a matched frame as consumed even when its check byte failed,
                            ' so it is not scanned again.
                            NombreOctetsTraite = i + 1

                            'Affichage du texte
                            If PanneauEnCoursAffichage Then
                                ' Each accepted frame is drawn at once, so several frames in one
                                ' buffer give several redraws and the last one stays on screen.
                                SyncLock _SyncObjet
                                    Me.Dessiner()
                                End SyncLock
                                PanneauEnCoursAffichage = False
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            Chronelec.TraceApp.Ecrire(ex)
        End Try
        Return NombreOctetsTraite
    End Function

    ''' <summary>
    ''' XmlType gives the nested class its own XML type name.
    ''' </summary>
    <Xml.Serialization.XmlType("MessagePanneau")>
    Public Class Message
        Public Texte As String = ""
        Public PoliceCaracteres As New Chronelec.Fonctions.PoliceCaracteres("Microsoft Sans Serif", 10, FontStyle.Regular, Color.White, Color.Transparent)
        ''' <summary>
        ''' Messages scroll unless this is turned off.
        ''' </summary>
        Public Defilant As Boolean = True

        Public Overrides Function ToString() As String
            Return Texte
        End Function
    End Class

    ''' <summary>
    ''' Inside Panneau this name hides System.Drawing.Image, so unqualified Image refers to this
    ''' class.
    ''' </summary>
    <Xml.Serialization.XmlType("ImagePanneau")>
    Public Class Image
        Inherits Chronelec.Fonctions.Image

        ''' <summary>
        ''' The parameterless constructor is what XmlSerializer uses to create instances.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal Fichier As String)
            MyBase.New(Fichier)
        End Sub

        Public Overrides Function ToString() As String
            Try
                ' Shows only the file name of the image path, and an empty string if the path
                ' cannot be parsed.
                Return IO.Path.GetFileName(Chemin)
            Catch ex As Exception
                Return ""
            End Try
        End Function
    End Class
End Class
