''' <summary> Classe des données envoyées à la grille TV </summary>
<Serializable()> Public Class GrilleTv

    Public MesColonnesGrille As New List(Of ColonneGrille)
    Public AfficherClassementDeuxColonnes As Boolean = False
    Public AfficherPassage As Boolean = False
    Public AfficherMeilleurSecteur As Boolean = False
    Public NombreLignes As Integer = 20

    Public MesElementsGrille As New ElementsGrille

    ''' <summary>
    ''' HeureJour is kept out of the XML so that only the HeureJourXml property below carries it.
    ''' </summary>
    <Xml.Serialization.XmlIgnore> Public HeureJour As TimeSpan = TimeSpan.Zero
    ''' <summary>HeureJour as XmlSerializer carries it, hh:mm:ss; it writes a TimeSpan as an empty element.</summary>
    <Xml.Serialization.XmlElement("HeureJour")> Public Property HeureJourXml As String
        Get
            ' The "c" format is the invariant constant form: 1 h 2 min 3 s gives "01:02:03", and a
            ' value of one day or more gets a day prefix, as in "1.02:03:04".
            Return HeureJour.ToString("c")
        End Get
        Set(Valeur As String)
            ' The set accessor reads back the "c" form that the get accessor writes. A string that
            ' does not parse makes TimeSpan.Parse throw, which fails the deserialization.
            HeureJour = TimeSpan.Parse(Valeur, Globalization.CultureInfo.InvariantCulture)
        End Set
    End Property
    Public NomCourse As String = ""
    Public TempsCourse As Integer = 0
    Public TempsCourseRestant As Integer = 0
    Public ToursRestant As String = ""

    ''' <summary>
    ''' Aucun is 0, so a GrilleTv that is new or has no flag set reads as having no flag.
    ''' </summary>
    Public Enum EnumDrapeauCourse
        Aucun = 0
        Vert = 1
        Jaune = 2
        Rouge = 3
        Damier = 4
        SecteurJaune = 5
        ZoneLente = 6
        Arret = 7
    End Enum
    Public Drapeau As EnumDrapeauCourse = EnumDrapeauCourse.Aucun
    Public DrapeauPrecedent As EnumDrapeauCourse = EnumDrapeauCourse.Aucun

    ''' <summary>
    ''' These members have no explicit values, so they are numbered 0 to 6 in declaration order.
    ''' Inserting a member changes the number of every member after it.
    ''' </summary>
    Public Enum EnumTypeClassement
        MeilleurTour
        NombreTour
        PointsMax
        PointsMin
        Moyenne3MeilleurTour
        Distance
        HorsChronometrage
    End Enum
    Public TypeClassement As EnumTypeClassement = EnumTypeClassement.MeilleurTour

    Public TexteMeilleurTour As String = ""            'Texte Meilleur Tour
    ''' <summary>
    ''' This array stays Nothing until it is assigned, so any reader must check it before indexing.
    ''' </summary>
    Public ColorierColonnesInter() As String
    Public Enum EnumAlignementMessage
        CentreEcran = 0
        PanneauHaut
        HautClassement
        CentreClassement
        BasClassement
        PanneauBas
    End Enum
    Public DureeDernierMessage As Integer = 0
    Public ClignotementDernierMessage As Boolean = False
    ''' <summary>
    ''' Holds an EnumAlignementMessage value as an Integer.
    ''' </summary>
    Public AlignementMessage As Integer = EnumAlignementMessage.CentreClassement
    Public Messages As String = Nothing     'Message 1 2 3 séparé par des vigules
    Public MessagesPages As String = Nothing   'Message page 1 2 3 séparé par des vigules
    ''' <summary>
    ''' Assigning Nothing to an Integer stores 0.
    ''' </summary>
    Public LargeurMessagesPages As Integer = Nothing

    Public MesDonneesGrille As New List(Of DonneeGrille)
    Public MesPassagesGrille As New List(Of PassageGrille)
    ''' <summary>
    ''' Both separator indexes start at -1, which is outside every list index.
    ''' </summary>
    Public IndexSeparateurPassage As Integer = -1
    Public IndexSeparateurClassementDeuxColonnes As Integer = -1
    Public LargeurCircuit As Integer = 0
    Public Zoom As Integer = 100

End Class
''' <summary> Classe des colonnes envoyées à la grille TV </summary>
<System.Serializable()> Public Class ColonneGrille

    Public Nom As String = ""
    Public Texte As String = ""
    Public Largeur As Integer = 10
    Public Enum EnumAlignement
        Gauche = 0
        Centre = 1
        Droite = 2
    End Enum
    Public Alignement As EnumAlignement = EnumAlignement.Gauche

    Public ModeImage As Boolean = False

    ''' <summary>
    ''' MemberwiseClone copies each field. Every field here is a string, a number, a Boolean or an
    ''' enum, so changing the clone never changes the source.
    ''' </summary>
    Public Function Clone() As ColonneGrille
        Return Me.MemberwiseClone()
    End Function

End Class
''' <summary> Classe des éléments dans la grille </summary>
<System.Serializable()> Public Class ElementsGrille

    ''' <summary>
    ''' The list is indexed by EnumElementsGrille value, so entry n holds the style of element n.
    ''' </summary>
    Public ListeElementsGrille As New List(Of ElementGrille)

    ''' <summary>
    ''' The values run without gaps from 0 to 30. That lets each value serve directly as an index
    ''' into ListeElementsGrille and into the colour tables.
    ''' </summary>
    Public Enum EnumElementsGrille
        PanneauHaut = 0
        HeureJour = 1
        TempsCourse = 2
        TempsCourseRestant = 3
        NomCourse = 4
        EnteteColonne = 5
        LigneImpaire = 6
        LignePaire = 7
        Grille = 8
        ColonnePosition = 9
        ColonneNumero = 10
        PanneauBas = 11
        MeilleurTourCourse = 12
        MeilleurTourPersonnel = 13
        MeilleurTourAbsolu = 14
        EntreeStand = 15
        SortieStand = 16
        PassageTeteCourse = 17
        Categorie1 = 18
        Categorie2 = 19
        Categorie3 = 20
        Categorie4 = 21
        Categorie5 = 22
        Categorie6 = 23
        Categorie7 = 24
        Categorie8 = 25
        Categorie9 = 26
        MessageCentre = 27
        MessagesHistorique = 28
        BoucleJoker = 29
        PassageSafetyCar = 30
    End Enum

    ''' <summary>
    ''' Only the missing tail is appended, so entries already present keep their fonts and colours.
    ''' A list of 29 entries gains BoucleJoker as blue on transparent and PassageSafetyCar as yellow
    ''' on transparent. A list longer than the enum is left as it is.
    ''' </summary>
    Sub InitialisationElementGrille()

        'Couleurs par défaut
        Dim PremierPlan() As Integer = {Drawing.Color.Transparent.ToArgb, Drawing.Color.Yellow.ToArgb, Drawing.Color.Lime.ToArgb, _
                                        Drawing.Color.Red.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, _
                                        Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.Transparent.ToArgb, _
                                        Drawing.Color.White.ToArgb, Drawing.Color.Black.ToArgb, Drawing.Color.Transparent.ToArgb, _
                                        Drawing.Color.Yellow.ToArgb, Drawing.Color.Lime.ToArgb, Drawing.Color.Fuchsia.ToArgb, Drawing.Color.Red.ToArgb, _
                                        Drawing.Color.Lime.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, _
                                        Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, _
                                        Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.White.ToArgb, Drawing.Color.Black.ToArgb, Drawing.Color.Yellow.ToArgb, _
                                        Drawing.Color.Blue.ToArgb, Drawing.Color.Yellow.ToArgb}
        ' PremierPlan gives each element's foreground and ArrierePlan its background, both indexed
        ' by EnumElementsGrille value. Each needs exactly one entry per enum value, 31 today, or
        ' the loop below goes out of range.
        Dim ArrierePlan() As Integer = {Drawing.Color.Black.ToArgb, Drawing.Color.Transparent.ToArgb, Drawing.Color.Transparent.ToArgb, _
                                        Drawing.Color.Transparent.ToArgb, Drawing.Color.Transparent.ToArgb, Drawing.Color.Blue.ToArgb, _
                                        Drawing.Color.Black.ToArgb, Drawing.Color.Black.ToArgb, Drawing.Color.Blue.ToArgb, Drawing.Color.Blue.ToArgb, _
                                        Drawing.Color.White.ToArgb, Drawing.Color.Black.ToArgb, Drawing.Color.Transparent.ToArgb, _
                                        Drawing.Color.Transparent.ToArgb, Drawing.Color.Transparent.ToArgb, Drawing.Color.Transparent.ToArgb, _
                                        Drawing.Color.Transparent.ToArgb, Drawing.Color.Fuchsia.ToArgb, Drawing.Color.Red.ToArgb, Drawing.Color.Lime.ToArgb, _
                                        Drawing.Color.Blue.ToArgb, Drawing.Color.Fuchsia.ToArgb, Drawing.Color.Yellow.ToArgb, Drawing.Color.Aqua.ToArgb, _
                                        Drawing.Color.Purple.ToArgb, Drawing.Color.Olive.ToArgb, Drawing.Color.Teal.ToArgb, Drawing.Color.Yellow.ToArgb, _
                                        Drawing.Color.Transparent.ToArgb, Drawing.Color.Transparent.ToArgb, Drawing.Color.Transparent.ToArgb}

        ' The count comes from the enum itself, so adding a member makes this method append one
        ' more entry on its next call.
        Dim NbElement As Integer = [Enum].GetValues(GetType(EnumElementsGrille)).Length
        ' Starting at the current count makes a repeated call add nothing once the list has one
        ' entry per element.
        For Index As Integer = ListeElementsGrille.Count To NbElement - 1
            ListeElementsGrille.Add(New ElementGrille(PremierPlan(Index), ArrierePlan(Index)))
        Next

    End Sub

End Class
''' <summary> Classe de la police d'un type d'élément </summary>
<System.Serializable()> Public Class ElementGrille
    Public Police As String = "Microsoft Sans Serif"
    Public Taille As Integer = 14
    Public Style As Drawing.FontStyle = Drawing.FontStyle.Regular
    ''' <summary>
    ''' Colours are stored as ARGB integers. Color.FromArgb turns them back into colours.
    ''' </summary>
    Public PremierPlan As Integer = Drawing.Color.White.ToArgb
    Public ArrierePlan As Integer = Drawing.Color.Black.ToArgb

    ''' <summary>
    ''' This constructor keeps the field defaults: white text on black.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(PremierPlan As Integer, ArrierePlan As Integer)
        Me.PremierPlan = PremierPlan
        Me.ArrierePlan = ArrierePlan
    End Sub

    Public Function Clone() As ElementGrille
        Return Me.MemberwiseClone()
    End Function

End Class
''' <summary> Classe d'une donnée de la grille </summary>
<System.Serializable()> Public Class DonneeGrille
    Public Texte As String
    Public Enum EnumFlag
        Aucun = 0
        Categorie1 = 1
        Categorie2 = 2
        Categorie3 = 3
        Categorie4 = 4
        Categorie5 = 5
        Categorie6 = 6
        Categorie7 = 7
        Categorie8 = 8
        Categorie9 = 9
        MeilleurTourAbsolu = 10
        MeilleurTourPersonnel = 11
        EntreeStand = 12
        SortieStand = 13
        BoucleJoker = 14
    End Enum
    ''' <summary>
    ''' Flag holds a single value at a time. Its values are sequential, not bit flags.
    ''' </summary>
    Public Flag As EnumFlag
End Class
''' <summary> Classe d'un passage de la grille </summary>
<System.Serializable()> Public Class PassageGrille

    ''' <summary>
    ''' Texte holds one string per column of the passing.
    ''' </summary>
    Public Texte() As String
    ''' <summary>
    ''' DonneeGrille also nests an enum named EnumFlag, so this attribute gives this one its own XML
    ''' type name.
    ''' </summary>
    <Xml.Serialization.XmlType("EnumFlagPassage")>
    Public Enum EnumFlag
        DrapeauVert = 1
        DrapeauJaune = 2
        DrapeauRouge = 4
        DrapeauDamier = 8
        PassageTeteCourse = 16
        MeilleurTourAbsolu = 32
        MeilleurTourPersonnel = 64
        EntreeStand = 128
        SortieStand = 256
        Drapeau = 512
        TempsTourSupprime = 1024
        BoucleJoker = 2048
        PassageSafetyCar = 4096
    End Enum
    Public Flag As EnumFlag

    ''' <summary>XmlSerializer builds a passing with this one.</summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal NbColonne As Integer)
        ' ReDim takes an upper bound, so NbColonne = 5 gives indices 0 to 4, each holding Nothing.
        ' NbColonne = 0 gives an empty array.
        ReDim Texte(NbColonne - 1)
    End Sub

End Class

Public Class ImagesDurees

    ''' <summary>
    ''' The members are numbered 0 to 7, and each one indexes both MesImages and the Durees table in
    ''' Initialisation.
    ''' </summary>
    Enum EnumImageDuree
        DrapeauVert = 0
        DrapeauJaune
        SafetyCar
        DrapeauRouge
        DrapeauDamier
        StopCourse
        ImageAccueil
        SlowZone
    End Enum
    Public MesImages As New List(Of ImageDuree)

    Public Sub New()
    End Sub

    ''' <summary>
    ''' The method brings MesImages to exactly one entry per EnumImageDuree member. With 10 entries
    ''' it removes the last 2; with 5 it appends 3 new ones, each with Valeur 10 and an empty Image.
    ''' </summary>
    Public Sub Initialisation()

        ' Durees needs at least as many entries as EnumImageDuree has members, or Durees(Index)
        ' goes out of range when entries are appended.
        Dim Durees() As Integer = {10, 10, 10, 10, 10, 10, 10, 10}

        Dim NbElement As Integer = [Enum].GetValues(GetType(EnumImageDuree)).Length
        ' Trimming runs before the append loop, so the loop never starts past NbElement.
        If MesImages.Count > NbElement Then
            MesImages.RemoveRange(NbElement, MesImages.Count - NbElement)
        End If
        For Index As Integer = MesImages.Count To NbElement - 1
            MesImages.Add(New ImageDuree(Durees(Index)))
        Next

    End Sub

End Class
Public Class ImageDuree

    Public Image As String
    Public Valeur As Integer
    Public Sub New()
        Me.Image = ""
        Me.Valeur = 10
    End Sub

    ''' <summary>
    ''' Me.New() runs first to set Image to an empty string, then Valeur is overwritten with the
    ''' given value.
    ''' </summary>
    Public Sub New(ByVal Valeur As Integer)
        Me.New()
        Me.Valeur = Valeur
    End Sub

End Class
Public Class ImagePerso
    Public Image As New Syvivex.MyFunctions.Image()
    Public DureeAffichage As Integer = 10
    Public LargeurMax As Integer = 200
End Class
