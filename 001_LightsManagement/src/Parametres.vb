' Holds the application's settings and stores them in Settings.xml in the data directory through
' SerialiserXml. The constructor fills in defaults: which light colours are flagged for the
' general, track and stand lights, and the working language taken from the OS UI culture. Lire
' rebuilds an instance from the file, falls back to a default instance when the read gives
' Nothing, and brings the three colour arrays back to 11 entries. Ecrire writes an instance back
' to the same path, so a value saved there is what the next Lire returns.
Imports System.IO
Imports System.Globalization
Imports System.Windows.Forms
Imports Chronelec.Fonctions

Public Class Parametres
    Public Langue As String
    Public ModemRadio As New ModemRadio
    Public Panneau As New Panneau
    Public ImageFond As String                               ' Fichier image à afficher en fond de formulaire
    Public ModeImage As PictureBoxSizeMode
    Public CoordonneesFeuGeneral As New Drawing.Point(50, 50)
    Public GestionFeu As New Feux
    Public NombreEnvoiMax As Integer = 2
    ''' <summary>
    ''' Each array has 11 entries, indices 0 to 10, and is indexed by ControleFeu.EnumCouleurFeu
    ''' values. A True entry flags that colour for this group of lights.
    ''' </summary>
    Public ConfigurationFeuGeneral(10) As Boolean
    Public ConfigurationFeuxPiste(10) As Boolean
    Public ConfigurationFeuxStand(10) As Boolean
    Public NombreFeuxDepart As Integer = 5
    Public NumeroFeuxDepart As New List(Of Byte)
    Public NumeroFeuxDepartCommandeGenerale As New List(Of Byte)
    Public TempoMinFeuxDepart As Single = 0.5
    Public TempoMaxFeuxDepart As Single = 5
    ''' <summary>
    ''' Point is a structure, so Nothing here gives the empty point (0, 0), not a null reference.
    ''' </summary>
    Public CoordonneesFormProcedureDepart As System.Drawing.Point = Nothing
    Public CoordonneesFormPanneauCommandes As System.Drawing.Point = Nothing
    Public CoordonneesFormPanneauApercu As System.Drawing.Point = Nothing
    Public AfficherFormPanneauCommandes As Boolean = False
    Public AfficherFormPanneauApercu As Boolean = False
    '---------------------------------------------------------------------------------------------------------------------
    Const FICHIER = "Settings.xml"
    '---------------------------------------------------------------------------------------------------------------------
    Public Sub New()
        ' Initialisation des variables
        ImageFond = ""
        ModeImage = PictureBoxSizeMode.CenterImage
        ' Default colours for the general light. Entries not set here keep the Boolean default
        ' False.
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.Noir) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.Vert) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.Jaune) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.SafetyCar) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.Rouge) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.Damier) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.ChangementAdherence) = True
        ConfigurationFeuGeneral(ControleFeu.EnumCouleurFeu.BlancPluie) = True

        ' Default colours for the track lights. This set differs from the general light's set, for
        ' example by including Bleu.
        ConfigurationFeuxPiste(ControleFeu.EnumCouleurFeu.Noir) = True
        ConfigurationFeuxPiste(ControleFeu.EnumCouleurFeu.Vert) = True
        ConfigurationFeuxPiste(ControleFeu.EnumCouleurFeu.Jaune) = True
        ConfigurationFeuxPiste(ControleFeu.EnumCouleurFeu.Bleu) = True
        ConfigurationFeuxPiste(ControleFeu.EnumCouleurFeu.ChangementAdherence) = True
        ConfigurationFeuxPiste(ControleFeu.EnumCouleurFeu.BlancPluie) = True

        ' feux pour le stand
        ConfigurationFeuxStand(ControleFeu.EnumCouleurFeu.Noir) = True
        ConfigurationFeuxStand(ControleFeu.EnumCouleurFeu.Vert) = True
        ConfigurationFeuxStand(ControleFeu.EnumCouleurFeu.Rouge) = True
        ConfigurationFeuxStand(ControleFeu.EnumCouleurFeu.Bleu) = True

        ' Définition de la langue de travail
        Dim Langues() As String

        ' The language list is read here so the OS language can be checked against it below.
        Langues = Chronelec.Fonctions.Langue.ObtenirLangues()
        ' Prise de la langue de l'OS
        Langue = CultureInfo.InstalledUICulture.TwoLetterISOLanguageName
        ' Si la langue n'existe pas dans le répertoire, prise de la langue par défaut, Anglais
        If Array.IndexOf(Langues, Langue) = -1 Then
            Langue = "en"
        End If

    End Sub
    '-------------------------------------------------------------------------------------------------------------------------
    Public Shared Function Lire() As Parametres
        Dim Parametres As Parametres

        ' The file path is built the same way in Ecrire, so both methods always use the same file.
        Parametres = CType(SerialiserXml.Lire(Path.Combine(Chronelec.Fonctions.Fichier.ObtenirRepertoireData(), FICHIER), GetType(Parametres)), Parametres)
        If Parametres Is Nothing Then
            ' When nothing is read, the settings are the constructor defaults.
            Parametres = New Parametres
        Else
            ' ReDim Preserve keeps the stored values up to index 10. A stored array of 8 entries
            ' grows to 11, with the 3 new entries False, and a longer one is cut to 11. This keeps
            ' indexing by any colour value up to 10 in range.
            If Parametres.ConfigurationFeuGeneral.Length <> 11 Then
                ReDim Preserve Parametres.ConfigurationFeuGeneral(10)
            End If
            If Parametres.ConfigurationFeuxPiste.Length <> 11 Then
                ReDim Preserve Parametres.ConfigurationFeuxPiste(10)
            End If
            If Parametres.ConfigurationFeuxStand.Length <> 11 Then
                ReDim Preserve Parametres.ConfigurationFeuxStand(10)
            End If
        End If

        Return Parametres
    End Function
    '-------------------------------------------------------------------------------------------------------------------------
    Public Shared Sub Ecrire(Parametres As Parametres)
        ' Whatever is already in the file is replaced by the serialized contents of Parametres.
        SerialiserXml.Ecrire(Path.Combine(Chronelec.Fonctions.Fichier.ObtenirRepertoireData(), FICHIER), Parametres)
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------
End Class
