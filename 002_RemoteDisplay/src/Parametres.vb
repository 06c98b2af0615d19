' Holds the application's settings (network endpoint, image folder, UI language, per-channel
' flags, numbers and margins, welcome text, image durations and grid elements) and stores them as
' XML in the data folder. The constructor supplies defaults and creates the image folder when it
' is absent. Lire loads the file, falls back to those defaults when the read yields Nothing, then
' fixes the channel array lengths and initialises the nested objects. Ecrire saves the whole
' object to the same file.
Imports Syvivex.MyFunctions

<Serializable()> _
Public Class Parametres

    ''' <summary>
    ''' Length of the three per-channel arrays; Lire pads or truncates loaded arrays to it.
    ''' </summary>
    Public Const NOMBRE_CANAUX As Integer = 10

    Public AdresseIP As String
    Public Port As Integer
    Public RepertoireImages As String
    Public Langue As String
    Public Activer(NOMBRE_CANAUX - 1) As Boolean
    Public Canaux(NOMBRE_CANAUX - 1) As Integer
    Public Marges(NOMBRE_CANAUX - 1) As Padding
    Public MesImagesDurees As ImagesDurees
    Public TexteAccueil As String
    Public MesElementsGrille As ElementsGrille


    Public Sub New()

        AdresseIP = "127.0.0.1"
        Port = 14000
        RepertoireImages = _
            System.Environment.GetFolderPath( _
            Environment.SpecialFolder.CommonApplicationData) & "\" & _
            My.Application.Info.CompanyName & "\" & _
            My.Application.Info.AssemblyName & "\" & "Images"

        If IO.Directory.Exists(RepertoireImages) = False Then _
            IO.Directory.CreateDirectory(RepertoireImages)

        Langue = _
            System.Globalization.CultureInfo.InstalledUICulture. _
            TwoLetterISOLanguageName()

        If Array.IndexOf(Syvivex.MyFunctions.Langue.ObtenirLangues(), _
                         Langue) = -1 Then Langue = "en"

        ' Each channel starts disabled, with number 1 and zero margins.
        For N As Integer = 0 To NOMBRE_CANAUX - 1
            Activer(N) = False
            Canaux(N) = 1
            Marges(N) = New Padding(0)
        Next

        MesImagesDurees = New ImagesDurees
        TexteAccueil = ""
        MesElementsGrille = New ElementsGrille

    End Sub


    Public Shared Sub Ecrire(ByVal MesParametres As Parametres)

        SerialiserXml.Ecrire( _
            Syvivex.MyFunctions.Fichier.ObtenirRepertoireData() & "\" & "Settings.xml", _
            MesParametres)

    End Sub


    Public Shared Function Lire() As Parametres

        Dim MesParametres As Parametres

        MesParametres = _
            DirectCast( _
                Syvivex.MyFunctions.SerialiserXml.Lire( _
                    Syvivex.MyFunctions.Fichier.ObtenirRepertoireData() & "\" & "Settings.xml", _
                    GetType(Parametres)), Parametres)

        If MesParametres Is Nothing Then MesParametres = New Parametres

        ' A file saved with 8 channels gets entries 8 and 9 as False, 0 and an all-zero Padding,
        ' so padded Canaux entries are 0, not the constructor's 1.
        If MesParametres.Activer.Length <> NOMBRE_CANAUX Then ReDim Preserve MesParametres.Activer(NOMBRE_CANAUX - 1)
        If MesParametres.Canaux.Length <> NOMBRE_CANAUX Then ReDim Preserve MesParametres.Canaux(NOMBRE_CANAUX - 1)
        If MesParametres.Marges.Length <> NOMBRE_CANAUX Then ReDim Preserve MesParametres.Marges(NOMBRE_CANAUX - 1)

        ' Runs on every load, including the default-constructed fallback.
        MesParametres.MesImagesDurees.Initialisation()
        MesParametres.MesElementsGrille.InitialisationElementGrille()

        Return MesParametres

    End Function

End Class
