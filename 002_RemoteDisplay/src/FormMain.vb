' Provides the settings window for a set of display screens, editing a shared Parametres object
' and opening one FormTV per enabled screen. Each screen's enable flag, channel and margins, and
' each image's path and duration, move from MesParametres into the controls through LireDonnees
' and LireParametreImage, and back through EcrireDonnees and EcrireParametreImage. _IndexEcran and
' _ImageSelectionner mark which entry the controls hold, so every selection change must write the
' old entry before the index moves and read the new one after. Changing the language rebuilds
' every caption and list, with change handlers detached while items and data sources are reset.
' Apply and close both save the settings, then open, update or close the screen forms.
Imports Syvivex.MyFunctions
Imports Syvivex.MyControls
Imports System.Threading
Imports Syvivex.MyTrace
Imports System.Net

Public Class FormMain

#Region "Variables globale"
    ''' <summary>
    ''' The settings every control edits, loaded by Parametres.Lire in Initialisation and saved by
    ''' Parametres.Ecrire; Activer, Canaux and Marges are indexed 0 to NOMBRE_ECRAN - 1 and must
    ''' hold at least that many entries.
    ''' </summary>
    Public MesParametres As Parametres
    ''' <summary>
    ''' Holds the EnumImageDuree value of the image being edited, used as an index into MesImages.
    ''' </summary>
    Private _ImageSelectionner As Integer
    ''' <summary>
    ''' Icon 0 is the checked box and icon 1 the unchecked one; CreerItemEcran picks between them by
    ''' index.
    ''' </summary>
    Private _ImageList As ImageList
    ''' <summary>
    ''' Sizes _frmTV and the screen list, and sets the channel choices to 1 through 10.
    ''' </summary>
    Public Const NOMBRE_ECRAN As Integer = 10
#End Region

#Region "Erreur"
    ''' <summary>
    ''' Initialisation needs the controls, so it must follow InitializeComponent; the exception
    ''' handlers are attached afterwards, so they do not see exceptions raised during
    ''' Initialisation.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Initialisation()
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf Me.Application_UnhandledException
        AddHandler Application.ThreadException, AddressOf Me.Application_ThreadException
    End Sub

    Private Sub Application_UnhandledException(ByVal sender As Object, ByVal e As System.UnhandledExceptionEventArgs)
        EcrireException(e.ExceptionObject)
    End Sub

    Private Sub Application_ThreadException(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        EcrireException(e.Exception)
    End Sub

    ''' <summary>
    ''' Every exception is traced; the message box appears only when a caller passes True, and the
    ''' two global handlers never do.
    ''' </summary>
    Public Sub EcrireException(ByVal ex As Exception, Optional AfficherMessageBox As Boolean = False)
        TraceApp.Ecrire(ex)
        If AfficherMessageBox Then
            MessageBox.Show(My.Resources.lang.MsgErreurSurvenue + vbCrLf + My.Resources.lang.MsgErreurSurvenue2 + vbCrLf + vbCrLf + ex.TargetSite.Name + vbCrLf + ex.Message + vbCrLf + ex.StackTrace, My.Resources.lang.Erreur, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub
#End Region

#Region "Initialisation"

    ''' <summary>
    ''' Index of the screen whose values the controls show; -1 means none, which makes EcrireDonnees
    ''' and AfficherItemEcran do nothing.
    ''' </summary>
    Private _IndexEcran As Integer
    ''' <summary>
    ''' One form per screen slot; Nothing means closed, and btAppliquer_Click creates forms only
    ''' when needed.
    ''' </summary>
    Private _frmTV(NOMBRE_ECRAN - 1) As FormTV

    ''' <summary>
    ''' Pairs langs(i) with NomLangues(i), so both arrays must share one order and langs must be at
    ''' least as long; when no flag image is found the item is still added, without an icon.
    ''' </summary>
    Private Sub AfficherLanguesDisponible()
        Dim langs() As String
        Dim NomLangues() As String
        Dim drapeau As Bitmap
        Dim MesMenueDeroulant As ToolStripMenuItem
        langs = Langue.ObtenirLangues()
        NomLangues = Langue.ObtenirNomLangues()
        tsmiLangue.DropDownItems.Clear()
        For i As Integer = 0 To NomLangues.Length - 1
            Try
                drapeau = My.Resources.ResourceManager.GetObject(Langue.ObtenirNomFichierDrapeau(langs(i)))
            Catch ex As Exception
                drapeau = Nothing
            End Try

            MesMenueDeroulant = New ToolStripMenuItem(NomLangues(i), drapeau, AddressOf Langue_Click)
            ' The language code carried in Tag is what Langue_Click stores in
            ' MesParametres.Langue.
            MesMenueDeroulant.Tag = langs(i)
            tsmiLangue.DropDownItems.Add(MesMenueDeroulant)
        Next
    End Sub

    ''' <summary>
    ''' The UI culture changes first so that the My.Resources.lang strings read by
    ''' AfficherTexteCulture come from the new language.
    ''' </summary>
    Private Sub ChangerLangue()
        Dim Image As Bitmap
        My.Application.ChangeUICulture(MesParametres.Langue)
        Try
            Image = My.Resources.ResourceManager.GetObject(Langue.ObtenirNomFichierDrapeau(MesParametres.Langue))
        Catch ex As Exception
            Image = Nothing
        End Try
        tsmiLangue.Image = Image
        AfficherTexteCulture()
    End Sub

    Private Sub Langue_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Langue As ToolStripMenuItem
        Langue = sender
        MesParametres.Langue = Langue.Tag.ToString()
        ChangerLangue()
    End Sub

    ''' <summary>
    ''' The image list must exist before AfficherTexteCulture fills lbEcran, and MesParametres must
    ''' be loaded before ChangerLangue reads Langue and CreerItemEcran reads Canaux and Activer.
    ''' </summary>
    Private Sub Initialisation()
        _ImageList = New ImageList()
        _ImageList.ColorDepth = ColorDepth.Depth32Bit
        _ImageList.ImageSize = New Size(16, 16)
        _ImageList.Images.Add(My.Resources.Cocher16x16)
        _ImageList.Images.Add(My.Resources.NonCocher16x16)
        lbEcran.ItemHeight = 20
        lbEcran.ImageList = _ImageList
        MesParametres = Parametres.Lire()
        _IndexEcran = -1
        AfficherLanguesDisponible()
        ChangerLangue()
        LireParametres()
        ' The field is already 0 from construction, so slot 0 is the one LireParametres has just
        ' shown.
        _ImageSelectionner = 0
    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raises lbEcran_SelectedIndexChanged; with _IndexEcran still -1, EcrireDonnees stores
        ' nothing and LireDonnees then loads screen 0 into the controls.
        lbEcran.SelectedIndex = 0
    End Sub

#End Region


#Region "Fermeture du formulaire"
    ''' <summary>
    ''' The confirmation is asked only when the user closes the window; for other close reasons,
    ''' such as a system shutdown, the forms are closed and the settings saved without asking.
    ''' </summary>
    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            If MessageBox.Show(My.Resources.lang.QuitterLogiciel, My.Resources.lang.Question, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
        If Not e.Cancel Then
            For i As Integer = 0 To NOMBRE_ECRAN - 1 : FermerEcranTV(i) : Next
            EcrireParametres()
        End If
    End Sub

#End Region

#Region "Lecture/ecriture des parametres"
    ''' <summary>
    ''' IPAddress.Parse throws on a malformed stored address, and setting numPort.Value throws when
    ''' the port lies outside the control's Minimum and Maximum.
    ''' </summary>
    Private Sub LireParametres()
        cipAdresseIp.Value = IPAddress.Parse(MesParametres.AdresseIP)
        numPort.Value = MesParametres.Port
        txtTexteAccueil.Text = MesParametres.TexteAccueil
        txtRepertoireImages.Text = MesParametres.RepertoireImages
        LireParametreImage()
    End Sub

    ''' <summary>
    ''' EcrireDonnees and EcrireParametreImage flush the screen and the image slot currently in the
    ''' controls, which otherwise live only in the controls and would not be saved.
    ''' </summary>
    Private Sub EcrireParametres()
        MesParametres.AdresseIP = cipAdresseIp.Value.ToString()
        MesParametres.Port = numPort.Value
        EcrireDonnees()
        MesParametres.TexteAccueil = txtTexteAccueil.Text
        MesParametres.RepertoireImages = txtRepertoireImages.Text
        EcrireParametreImage()
        Parametres.Ecrire(MesParametres)
    End Sub
#End Region

#Region "Options/Image"
    ''' <summary>
    ''' Shows slot _ImageSelectionner; the duration is loaded even for the welcome image, whose
    ''' duration controls are then hidden.
    ''' </summary>
    Private Sub LireParametreImage()
        If _ImageSelectionner <> -1 Then
            Dim MonParametreImage As ImageDuree = MesParametres.MesImagesDurees.MesImages(_ImageSelectionner)
            With MonParametreImage
                txtSelectionnerImage.Text = .Image
                numDureeAffichage.Value = .Valeur
                'Image accueil cache la valeur de la durée d'affichage
                Select Case _ImageSelectionner
                    Case ImagesDurees.EnumImageDuree.ImageAccueil
                        lblDureeAffichage.Visible = False
                        numDureeAffichage.Visible = False
                        lblDureeAffichageUnite.Visible = False
                    Case Else
                        lblDureeAffichage.Visible = True
                        lblDureeAffichage.Text = My.Resources.lang.DureeAffichage + " :"
                        numDureeAffichage.Visible = True
                        lblDureeAffichageUnite.Visible = True
                        lblDureeAffichageUnite.Text = "s"
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Must run while _ImageSelectionner still names the slot the controls were showing, as
    ''' cbSelectionnerImage_SelectedValueChanged ensures.
    ''' </summary>
    Private Sub EcrireParametreImage()
        If _ImageSelectionner <> -1 Then
            Dim MonParametreImage As ImageDuree = MesParametres.MesImagesDurees.MesImages(_ImageSelectionner)
            With MonParametreImage
                .Image = txtSelectionnerImage.Text
                .Valeur = numDureeAffichage.Value
            End With
        End If
    End Sub
#End Region

#Region "Mise à jour de l'affichage"
    Private Sub AfficherTitre()
        ' Version.ToString(3) keeps major, minor and build, giving for example "1.2.3".
        Me.Text = My.Application.Info.AssemblyName + " - " + My.Application.Info.CompanyName + " (" + My.Application.Info.Version.ToString(3) + ")"
    End Sub

    ''' <summary>
    ''' Rebuilds every caption, the screen list and both combo lists in the current UI culture; it
    ''' runs at startup and after each language change.
    ''' </summary>
    Private Sub AfficherTexteCulture()
        Dim ListeElement As New List(Of Syvivex.MyControls.BoxItem.IntItem)
        Dim i As Integer

        'Titre
        AfficherTitre()

        '-Menu-
        tsmiOutils.Text = My.Resources.lang.Outils
        tsmiLangue.Text = My.Resources.lang.Langue


        '-Onglet général-
        tpGeneral.Text = My.Resources.lang.General

        'Connexion réseau
        gbConnexionReseau.Text = My.Resources.lang.ConnexionReseau
        lblAdresseIP.Text = My.Resources.lang.AdresseIP + " :"
        lblPort.Text = My.Resources.lang.Port + " :"

        'Configuration des écrans
        gbConfigurationEcran.Text = My.Resources.lang.ConfigurationEcran
        chkActiverEcran.Text = My.Resources.lang.ActiverEcran

        ' Detached so that rebuilding the list and resetting the channel data source cannot write
        ' the controls into a screen's settings.
        RemoveHandler chkActiverEcran.CheckedChanged, AddressOf RafraichirItemEcran
        RemoveHandler cbNumeroCanal.SelectedValueChanged, AddressOf RafraichirItemEcran

        ' Clearing the selection saves the screen shown and sets _IndexEcran to -1, as Clear does on
        ' .NET; Mono's Clear raises no SelectedIndexChanged.
        lbEcran.SelectedIndex = -1
        lbEcran.Items.Clear()
        ' After the rebuild no screen is selected, so edits to the screen controls are not stored
        ' until the user picks a screen again.
        For i = 0 To NOMBRE_ECRAN - 1
            lbEcran.Items.Add(CreerItemEcran(i))
        Next

        lblNumeroCanal.Text = My.Resources.lang.NumeroCanal + " :"
        ' Ids run 1 to NOMBRE_ECRAN; with ValueMember "Id", SelectedValue is the channel number
        ' kept in Canaux.
        For i = 1 To NOMBRE_ECRAN
            ListeElement.Add(New BoxItem.IntItem(i, My.Resources.lang.Canal + " " + i.ToString))
        Next
        cbNumeroCanal.ValueMember = "Id"
        cbNumeroCanal.DisplayMember = "Valeur"
        cbNumeroCanal.DataSource = ListeElement.ToArray()

        lblMargeGauche.Text = My.Resources.lang.MargeGauche + " :"
        lblMargeHaut.Text = My.Resources.lang.MargeHaut + " :"
        lblMargeDroite.Text = My.Resources.lang.MargeDroite + " :"
        lblMargeBas.Text = My.Resources.lang.MargeBas + " :"

        '-Onglet option-
        tpOptions.Text = My.Resources.lang.Options

        'Configuration des images
        gbConfigurationImages.Text = My.Resources.lang.ConfigurationImages
        lblSelectionnerImage.Text = My.Resources.lang.SelectionnerImage + " :"

        ListeElement.Clear()
        ' Each Id is an EnumImageDuree value, which later serves directly as an index into
        ' MesImages.
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.DrapeauVert, My.Resources.lang.DrapeauVert))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.DrapeauJaune, My.Resources.lang.DrapeauJaune))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.SafetyCar, My.Resources.lang.SafetyCar))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.SlowZone, My.Resources.lang.SlowZone))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.DrapeauRouge, My.Resources.lang.DrapeauRouge))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.DrapeauDamier, My.Resources.lang.DrapeauDamier))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.StopCourse, My.Resources.lang.StopCourse))
        ListeElement.Add(New BoxItem.IntItem(ImagesDurees.EnumImageDuree.ImageAccueil, My.Resources.lang.ImageAccueil))

        ' Setting DataSource fires SelectedValueChanged. With the handler attached, that would
        ' store the text box into the current image slot and move _ImageSelectionner while the
        ' language is being switched. The new list then shows the slot being edited.
        RemoveHandler cbSelectionnerImage.SelectedValueChanged, AddressOf cbSelectionnerImage_SelectedValueChanged
        cbSelectionnerImage.ValueMember = "Id"
        cbSelectionnerImage.DisplayMember = "Valeur"
        cbSelectionnerImage.DataSource = ListeElement.ToArray()
        ' Restores the combo to the slot being edited, so the new list matches the text box
        ' contents.
        cbSelectionnerImage.SelectedValue = _ImageSelectionner
        AddHandler cbSelectionnerImage.SelectedValueChanged, AddressOf cbSelectionnerImage_SelectedValueChanged

        lblCheminImage.Text = My.Resources.lang.CheminImage + " :"
        lblDureeAffichage.Text = My.Resources.lang.DureeAffichage + " :"

        'Autres options
        gbAutresOptions.Text = My.Resources.lang.AutresOptions
        lblTexteAccueil.Text = My.Resources.lang.TexteAccueil + " :"
        lblRepertoireImages.Text = My.Resources.lang.RepertoireImages + " :"

        btAppliquer.Text = My.Resources.lang.Appliquer

        '-Status de l'application- 
        tsslConnexionReseau.Text = My.Resources.lang.ConnexionReseau + " :"

        ' Text before the pipe is what the dialog shows; text after it is the list of patterns it
        ' filters on.
        OpenFileDialog1.Filter = My.Resources.lang.FichiersImages + " (*.bmp; *.jpg; *.png; *.gif)|*.bmp;*.jpg;*.png;*.gif"

        ' Reattached only after both lists are rebuilt, so only later user edits reach
        ' RafraichirItemEcran.
        AddHandler chkActiverEcran.CheckedChanged, AddressOf RafraichirItemEcran
        AddHandler cbNumeroCanal.SelectedValueChanged, AddressOf RafraichirItemEcran
    End Sub
#End Region

#Region "Gestion de l'affichage des canaux"

    ''' <summary>
    ''' _IndexEcran already points at the new screen, so a write triggered halfway through loading
    ''' would store the previous screen's remaining values into it; the handlers stay detached until
    ''' every control is loaded.
    ''' </summary>
    Private Sub LireDonnees()
        _IndexEcran = lbEcran.SelectedIndex
        If _IndexEcran <> -1 Then
            RemoveHandler chkActiverEcran.CheckedChanged, AddressOf RafraichirItemEcran
            RemoveHandler cbNumeroCanal.SelectedValueChanged, AddressOf RafraichirItemEcran
            ' chkActiverEcran_CheckedChanged is bound through Handles and still runs here, so
            ' pCanaux follows the loaded flag.
            chkActiverEcran.Checked = MesParametres.Activer(_IndexEcran)
            cbNumeroCanal.SelectedValue = MesParametres.Canaux(_IndexEcran)
            numMargeGauche.Value = MesParametres.Marges(_IndexEcran).Left
            numMargeHaut.Value = MesParametres.Marges(_IndexEcran).Top
            numMargeDroite.Value = MesParametres.Marges(_IndexEcran).Right
            numMargeBas.Value = MesParametres.Marges(_IndexEcran).Bottom
            AddHandler chkActiverEcran.CheckedChanged, AddressOf RafraichirItemEcran
            AddHandler cbNumeroCanal.SelectedValueChanged, AddressOf RafraichirItemEcran
        End If
    End Sub

    ''' <summary>
    ''' Copies the controls into screen _IndexEcran and then rebuilds that screen's list entry so
    ''' its icon and channel match.
    ''' </summary>
    Private Sub EcrireDonnees()
        If _IndexEcran <> -1 Then
            MesParametres.Activer(_IndexEcran) = chkActiverEcran.Checked
            ' SelectedValue is the Id of the chosen channel item, from 1 to NOMBRE_ECRAN.
            MesParametres.Canaux(_IndexEcran) = cbNumeroCanal.SelectedValue
            MesParametres.Marges(_IndexEcran).Left = numMargeGauche.Value
            MesParametres.Marges(_IndexEcran).Top = numMargeHaut.Value
            MesParametres.Marges(_IndexEcran).Right = numMargeDroite.Value
            MesParametres.Marges(_IndexEcran).Bottom = numMargeBas.Value
            AfficherItemEcran()
        End If
    End Sub

    ''' <summary>
    ''' Replacing an item can raise SelectedIndexChanged; the handler is detached so that no write
    ''' and read cycle runs in the middle of the update.
    ''' </summary>
    Private Sub AfficherItemEcran()
        If _IndexEcran <> -1 Then
            RemoveHandler lbEcran.SelectedIndexChanged, AddressOf lbEcran_SelectedIndexChanged
            lbEcran.Items(_IndexEcran) = CreerItemEcran(_IndexEcran)
            lbEcran.Invalidate()
            AddHandler lbEcran.SelectedIndexChanged, AddressOf lbEcran_SelectedIndexChanged
        End If
    End Sub

    ''' <summary>
    ''' For example, index 2 with channel 5 gives "Ecran 3, Canal 5" in the current language, with
    ''' icon 0 when the screen is enabled and icon 1 otherwise.
    ''' </summary>
    Private Function CreerItemEcran(Index As Integer) As BoxItem.ImageItem
        Dim i As New BoxItem.ImageItem
        i.Id = Index
        i.Valeur = My.Resources.lang.Ecran + " " + (Index + 1).ToString + ", " + My.Resources.lang.Canal + " " + MesParametres.Canaux(Index).ToString

        If MesParametres.Activer(Index) Then
            i.IndexImage = 0
        Else
            i.IndexImage = 1
        End If
        Return i
    End Function

    ''' <summary>
    ''' The order matters: EcrireDonnees stores the screen being left, while _IndexEcran still names
    ''' it, before LireDonnees moves the index to the new selection.
    ''' </summary>
    Private Sub lbEcran_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbEcran.SelectedIndexChanged
        EcrireDonnees()
        LireDonnees()
    End Sub

    ''' <summary>
    ''' Attached through Handles and never detached, so the channel panel follows the checkbox even
    ''' while LireDonnees loads values.
    ''' </summary>
    Private Sub chkActiverEcran_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiverEcran.CheckedChanged
        pCanaux.Enabled = chkActiverEcran.Checked
    End Sub

    ''' <summary>
    ''' EcrireDonnees already calls AfficherItemEcran when a screen is selected, so the entry is
    ''' rebuilt twice.
    ''' </summary>
    Private Sub RafraichirItemEcran(sender As Object, e As EventArgs)
        EcrireDonnees()
        AfficherItemEcran()
    End Sub
#End Region

#Region "Selectionner les images"
    Private Sub btSelectionImageDrapeau_Click(sender As Object, e As EventArgs) Handles btSelectionImageDrapeau.Click
        ' Opens the dialog on the current path, so an existing choice is preselected.
        OpenFileDialog1.FileName = txtSelectionnerImage.Text
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtSelectionnerImage.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btSelectionImageSupprimer_Click(sender As Object, e As EventArgs) Handles btSelectionImageSupprimer.Click
        ' An empty path is what this form stores to clear the image of the slot being edited.
        txtSelectionnerImage.Text = ""
    End Sub

    Private Sub txtSelectionnerImage_TextChanged(sender As Object, e As EventArgs) Handles txtSelectionnerImage.TextChanged
        ToolTip1.SetToolTip(txtSelectionnerImage, txtSelectionnerImage.Text)
    End Sub

    ''' <summary>
    ''' Writes the slot being left, moves the index, then loads the new slot; the same order as for
    ''' the screen list.
    ''' </summary>
    Private Sub cbSelectionnerImage_SelectedValueChanged(sender As Object, e As EventArgs)
        EcrireParametreImage()
        ' The selected value is the EnumImageDuree Id, used directly as an index into MesImages.
        ' Every enum value listed in the combo must therefore be a valid index there.
        _ImageSelectionner = cbSelectionnerImage.SelectedValue
        LireParametreImage()
    End Sub
#End Region

#Region "Sélectionner le répertoire d'images"
    Private Sub btRepertoireImages_Click(sender As Object, e As EventArgs) Handles btRepertoireImages.Click
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtRepertoireImages.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub RepertoireImagesSupprimer_Click(sender As Object, e As EventArgs) Handles RepertoireImagesSupprimer.Click
        txtRepertoireImages.Text = ""
    End Sub
#End Region

#Region "Valider les paramètres"
    ''' <summary>
    ''' Saves first, so every screen form below is set up from the values just taken from the
    ''' controls.
    ''' </summary>
    Private Sub btAppliquer_Click(sender As Object, e As EventArgs) Handles btAppliquer.Click
        Dim i As Integer
        Dim MonMsgAffichage As String = ""
        EcrireParametres()

        ' One pass per slot of _frmTV.
        For i = 0 To NOMBRE_ECRAN - 1
            If MesParametres.Activer(i) Then
                ' Slots beyond the monitor count are closed and reported; with two monitors and
                ' screen 3 enabled, slot 2 fails and "Ecran 3" joins the message.
                If i < Screen.AllScreens.Length Then
                    ' An open form is reused; its index, channel and margins are set again before
                    ' MiseEnPage, so changes apply without reopening it.
                    If _frmTV(i) Is Nothing Then
                        _frmTV(i) = New FormTV
                    End If

                    _frmTV(i).IndexEcran = i
                    _frmTV(i).NumeroCanal = MesParametres.Canaux(i)
                    _frmTV(i).Marges = MesParametres.Marges(i)
                    _frmTV(i).MiseEnPage()
                    _frmTV(i).EtatConnexion()
                    _frmTV(i).Show()
                    _frmTV(i).BringToFront()
                Else
                    FermerEcranTV(i)
                    'Si l'écran n'existe pas, on affiche un message
                    MonMsgAffichage += My.Resources.lang.Ecran + " " + (i + 1).ToString + vbCrLf
                End If

            Else
                FermerEcranTV(i)
            End If
        Next

        If MonMsgAffichage <> "" Then
            ' The screen forms were just brought to front, so the main window is activated so that
            ' the error appears in front of it.
            Activate()
            MessageBox.Show(My.Resources.lang.AffichageEcranImpossible + vbCrLf + MonMsgAffichage, My.Resources.lang.Erreur, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Closes and disposes the form, then clears its slot so the next Apply creates a new one.
    ''' </summary>
    Private Sub FermerEcranTV(Index As Integer)
        If _frmTV(Index) IsNot Nothing Then
            _frmTV(Index).Close()
            _frmTV(Index).Dispose()
            _frmTV(Index) = Nothing
        End If
    End Sub

#End Region

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Acts on the first open screen form, in slot order; the null-conditional call does
        ' nothing when no form is open.
        Array.Find(_frmTV, Function(Ecran) Ecran IsNot Nothing)?.SerialiserGrille()
    End Sub
End Class
