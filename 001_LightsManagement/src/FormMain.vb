' Main window of a lights-control program. It loads settings, places one general light control and
' one control per saved light on a background map, and turns clicks into commands that FeuxEnvoi
' sends over the radio modem. FeuCliquer resolves each click into either one generic command
' number or a list of light numbers. Acknowledgements and state requests come back from FeuxEnvoi,
' are marshalled to the UI thread, and update the controls. A timer blinks every lit control in
' step. The form also owns the start-procedure, display panel, preview and command windows, and
' keeps their positions and visibility in Parametres, which is written back when a language is
' chosen and when the form closes.
Imports LightsManagement.ControleFeu
Imports Chronelec
Imports System.ComponentModel

Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loaded once in Initialisation before anything else reads it; map lights, window positions,
    ''' panel and modem options are read from and written back into this object.
    ''' </summary>
    Friend Parametres As Parametres

    Friend WithEvents ControleFeuGeneral As ControleFeu
    ''' <summary>
    ''' Every light control on the map except the general one. ReconstruireListeFeux saves lights in
    ''' this list's order.
    ''' </summary>
    Friend WithEvents ControlesFeux As New List(Of ControleFeu)
    Friend WithEvents FeuxEnvoi As FeuxEnvoi

    ''' <summary>
    ''' Blink phase, flipped on each TimerFeux tick and copied to every lit control so they all
    ''' blink together.
    ''' </summary>
    Private _Clignotement As Boolean

    ''' <summary>
    ''' The text background shows acknowledgement: NO_ACK is set when a command is queued for a
    ''' light, and ACK is restored in FeuxEnvoi_AckRecu.
    ''' </summary>
    Private COULEUR_FOND_ACK As Drawing.Color = Drawing.Color.Green
    Private COULEUR_FOND_NO_ACK As Drawing.Color = Drawing.Color.Red
    ''' <summary>
    ''' Light backgrounds chosen in AppliquerConfiguration by kind: stand, track or general.
    ''' </summary>
    Private COULEUR_FOND_STAND As Drawing.Color = Drawing.Color.WhiteSmoke
    Private COULEUR_FOND_PISTE As Drawing.Color = Drawing.Color.Silver
    Private COULEUR_FOND_GENERAL As Drawing.Color = Drawing.Color.Gray

    ''' <summary>
    ''' The light whose context menu was opened last. cmsMenu_Opening sets it, the menu item
    ''' handlers use it, and deletion clears it.
    ''' </summary>
    Private _ControleFeuMenu As ControleFeu

    Friend WithEvents frmProcedureDepart As FormProcedureDepart
    Friend WithEvents frmPanneauEcran As FormPanneauEcran
    ''' <summary>
    ''' Two FormPanneauEcran instances. The one built with False is Panneau.ControleDessin1 on a
    ''' chosen screen, and the one built with True is the preview, ControleDessin2.
    ''' </summary>
    Friend WithEvents frmPanneauEcranApercu As FormPanneauEcran
    Friend WithEvents frmPanneauCommande As FormPanneauCommandes

    Private _StopWatch As Stopwatch

    Public Panneau As Panneau

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Initialisation()

        ' Gestion des erreurs
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf Application_UnhandledException
        ' Both handlers only trace the exception. ThreadException catches UI-thread exceptions in
        ' Windows Forms, and UnhandledException catches those on other threads.
        AddHandler Application.ThreadException, AddressOf Application_ThreadException

    End Sub

#Region "Gestion erreur"

    Private Sub Application_UnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        EcrireException(CType(e.ExceptionObject, Exception), False)
    End Sub

    Private Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        EcrireException(e.Exception, False)
    End Sub

    ''' <summary>
    ''' Always traces through TraceApp. Every caller in this class leaves AfficherMessageBox False,
    ''' so errors here are traced without a dialog.
    ''' </summary>
    Public Sub EcrireException(ByVal ex As Exception, Optional ByVal AfficherMessageBox As Boolean = False)
        Chronelec.TraceApp.Ecrire(ex)
        If AfficherMessageBox Then
            MessageBox.Show(My.Resources.lang.MessageErreurSurvenue & vbNewLine & My.Resources.lang.MessageErreurSurvenue2 & vbNewLine & vbNewLine & ex.TargetSite.Name & vbNewLine & ex.Message,
                            My.Resources.lang.Erreur, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region

#Region "Langue"

    Private Sub AfficherLanguesDisponible()
        Dim imageBitMap As Bitmap
        ' Parallel arrays: item i pairs a culture code with its display name. The loop is bounded
        ' by the label count, so Codes must be at least as long.
        Dim Codes() As String = Fonctions.Langue.ObtenirLangues
        Dim CodesLabels() As String = Fonctions.Langue.ObtenirNomLangues

        tsmiLangue.DropDownItems.Clear()

        For i As Integer = 0 To CodesLabels.Length - 1
            Try
                ' The flag resource name is built from the code, e.g. code "en" gives
                ' "Langue_en16x16". If the lookup throws, the item is shown without an icon.
                imageBitMap = My.Resources.Resources.ResourceManager.GetObject("Langue_" & Codes(i) & "16x16")
            Catch ex As Exception
                imageBitMap = Nothing
            End Try
            Dim tsmi As New ToolStripMenuItem(CodesLabels(i), imageBitMap, AddressOf Langue_Click)
            ' The culture code is kept in Tag so Langue_Click can read it back.
            tsmi.Tag = Codes(i)
            tsmiLangue.DropDownItems.Add(tsmi)
        Next

    End Sub

    ''' <summary>
    ''' Switches the UI culture first so My.Resources.lang strings resolve in the new language, then
    ''' updates the flag icon and re-texts the menus and any open child windows.
    ''' </summary>
    Private Sub ChangerLangue()
        My.Application.ChangeUICulture(Parametres.Langue)
        Dim imageBitMap As Bitmap
        Try
            imageBitMap = My.Resources.Resources.ResourceManager.GetObject("Langue_" & Parametres.Langue & "16x16")
        Catch ex As Exception
            imageBitMap = Nothing
        End Try
        tsmiLangue.Image = imageBitMap
        AfficherTexteCulture()

    End Sub

    Private Sub Langue_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim tsmi As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Parametres.Langue = tsmi.Tag.ToString
        ChangerLangue()
        ' Settings are written at once, so the choice persists without waiting for the form to
        ' close.
        LightsManagement.Parametres.Ecrire(Parametres)
    End Sub

#End Region

#Region "Initialisations"

    ''' <summary>
    ''' Order matters: Parametres must be read first, FeuxEnvoi must exist before LireParametres
    ''' sets its limit, and LireParametres must assign Panneau before InitialiserPanneau and
    ''' AfficherMode use it.
    ''' </summary>
    Private Sub Initialisation()
        Me.DoubleBuffered = True

        'Lecture des paramètres
        Parametres = LightsManagement.Parametres.Lire

        'Feu général du palonier 
        ControleFeuGeneral = New ControleFeu
        ' Number 0 marks the general light; FeuCliquer takes its general branch on Numero = 0.
        ControleFeuGeneral.Numero = 0
        ControleFeuGeneral.Groupe = 0
        ControleFeuGeneral.CouleurFeu = ControleFeu.EnumCouleurFeu.Noir
        ControleFeuGeneral.CouleurFondTexte = Drawing.Color.Black
        ControleFeuGeneral.CouleurTexte = Drawing.Color.White
        ' Temporary position; FormMain_Load moves it to the saved coordinates.
        ControleFeuGeneral.Location = New Point(10, 100)
        ' The general light gets no ContextMenuStrip, so it cannot be renumbered, retexted or
        ' deleted through cmsMenu.
        AddHandler ControleFeuGeneral.FeuCliquer, AddressOf FeuCliquer
        Me.Controls.Add(ControleFeuGeneral)
        ControleFeuGeneral.BringToFront()

        'Feux à envoyé lors djun clic sur un feu du palonier
        FeuxEnvoi = New FeuxEnvoi

        'Affichage procédure
        frmProcedureDepart = Nothing

        'Autres forms 
        frmPanneauEcran = Nothing
        frmPanneauEcranApercu = Nothing
        frmPanneauCommande = Nothing

        _StopWatch = New Stopwatch

        'Affichage des langues
        AfficherLanguesDisponible()


        'Langue
        ChangerLangue()
        LireParametres()
        AfficherImageFond()
        InitialiserPanneau()
        Panneau.AfficherMode()


    End Sub

#End Region

#Region "Form"

    Private Sub FormMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        AppliquerConfiguration(ControleFeuGeneral)
        ControleFeuGeneral.Location = Parametres.CoordonneesFeuGeneral

        ' One control per saved light; AjouterControleFeu also adds each one to ControlesFeux.
        For i As Integer = 0 To Parametres.GestionFeu.ListeFeux.Count - 1
            AjouterControleFeu(Parametres.GestionFeu.ListeFeux(i))
        Next

        ' Opened after the light controls exist, so acknowledgements can find them. An opening
        ' failure is shown in a message box and does not stop loading.
        OuvrirConnexionModemRadio()

        If Parametres.AfficherFormPanneauCommandes Then
            AfficherFormPanneauCommandes()
        End If

    End Sub

    Private Sub FormMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The connection is closed first; EcrireParametres then rebuilds ListeFeux from the
        ' controls, so moved, edited, added or deleted lights are saved.
        FeuxEnvoi.FermerConnexion()
        EcrireParametres()
    End Sub

#End Region

#Region "Affichage texte"

    Private Sub AfficherTexteCulture()

        ' Version.ToString(3) keeps three fields, e.g. 2.1.5 from 2.1.5.0.
        Me.Text = My.Application.Info.AssemblyName & " - " & My.Application.Info.CompanyName & " (" & My.Application.Info.Version.ToString(3) & ")"

        tsmiFeu.Text = My.Resources.lang.Feu
        tsmiAjouterFeuPiste.Text = My.Resources.lang.AjouterFeuPiste
        tsmiAjouterFeuStand.Text = My.Resources.lang.AjouterFeuStand

        tsmiAffichage.Text = My.Resources.lang.Affichage
        tsmiProcedureDepart.Text = My.Resources.lang.ProcedureDepart
        tsmiCommandePanneauAffichage.Text = My.Resources.lang.CommandesPanneauAffichage
        tsmiApercuPanneauAffichage.Text = My.Resources.lang.ApercuPanneauAffichage

        tsmiOutils.Text = My.Resources.lang.Outils
        tsmiModemRadio.Text = My.Resources.lang.ModemRadio
        tsmiPanneauAffichage.Text = My.Resources.lang.PanneauAffichage

        tsmiLangue.Text = My.Resources.lang.Langue

        tsmiOptions.Text = My.Resources.lang.Options

        ' The general light's text is reset to the localized word on every language change;
        ' AppliquerConfiguration then copies TextePerso into Texte.
        ControleFeuGeneral.TextePerso = My.Resources.lang.General
        AppliquerConfiguration(ControleFeuGeneral)

        tsmiModifierNumero.Text = My.Resources.lang.ModifierNumero
        tsmiModifierGroupe.Text = My.Resources.lang.ModifierGroupe
        tsmiModifierTexte.Text = My.Resources.lang.ModifierTexte
        tsmiSupprimer.Text = My.Resources.lang.Supprimer
        tsmiFeuPiste.Text = My.Resources.lang.FeuPiste
        tsmiFeuStand.Text = My.Resources.lang.FeuStand

        ' Only windows that are currently open are re-texted.
        If frmPanneauCommande IsNot Nothing Then
            frmPanneauCommande.AfficherTexteCulture()
        End If
        If frmPanneauEcran IsNot Nothing Then
            frmPanneauEcran.AfficherTexteCulture()
        End If
        If frmPanneauEcranApercu IsNot Nothing Then
            frmPanneauEcranApercu.AfficherTexteCulture()
        End If

    End Sub

#End Region

#Region "Parametres"

    Private Sub LireParametres()
        FeuxEnvoi.NombreEnvoiMax = Parametres.NombreEnvoiMax
        tsmiCommandePanneauAffichage.Checked = Parametres.AfficherFormPanneauCommandes
        tsmiApercuPanneauAffichage.Checked = Parametres.AfficherFormPanneauApercu
        ' The display panel object comes from the settings and is used by all panel code below.
        Panneau = Parametres.Panneau
    End Sub

    Private Sub EcrireParametres()
        Parametres.CoordonneesFeuGeneral = ControleFeuGeneral.Location
        ReconstruireListeFeux()
        LightsManagement.Parametres.Ecrire(Parametres)
    End Sub

    ''' <summary>
    ''' ListeFeux is cleared and refilled from ControlesFeux, so the settings match the map. It runs
    ''' before saving and before a free number or place is chosen.
    ''' </summary>
    Private Sub ReconstruireListeFeux()
        Parametres.GestionFeu.ListeFeux.Clear()
        For i As Integer = 0 To ControlesFeux.Count - 1
            AjouterItemFeu(ControlesFeux(i))
        Next
    End Sub

#End Region

#Region "Timers"

    Private Sub TimerFeux_Tick(sender As Object, e As EventArgs) Handles TimerFeux.Tick
        Dim i As Integer

        ' Black (off) lights are skipped, so an off light never blinks. For the general light,
        ' Panneau.FeuGeneral also receives the phase.
        _Clignotement = Not _Clignotement
        With ControleFeuGeneral
            If .CouleurFeu <> ControleFeu.EnumCouleurFeu.Noir Then
                .Clignotement = _Clignotement
                Panneau.FeuGeneral(_Clignotement)
            End If
        End With

        For i = 0 To ControlesFeux.Count - 1
            With ControlesFeux(i)
                If .CouleurFeu <> ControleFeu.EnumCouleurFeu.Noir Then
                    ' A light just set by a click has Clignotement False until this tick gives it
                    ' the shared phase.
                    .Clignotement = _Clignotement
                End If
            End With
        Next

    End Sub

    Private Sub TimerPanneau_Tick(sender As Object, e As EventArgs)

    End Sub

#End Region

#Region "Contextuel Feu"

    ''' <summary>
    ''' Shared by both add items; only the stand item marks the new light as a stand light.
    ''' </summary>
    Private Sub tsmiAjouterFeuPiste_Click(sender As Object, e As EventArgs) Handles tsmiAjouterFeuPiste.Click, tsmiAjouterFeuStand.Click

        Dim Feu As New Feu

        If sender Is tsmiAjouterFeuStand Then
            Feu.Stand = True
        End If

        ' The free number and place are chosen from the lights on the map, then the new light is
        ' added to the settings list and to the map.
        ReconstruireListeFeux()
        Feu.Numero = Parametres.GestionFeu.ObtenirNumeroDisponible
        Feu.Coordonnees = Parametres.GestionFeu.ObtenirCoordonneeDisponible

        Parametres.GestionFeu.ListeFeux.Add(Feu)
        AjouterControleFeu(Feu)

    End Sub

    Private Sub cmsMenu_Opening(sender As Object, e As CancelEventArgs) Handles cmsMenu.Opening

        ' cmsMenu is attached only to map light controls (see AjouterControleFeu), so the source
        ' is always a ControleFeu.
        _ControleFeuMenu = CType(cmsMenu.SourceControl, ControleFeu)

        ' Exactly one of the two kind items is checked, matching the light's current kind.
        tsmiFeuPiste.Checked = Not _ControleFeuMenu.Stand
        tsmiFeuStand.Checked = _ControleFeuMenu.Stand

    End Sub

    ''' <summary>
    ''' Shared by the number and group items; the same 1 to 90 rule applies to both.
    ''' </summary>
    Private Sub tsmiModifierNumero_Click(sender As Object, e As EventArgs) Handles tsmiModifierNumero.Click, tsmiModifierGroupe.Click

        Dim Texte As String
        ' Numero starts at 0, and TryParse yields 0 on failure. Text that is not a number, "0",
        ' "91" or "300" (beyond Byte) all prompt again; "45" is accepted.
        Dim Numero As Byte = 0


        Do
            If sender Is tsmiModifierNumero Then
                Texte = InputBox(My.Resources.lang.MessageNumeroFeu, My.Resources.lang.NumeroFeu)
            Else
                Texte = InputBox(My.Resources.lang.MessageGroupeFeu & vbNewLine & vbNewLine & My.Resources.lang.MessageGroupeFeu2, My.Resources.lang.GroupeFeu)
            End If

            ' InputBox returns an empty string on Cancel, which leaves without changing anything.
            If Texte = "" Then
                Return
            End If

            Byte.TryParse(Texte, Numero)

        Loop Until Numero <> 0 AndAlso Numero <= 90

        ' Keeping numbers at 90 or below keeps them apart from the numbers above 90 that
        ' FeuxEnvoi_DemanderEtat treats as generic commands, including 100 for the general light.
        If sender Is tsmiModifierNumero Then
            _ControleFeuMenu.Numero = Numero
        Else
            _ControleFeuMenu.Groupe = Numero
        End If

        ' Refreshes the label text, allowed colours and background for the edited light.
        AppliquerConfiguration(_ControleFeuMenu)

    End Sub

    Private Sub tsmiModifierTexte_Click(sender As Object, e As EventArgs) Handles tsmiModifierTexte.Click

        ' Cancel also gives an empty string, which clears TextePerso so the label goes back to
        ' number and group.
        Dim Texte As String = InputBox(My.Resources.lang.MessageTexteFeu, My.Resources.lang.ModifierTexte)

        _ControleFeuMenu.TextePerso = Texte
        AppliquerConfiguration(_ControleFeuMenu)

    End Sub

    Private Sub tsmiFeuPiste_Click(sender As Object, e As EventArgs) Handles tsmiFeuPiste.Click, tsmiFeuStand.Click
        Dim Stand As Boolean

        If sender Is tsmiFeuPiste Then
            Stand = False
        Else
            Stand = True
        End If

        ' Changing the kind swaps both the configuration array and the background colour that
        ' AppliquerConfiguration applies.
        _ControleFeuMenu.Stand = Stand
        AppliquerConfiguration(_ControleFeuMenu)
    End Sub

    Private Sub tsmiSupprimer_Click(sender As Object, e As EventArgs) Handles tsmiSupprimer.Click

        If MessageBox.Show(My.Resources.lang.MessageSupprimerFeu, My.Resources.lang.Question, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = vbYes Then

            ' The control is unhooked, removed from the list and the form, then disposed.
            ' ListeFeux is not touched here; it is rebuilt from ControlesFeux on saving or before
            ' a light is added.
            RemoveHandler _ControleFeuMenu.FeuCliquer, AddressOf FeuCliquer
            ControlesFeux.Remove(_ControleFeuMenu)
            Me.Controls.Remove(_ControleFeuMenu)
            _ControleFeuMenu.Dispose()
            _ControleFeuMenu = Nothing
        End If

    End Sub

#End Region

#Region "Menu affichage"

    Private Sub tsmiProcedureDepart_Click(sender As Object, e As EventArgs) Handles tsmiProcedureDepart.Click
        AfficherProcedureDepart()
    End Sub

    ''' <summary>
    ''' Saves the window position, drops the reference and stops the procedure on the panel.
    ''' </summary>
    Private Sub frmProcedureDepart_FormClosing(sender As Object, e As FormClosingEventArgs) Handles frmProcedureDepart.FormClosing
        FermerProcedureDepart()
    End Sub

    Private Sub tsmiCommandePanneauAffichage_Click(sender As Object, e As EventArgs) Handles tsmiCommandePanneauAffichage.Click
        ' The item's check state drives both the saved setting and whether the window is opened or
        ' closed.
        tsmiCommandePanneauAffichage.Checked = Not tsmiCommandePanneauAffichage.Checked
        Parametres.AfficherFormPanneauCommandes = tsmiCommandePanneauAffichage.Checked
        If Parametres.AfficherFormPanneauCommandes Then
            AfficherFormPanneauCommandes()
        Else
            FermerFormPanneauCommandes()
        End If
    End Sub

    Private Sub frmPanneauCommande_LocationChanged(sender As Object, e As EventArgs) Handles frmPanneauCommande.LocationChanged
        ' FormInterieurEcran runs on every move before the position is saved, so the stored
        ' coordinates are the ones left after that call.
        Fonctions.Ecran.FormInterieurEcran(Screen.PrimaryScreen, frmPanneauCommande)
        Parametres.CoordonneesFormPanneauCommandes = frmPanneauCommande.Location
    End Sub

    Private Sub frmPanneauCommande_FormClosing(sender As Object, e As FormClosingEventArgs) Handles frmPanneauCommande.FormClosing
        ' The setting is cleared only when the close reason is UserClosing. For other reasons,
        ' such as shutdown, it stays set, so FormMain_Load reopens the window at the next start.
        If e.CloseReason = CloseReason.UserClosing Then
            Parametres.AfficherFormPanneauCommandes = False
            tsmiCommandePanneauAffichage.Checked = False
            ' Clearing the reference makes AfficherFormPanneauCommandes build a fresh window next
            ' time.
            frmPanneauCommande.Dispose()
            frmPanneauCommande = Nothing
        End If
    End Sub

    Private Sub tsmiApercuPanneauAffichage_Click(sender As Object, e As EventArgs) Handles tsmiApercuPanneauAffichage.Click
        tsmiApercuPanneauAffichage.Checked = Not tsmiApercuPanneauAffichage.Checked
        Parametres.AfficherFormPanneauApercu = tsmiApercuPanneauAffichage.Checked
        If Parametres.AfficherFormPanneauApercu Then
            AfficherFormPanneauEcranApercu()
        Else
            FermerFormPanneauEcranApercu()
        End If
    End Sub

    Private Sub frmPanneauEcranApercu_LocationChanged(sender As Object, e As EventArgs) Handles frmPanneauEcranApercu.LocationChanged
        Fonctions.Ecran.FormInterieurEcran(Screen.PrimaryScreen, frmPanneauEcranApercu)
        Parametres.CoordonneesFormPanneauApercu = frmPanneauEcranApercu.Location
    End Sub

    Private Sub frmPanneauEcranApercu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles frmPanneauEcranApercu.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Parametres.AfficherFormPanneauApercu = False
            tsmiApercuPanneauAffichage.Checked = False
            frmPanneauEcranApercu.Dispose()
            frmPanneauEcranApercu = Nothing
            ' Detaches the disposed preview so the panel stops drawing on it.
            Panneau.ControleDessin2 = Nothing
        End If
    End Sub

#End Region

#Region "Menu Outils"

    Private Sub tsmiModemRadio_Click(sender As Object, e As EventArgs) Handles tsmiModemRadio.Click
        ' The link is closed before the modem dialog and reopened only on OK; after Cancel it
        ' stays closed.
        FeuxEnvoi.FermerConnexion()
        With New FormModemRadio
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                OuvrirConnexionModemRadio()
            End If
            .Close()
            .Dispose()
        End With

    End Sub

    Private Sub tsmiPanneauAffichage_Click(sender As Object, e As EventArgs) Handles tsmiPanneauAffichage.Click
        With New FormPanneau
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Re-initialises the panel, which also opens or closes its screen and preview
                ' windows.
                InitialiserPanneau()
            End If
            .Close()
            .Dispose()
        End With
    End Sub

#End Region

#Region "Menu Options"

    Private Sub tsmiOptions_Click(sender As Object, e As EventArgs) Handles tsmiOptions.Click
        With New FormOptions
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Options can change the image, the colour configuration arrays and the retry
                ' count, so all three are reapplied.
                AfficherImageFond()

                AppliquerConfiguration(ControleFeuGeneral)
                For i As Integer = 0 To ControlesFeux.Count - 1
                    AppliquerConfiguration(ControlesFeux(i))
                Next

                FeuxEnvoi.NombreEnvoiMax = Parametres.NombreEnvoiMax
            End If

            .Close()
            .Dispose()
        End With
    End Sub

#End Region

#Region "Feux"

#Region "Modem radio"

    ''' <summary>
    ''' Uses either a serial port or a local port with a remote address and port, as chosen in the
    ''' modem settings.
    ''' </summary>
    Private Sub OuvrirConnexionModemRadio()

        Try
            If Parametres.ModemRadio.UtiliserPortCom Then
                FeuxEnvoi.OuvrirConnexion(Parametres.ModemRadio.PortCom)
            Else
                FeuxEnvoi.OuvrirConnexion(Parametres.ModemRadio.PortLocal, Parametres.ModemRadio.AddresseDistante, Parametres.ModemRadio.PortDistant)
            End If

        Catch ex As Exception
            MessageBox.Show(My.Resources.lang.MessageErreurConnexion & vbNewLine & vbNewLine & ex.Message, My.Resources.lang.Erreur, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
#End Region

#Region "Outils"

    Function ObtenirParametreCouleur(ByVal CouleurFeu As EnumCouleurFeu) As Byte

        Return 0

    End Function

#End Region

    ''' <summary>
    ''' Builds a map control from a saved light. It starts black with the acknowledged background,
    ''' gets the context menu and click handler, and goes on top of the background image.
    ''' </summary>
    Private Sub AjouterControleFeu(ByVal Feu As Feu)

        Dim ControleFeu As New ControleFeu

        With ControleFeu
            .Numero = Feu.Numero
            .Groupe = Feu.Groupe
            .CouleurFeu = ControleFeu.EnumCouleurFeu.Noir
            .Stand = Feu.Stand
            .TextePerso = Feu.Texte
            .CouleurFondTexte = COULEUR_FOND_ACK
            .CouleurTexte = Color.White
            .Location = Feu.Coordonnees
            .ContextMenuStrip = cmsMenu
            AppliquerConfiguration(ControleFeu)

            AddHandler ControleFeu.FeuCliquer, AddressOf FeuCliquer
            Me.Controls.Add(ControleFeu)
            ControlesFeux.Add(ControleFeu)
            .BringToFront()
        End With

    End Sub

    ''' <summary>
    ''' Reverse of AjouterControleFeu: copies number, kind, position, group and text into a new Feu
    ''' and appends it to ListeFeux; the current colour is not saved.
    ''' </summary>
    Public Sub AjouterItemFeu(ByVal ControleFeu As ControleFeu)

        Dim Feu As New Feu

        With Feu
            .Numero = ControleFeu.Numero
            .Stand = ControleFeu.Stand
            .Coordonnees = ControleFeu.Location
            .Groupe = ControleFeu.Groupe
            .Texte = ControleFeu.TextePerso
        End With

        Parametres.GestionFeu.ListeFeux.Add(Feu)
    End Sub

    ''' <summary>
    ''' Picks a Boolean array by light kind (general, track or stand); each entry enables one colour
    ''' on the control.
    ''' </summary>
    Private Sub AppliquerConfiguration(ByVal MonControleFeu As ControleFeu)

        Dim Config() As Boolean

        If MonControleFeu Is ControleFeuGeneral Then
            Config = Parametres.ConfigurationFeuGeneral
        Else
            If Not MonControleFeu.Stand Then
                Config = Parametres.ConfigurationFeuxPiste
            Else
                Config = Parametres.ConfigurationFeuxStand
            End If
        End If

        ' The configuration arrays are indexed by colour command, 0 to 10, so each needs at least 11
        ' entries. JauneFixe and DemandeEtat are not read here.
        MonControleFeu.AfficherFeuNoir = Config(EnumCouleurFeu.Noir)
        MonControleFeu.AfficherFeuVert = Config(EnumCouleurFeu.Vert)
        MonControleFeu.AfficherFeuJauneFixe = Config(EnumCouleurFeu.Jaune)
        MonControleFeu.AfficherFeuSafetyCar = Config(EnumCouleurFeu.SafetyCar)
        MonControleFeu.AfficherFeuRouge = Config(EnumCouleurFeu.Rouge)
        MonControleFeu.AfficherFeuDamier = Config(EnumCouleurFeu.Damier)
        MonControleFeu.AfficherFeuBleu = Config(EnumCouleurFeu.Bleu)
        MonControleFeu.AfficherFeuChangementAdherence = Config(EnumCouleurFeu.ChangementAdherence)
        MonControleFeu.AfficherFeuBlancPluie = Config(EnumCouleurFeu.BlancPluie)

        If MonControleFeu Is ControleFeuGeneral Then
            MonControleFeu.CouleurFondFeu = COULEUR_FOND_GENERAL
        Else
            If MonControleFeu.Stand Then
                MonControleFeu.CouleurFondFeu = COULEUR_FOND_STAND
            Else
                MonControleFeu.CouleurFondFeu = COULEUR_FOND_PISTE
            End If

        End If

        ' With no custom text the label is built from number and group, e.g. number 12 in group 3
        ' gives Numero text, "12 ", " | ", Groupe text, "3 ". Group 0 is treated as False, so only
        ' the number part is shown.
        If MonControleFeu.TextePerso <> "" Then
            MonControleFeu.Texte = MonControleFeu.TextePerso
        Else
            MonControleFeu.Texte = My.Resources.lang.Numero & CStr(MonControleFeu.Numero) & " "
            If MonControleFeu.Groupe Then
                MonControleFeu.Texte &= " | " & My.Resources.lang.Groupe & CStr(MonControleFeu.Groupe) & " "
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called by user clicks and also from FeuxEnvoi_DemanderEtat with DemanderEtatUniquement True.
    ''' In that case the local state is updated and only a state request is sent.
    ''' </summary>
    Private Sub FeuCliquer(ByVal sender As Object, ByVal e As ControleFeuClicEventArgs)

        Dim i As Integer
        Dim NumerosFeuxEnvoi As List(Of Byte)
        Dim IndexDepart As Integer
        Dim Index As Integer
        Dim MemeFeuxGenerique As Boolean
        Dim NumeroGeneriqueCommande As Byte

        ' In read mode nothing is changed or sent; only real clicks, not state replays, show the
        ' notice.
        If Parametres.ModemRadio.ModeLecture = False Then

            Dim ControleFeuClique As ControleFeu = CType(sender, ControleFeu)
            ' The clicked control shows the new colour at once, before any acknowledgement.
            ControleFeuClique.CouleurFeu = e.CouleurFeu

            NumeroGeneriqueCommande = 0
            NumerosFeuxEnvoi = New List(Of Byte)

            ' Three cases: number 0 is the general light, group 0 is a lone light, and anything
            ' else is a group.
            If ControleFeuClique.Numero = 0 Then

                'Feu général du palonier
                Panneau.FeuGeneral(ControleFeuClique.CouleurFeu)

                For i = 0 To ControlesFeux.Count - 1
                    ' Pit-lane lights follow the general light only when it is black or red; track
                    ' lights follow it for every colour.
                    If Not ControlesFeux(i).Stand OrElse ControleFeuClique.CouleurFeu = ControleFeu.EnumCouleurFeu.Noir OrElse ControleFeuClique.CouleurFeu = ControleFeu.EnumCouleurFeu.Rouge Then 'Seulement si piste
                        ControlesFeux(i).CouleurFeu = ControleFeuClique.CouleurFeu
                        ControlesFeux(i).Clignotement = False
                        ControlesFeux(i).CouleurFondTexte = COULEUR_FOND_NO_ACK
                        NumerosFeuxEnvoi.Add(ControlesFeux(i).Numero)
                    End If
                Next

                ' 100 is the generic command for the general light; FeuxEnvoi_DemanderEtat maps
                ' 100 back to ControleFeuGeneral.
                NumeroGeneriqueCommande = 100

            ElseIf ControleFeuClique.Groupe = 0 Then

                'Feu seul
                ControleFeuClique.CouleurFondTexte = COULEUR_FOND_NO_ACK
                NumerosFeuxEnvoi.Add(ControleFeuClique.Numero)

            Else

                'Feux de même groupe 

                'Recherche feux générique
                MemeFeuxGenerique = True

                ' Each light in the clicked group, the clicked one included, takes the colour if
                ' it can show it. At the same time the loop checks whether every member shares one
                ' generic start-block command.
                For i = 0 To ControlesFeux.Count - 1
                    With ControlesFeux(i)
                        If ControleFeuClique.Groupe = .Groupe Then

                            'Modification infos du feu
                            If .CouleurFeuDisponible(ControleFeuClique.CouleurFeu) Then
                                .CouleurFeu = ControleFeuClique.CouleurFeu
                                .Clignotement = False
                                .CouleurFondTexte = COULEUR_FOND_NO_ACK
                                NumerosFeuxEnvoi.Add(.Numero)
                            End If

                            'Recherche feux générique
                            If MemeFeuxGenerique Then

                                ' NumeroFeuxDepart is read in blocks of five: a number at position
                                ' 7 belongs to block 7 \ 5 = 1, whose generic number is
                                ' NumeroFeuxDepartCommandeGenerale(1).
                                IndexDepart = Parametres.NumeroFeuxDepart.IndexOf(.Numero)

                                ' A block whose general number is 0 has no generic command, so it
                                ' counts as outside the blocks.
                                If IndexDepart <> -1 AndAlso Parametres.NumeroFeuxDepartCommandeGenerale(IndexDepart \ 5) <> 0 Then

                                    Index = IndexDepart \ 5

                                    ' The first member sets the generic number; any member in a
                                    ' block with a different number cancels the generic path.
                                    If NumeroGeneriqueCommande <> 0 Then
                                        If NumeroGeneriqueCommande <> Parametres.NumeroFeuxDepartCommandeGenerale(Index) Then
                                            MemeFeuxGenerique = False
                                        Else
                                            NumeroGeneriqueCommande = Parametres.NumeroFeuxDepartCommandeGenerale(Index)
                                        End If
                                    Else
                                        NumeroGeneriqueCommande = Parametres.NumeroFeuxDepartCommandeGenerale(Index)
                                    End If

                                Else
                                    MemeFeuxGenerique = False
                                End If

                            End If
                        End If
                    End With
                Next

                ' Mixed blocks, or any member outside the blocks, fall back to addressing each
                ' light number.
                If Not MemeFeuxGenerique Then
                    NumeroGeneriqueCommande = 0
                End If

            End If

            'Si feux générique, pas nécessaire d'envoyié les numéro, si feux seul ou de même groupe, on envoie la commande pour tous les feux
            If NumeroGeneriqueCommande Then

                If Not e.DemanderEtatUniquement Then
                    FeuxEnvoi.AjouterFeuEnvoi(NumeroGeneriqueCommande, ControleFeuClique.CouleurFeu, False)
                End If
                If NumerosFeuxEnvoi.Count Then
                    FeuxEnvoi.AjouterFeuEnvoi(NumerosFeuxEnvoi.ToArray, EnumCouleurFeu.DemandeEtat, False)
                End If

            ElseIf NumerosFeuxEnvoi.Count Then

                If Not e.DemanderEtatUniquement Then
                    FeuxEnvoi.AjouterFeuEnvoi(NumerosFeuxEnvoi.ToArray, ControleFeuClique.CouleurFeu, True)
                Else
                    FeuxEnvoi.AjouterFeuEnvoi(NumerosFeuxEnvoi.ToArray, EnumCouleurFeu.DemandeEtat, False)
                End If

            End If

        Else
            If Not e.DemanderEtatUniquement Then
                MessageBox.Show(My.Resources.lang.MessageModeLecture, My.Resources.lang.Information, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If

    End Sub

    ''' <summary>
    ''' May be raised off the UI thread. BeginInvoke re-enters this method on the UI thread
    ''' asynchronously. Only the first control with that number is updated, and any exception is
    ''' caught and dropped so none reaches FeuxEnvoi.
    ''' </summary>
    Private Sub FeuxEnvoi_AckRecu(ByVal Numero As Byte, ByVal CouleurFeu As EnumCouleurFeu) Handles FeuxEnvoi.AckRecu

        Try
            If InvokeRequired Then
                BeginInvoke(New DelegateAckRecu(AddressOf FeuxEnvoi_AckRecu), New Object() {Numero, CouleurFeu})
            Else
                For i As Integer = 0 To ControlesFeux.Count - 1
                    If ControlesFeux(i).Numero = Numero Then
                        ControlesFeux(i).CouleurFondTexte = COULEUR_FOND_ACK
                        ControlesFeux(i).CouleurFeu = CouleurFeu
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FeuxEnvoi_DemanderEtat(Numero As Byte, CouleurFeu As EnumCouleurFeu) Handles FeuxEnvoi.DemanderEtat
        Try
            If InvokeRequired Then
                BeginInvoke(New DelegateDemanderEtat(AddressOf FeuxEnvoi_DemanderEtat), New Object() {Numero, CouleurFeu})
            Else
                Dim Index As Integer
                Dim FeuClique As ControleFeu

                ' 100 maps to the general light. Numbers above 90 are looked up as generic block
                ' numbers and replaced by that block's first light, e.g. a generic number at index
                ' 2 gives NumeroFeuxDepart(10). Unmatched numbers are left as they are.
                If Numero = 100 Then
                    FeuClique = ControleFeuGeneral
                Else
                    FeuClique = Nothing

                    If Numero > 90 Then
                        Index = Parametres.NumeroFeuxDepartCommandeGenerale.IndexOf(Numero)
                        If Index <> -1 Then
                            Index *= 5
                            If Index < Parametres.NumeroFeuxDepart.Count Then
                                Numero = Parametres.NumeroFeuxDepart(Index)
                            End If
                        End If

                    End If

                    For i As Integer = 0 To ControlesFeux.Count - 1
                        If ControlesFeux(i).Numero = Numero Then
                            FeuClique = ControlesFeux(i)
                            Exit For
                        End If
                    Next

                End If

                If FeuClique IsNot Nothing Then
                    ' Replays the click as a state-only request, so a group or block is refreshed
                    ' the same way as for a user click.
                    FeuCliquer(FeuClique, New ControleFeuClicEventArgs(CouleurFeu, True))
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Signatures match the FeuxEnvoi events so BeginInvoke can forward the same arguments.
    ''' </summary>
    Public Delegate Sub DelegateAckRecu(Numero As Byte, CouleurFeu As EnumCouleurFeu)

    Public Delegate Sub DelegateDemanderEtat(Numero As Byte, CouleurFeu As EnumCouleurFeu)

#End Region

#Region "Panneau"

    ''' <summary>
    ''' Any error while setting up the panel is only traced, so loading continues.
    ''' </summary>
    Private Sub InitialiserPanneau()
        Try
            Panneau.Initialiser()
            If Panneau.Activer Then
                AfficherFormPanneauEcran()
            Else
                FermerFormPanneauEcran()
            End If

            If Parametres.AfficherFormPanneauApercu Then
                AfficherFormPanneauEcranApercu()
            Else
                FermerFormPanneauEcranApercu()
            End If

        Catch ex As Exception
            EcrireException(ex)
        End Try

    End Sub

#Region "Commande"

    Private Sub AfficherFormPanneauCommandes()
        If frmPanneauCommande Is Nothing Then
            frmPanneauCommande = New FormPanneauCommandes
        End If

        ' Point.Empty means no saved position. The default is centred by sizes only, e.g. main
        ' width 1000 and window width 400 give x = 300.
        If Parametres.CoordonneesFormPanneauCommandes = Point.Empty Then
            Parametres.CoordonneesFormPanneauCommandes = New Point((Me.Width - frmPanneauCommande.Width) \ 2, (Me.Height - frmPanneauCommande.Height) \ 2)
        End If

        frmPanneauCommande.Location = Parametres.CoordonneesFormPanneauCommandes

        If Not frmPanneauCommande.Visible Then
            frmPanneauCommande.Show(Me)
        End If

    End Sub

    Private Sub FermerFormPanneauCommandes()
        If frmPanneauCommande IsNot Nothing Then
            frmPanneauCommande.Close()
        End If
    End Sub

#End Region

#Region "Ecran"

    Private Sub AfficherFormPanneauEcran()

        Dim location As Point

        ' Panneau.Ecran counts from 1, so Ecran 2 uses AllScreens(1). When fewer screens exist,
        ' the first screen is used, and Dimension.Location then offsets within that screen.
        If Screen.AllScreens.Length >= Panneau.Ecran Then
            location = Screen.AllScreens(Panneau.Ecran - 1).Bounds.Location
        Else
            location = Screen.AllScreens(0).Bounds.Location
        End If

        location.Offset(Panneau.Dimension.Location)

        ' Created and shown only once; later calls just resize and move it and reattach it to the
        ' panel.
        If frmPanneauEcran Is Nothing Then
            frmPanneauEcran = New FormPanneauEcran(False)
            frmPanneauEcran.Show()
        End If

        frmPanneauEcran.ClientSize = Panneau.Dimension.Size
        frmPanneauEcran.Location = location
        Panneau.ControleDessin1 = frmPanneauEcran

    End Sub

    ''' <summary>
    ''' Closes, disposes and detaches the screen window so the panel stops drawing there.
    ''' </summary>
    Private Sub FermerFormPanneauEcran()
        If frmPanneauEcran IsNot Nothing Then
            frmPanneauEcran.Close()
            frmPanneauEcran.Dispose()
            frmPanneauEcran = Nothing
            Panneau.ControleDessin1 = Nothing
        End If
    End Sub

    Private Sub AfficherFormPanneauEcranApercu()

        If frmPanneauEcranApercu Is Nothing Then
            frmPanneauEcranApercu = New FormPanneauEcran(True)
        End If
        ' ClientSize is set before the default centring, so the Width and Height used there
        ' already include the panel size.
        frmPanneauEcranApercu.ClientSize = Panneau.Dimension.Size
        If Parametres.CoordonneesFormPanneauApercu = Point.Empty Then
            Parametres.CoordonneesFormPanneauApercu = New Point((Me.Width - frmPanneauEcranApercu.Width) \ 2, (Me.Height - frmPanneauEcranApercu.Height) \ 2)
        End If
        frmPanneauEcranApercu.Location = Parametres.CoordonneesFormPanneauApercu
        If Not frmPanneauEcranApercu.Visible Then
            frmPanneauEcranApercu.Show(Me)
        End If
        Panneau.ControleDessin2 = frmPanneauEcranApercu

    End Sub

    ''' <summary>
    ''' Close raises frmPanneauEcranApercu_FormClosing, which disposes the form and detaches it when
    ''' the reason is UserClosing.
    ''' </summary>
    Private Sub FermerFormPanneauEcranApercu()
        If frmPanneauEcranApercu IsNot Nothing Then
            frmPanneauEcranApercu.Close()
        End If
    End Sub

#End Region


#End Region

#Region "Fond"

    ''' <summary>
    ''' The old image is disposed only after the new one has loaded; if loading fails, the previous
    ''' image stays and the path is shown.
    ''' </summary>
    Private Sub AfficherImageFond()
        Dim ImagePrecedente As Image = pbImageFond.Image
        Try
            If Parametres.ImageFond <> "" Then
                pbImageFond.Image = New Bitmap(Parametres.ImageFond)
            Else
                pbImageFond.Image = Nothing
            End If

            pbImageFond.SizeMode = Parametres.ModeImage
            ' The image replaced is released, with the file it holds open.
            If ImagePrecedente IsNot Nothing Then ImagePrecedente.Dispose()
        Catch ex As Exception
            MessageBox.Show(My.Resources.lang.MessageErreurImageFond & vbNewLine & Parametres.ImageFond, My.Resources.lang.Question, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

#Region "Procédure de départ"

    ''' <summary>
    ''' The window is created once; each menu click restarts the panel's start procedure with
    ''' NombreFeuxDepart lights.
    ''' </summary>
    Private Sub AfficherProcedureDepart()
        If frmProcedureDepart Is Nothing Then
            frmProcedureDepart = New FormProcedureDepart
            If Parametres.CoordonneesFormProcedureDepart = Point.Empty Then
                Parametres.CoordonneesFormProcedureDepart = New Point((Me.Width - frmProcedureDepart.Width) \ 2, (Me.Height - frmProcedureDepart.Height) \ 2)
            End If
            frmProcedureDepart.Location = Parametres.CoordonneesFormProcedureDepart
            frmProcedureDepart.Show(Me)
        End If
        Panneau.DemarrerProcedureDepart(Parametres.NombreFeuxDepart)
    End Sub

    ''' <summary>
    ''' Called from the window's FormClosing, so it must run while the form still exists; clearing
    ''' the reference makes the next click build a new window.
    ''' </summary>
    Private Sub FermerProcedureDepart()
        Parametres.CoordonneesFormProcedureDepart = frmProcedureDepart.Location
        frmProcedureDepart = Nothing
        Panneau.ArreterProcedureDepart()
    End Sub

#End Region

End Class
