' Lets an operator drive the display panel held in FormMain.Panneau: choose a display mode and its
' value, compose and store text messages, and manage a list of images, each with its own font,
' colour and placement settings. The constructor sets captions and serial ports, loads the panel's
' current settings into the controls, and then loads the saved messages and images from XML files
' in the data directory. Each apply or clear button first copies the shared font and layout
' controls back to the panel through EcrireDonnees, then asks the panel to show or clear content.
' Each of the two tabs has three font-style toggle buttons that keep their on/off state as a
' Boolean in Tag; AppliquerCouleurBouton turns that state into colours, and EcrireDonnees and
' EcrireDonneesMessages turn it into a FontStyle.
Imports System.IO
Imports Chronelec.Controles
Imports Chronelec.Fonctions

Public Class FormPanneauCommandes

#Region "Attributs"

    ''' <summary>
    ''' Kept aligned with lbImages item for item, so the same index in both refers to the same
    ''' image. The add and delete handlers rely on this. The list is also the array written to
    ''' Images.xml and sent to the panel.
    ''' </summary>
    Private _Images As New List(Of Panneau.Image)
    ''' <summary>
    ''' Both file names are resolved with Path.Combine under the folder returned by
    ''' ObtenirRepertoireData.
    ''' </summary>
    Private Const FICHIER_MESSAGES As String = "Messages.xml"
    Private Const FICHIER_IMAGES As String = "Images.xml"

#End Region


#Region "Constructeur"

    ''' <summary>
    ''' The call order matters. Captions and the mode list come first, then the port list, so the
    ''' panel's saved port can be selected. The panel settings are then loaded into the controls,
    ''' and cbMessages is filled before LireDonneesMessages reads its selection. At that point
    ''' nothing is selected, so the message tab starts from the mode font.
    ''' </summary>
    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Initialisation()
        AfficherTexteCulture()
        AfficherPortSerie()

        ' The saved port is restored only if it is among the ports currently found; otherwise the
        ' first port chosen by AfficherPortSerie stays selected.
        If cbModePortSerie.Items.Contains(FormMain.Panneau.PortSerie) Then cbModePortSerie.SelectedItem = FormMain.Panneau.PortSerie

        LireDonnees()

        AfficherMessages()
        LireDonneesMessages()

        AfficherImages()

    End Sub

#End Region

#Region "Sub/Fonction Privée"

    ''' <summary>
    ''' Gives the six style toggles the same flat look: a dark border at rest, a pressed highlight
    ''' on mouse down, and the selected highlight at alpha 128 of 255 while hovered. Their checked
    ''' colours are applied separately by AppliquerCouleurBouton.
    ''' </summary>
    Private Sub Initialisation()

        With btModePoliceCaracteresGras.FlatAppearance
            .BorderColor = SystemColors.ControlDark
            .MouseDownBackColor = ProfessionalColors.ButtonPressedHighlight
            .MouseOverBackColor = Color.FromArgb(128, ProfessionalColors.ButtonSelectedHighlight)
        End With

        With btModePoliceCaracteresItalique.FlatAppearance
            .BorderColor = SystemColors.ControlDark
            .MouseDownBackColor = ProfessionalColors.ButtonPressedHighlight
            .MouseOverBackColor = Color.FromArgb(128, ProfessionalColors.ButtonSelectedHighlight)
        End With

        With btModePoliceCaracteresSouligne.FlatAppearance
            .BorderColor = SystemColors.ControlDark
            .MouseDownBackColor = ProfessionalColors.ButtonPressedHighlight
            .MouseOverBackColor = Color.FromArgb(128, ProfessionalColors.ButtonSelectedHighlight)
        End With

        With btMessagesPoliceCaracteresGras.FlatAppearance
            .BorderColor = SystemColors.ControlDark
            .MouseDownBackColor = ProfessionalColors.ButtonPressedHighlight
            .MouseOverBackColor = Color.FromArgb(128, ProfessionalColors.ButtonSelectedHighlight)
        End With

        With btMessagesPoliceCaracteresItalique.FlatAppearance
            .BorderColor = SystemColors.ControlDark
            .MouseDownBackColor = ProfessionalColors.ButtonPressedHighlight
            .MouseOverBackColor = Color.FromArgb(128, ProfessionalColors.ButtonSelectedHighlight)
        End With

        With btMessagesPoliceCaracteresSouligne.FlatAppearance
            .BorderColor = SystemColors.ControlDark
            .MouseDownBackColor = ProfessionalColors.ButtonPressedHighlight
            .MouseOverBackColor = Color.FromArgb(128, ProfessionalColors.ButtonSelectedHighlight)
        End With

    End Sub

#End Region

#Region "Sub/Fonction Publique"

    ''' <summary>
    ''' Rebuilds the mode list from scratch and sets every caption from the localized resources, so
    ''' running it again refreshes the texts without duplicating items.
    ''' </summary>
    Public Sub AfficherTexteCulture()

        Dim _ListeModes As New List(Of IntItem)

        Me.Text = My.Resources.lang.CommandesPanneauAffichage

        tpMode.Text = My.Resources.lang.Mode
        gbMode.Text = My.Resources.lang.Mode
        _ListeModes.Clear()
        _ListeModes.Add(New IntItem(Panneau.EnumMode.HeureJour, My.Resources.lang.HeureJour))
        _ListeModes.Add(New IntItem(Panneau.EnumMode.TempsEcoule, My.Resources.lang.TempsEcoule))
        _ListeModes.Add(New IntItem(Panneau.EnumMode.TempsRestant, My.Resources.lang.TempsRestant))
        _ListeModes.Add(New IntItem(Panneau.EnumMode.CompteTour, My.Resources.lang.CompteTour))
        ' There is no FeuxDepart item. btModeAppliquer_Click and AfficherMode test these same
        ' values, so they must change together.
        _ListeModes.Add(New IntItem(Panneau.EnumMode.TagHeuerHL960, "TAG Heuer HL 960"))
        _ListeModes.Add(New IntItem(Panneau.EnumMode.TagHeuerHL980, "TAG Heuer HL 980"))
        ' Detached while the data source is rebound; otherwise binding and clearing the selection
        ' would raise SelectedValueChanged and run AfficherMode with a transient value.
        RemoveHandler cbMode.SelectedValueChanged, AddressOf cbMode_SelectedValueChanged
        cbMode.ValueMember = "Id"
        cbMode.DisplayMember = "Valeur"
        ' Id carries the EnumMode value read back through SelectedValue, and Valeur is the text
        ' shown.
        cbMode.DataSource = _ListeModes.ToArray
        ' Leaves cbMode with no selection. The Load handler later selects the panel's current
        ' mode, once the handler is attached again, so AfficherMode runs at that point.
        cbMode.SelectedItem = Nothing
        AddHandler cbMode.SelectedValueChanged, AddressOf cbMode_SelectedValueChanged
        chkMessageDefilant.Text = My.Resources.lang.MessageDefilant
        gbModePoliceCaracteres.Text = My.Resources.lang.PoliceCaracteres
        lblModePoliceCaracteresTaille.Text = My.Resources.lang.Taille & " (px) :"
        gbModeCouleurs.Text = My.Resources.lang.Couleurs
        lblModeCouleurPremierPlan.Text = My.Resources.lang.CouleurPremierPlan & " :"
        lblModeCouleurArrierePlan.Text = My.Resources.lang.CouleurArrierePlan & " :"
        gbModeEmplacement.Text = My.Resources.lang.Emplacement & " (px)"
        lblModeEmplacementX.Text = "X :"
        lblModeEmplacementY.Text = "Y :"
        lblModeEmplacementLargeur.Text = My.Resources.lang.Largeur & " :"
        lblModeEmplacementHauteur.Text = My.Resources.lang.Hauteur & " :"
        btModeAppliquer.Text = My.Resources.lang.Appliquer

        tpMessages.Text = My.Resources.lang.Messages
        gbMessages.Text = My.Resources.lang.Messages
        gbMessagesPoliceCaracteres.Text = My.Resources.lang.PoliceCaracteres
        lblMessagesPoliceCaracteresTaille.Text = My.Resources.lang.Taille & " (px) :"
        gbMessagesCouleurs.Text = My.Resources.lang.Couleurs
        lblMessagesCouleurPremierPlan.Text = My.Resources.lang.CouleurPremierPlan & " :"
        lblMessagesCouleurArrierePlan.Text = My.Resources.lang.CouleurArrierePlan & " :"
        gbMessagesEmplacement.Text = My.Resources.lang.Emplacement & " (px)"
        lblMessagesEmplacementX.Text = "X :"
        lblMessagesEmplacementY.Text = "Y :"
        lblMessagesEmplacementLargeur.Text = My.Resources.lang.Largeur & " :"
        lblMessagesEmplacementHauteur.Text = My.Resources.lang.Hauteur & " :"
        btMessagesAppliquer.Text = My.Resources.lang.Appliquer
        btMessagesEffacer.Text = My.Resources.lang.Effacer

        tpImages.Text = My.Resources.lang.Images
        gbImages.Text = My.Resources.lang.Images
        lblImagesDureeAffichage.Text = My.Resources.lang.DureeAffichage & " (s) :"
        gbImagesEmplacement.Text = My.Resources.lang.Emplacement & " (px)"
        lblImagesEmplacementX.Text = "X :"
        lblImagesEmplacementY.Text = "Y :"
        lblImagesEmplacementLargeur.Text = My.Resources.lang.Largeur & " :"
        lblImagesEmplacementHauteur.Text = My.Resources.lang.Hauteur & " :"
        btImagesAppliquer.Text = My.Resources.lang.Appliquer
        btImagesEffacer.Text = My.Resources.lang.Effacer

        ' Each filter has a description and its patterns separated by a bar; all four extensions
        ' fall under one entry.
        OpenFileDialog.Filter = My.Resources.lang.FichiersImages & " (*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.gif;*.png"

    End Sub

#End Region

#Region "Evènements"

    ''' <summary>
    ''' Runs after the constructor. Because the handler is attached again by then, this assignment
    ''' triggers AfficherMode and shows the editor that matches the panel's mode.
    ''' </summary>
    Private Sub FormPanneauCommandes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        cbMode.SelectedValue = FormMain.Panneau.Mode

    End Sub

    Private Sub cbMode_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMode.SelectedValueChanged

        AfficherMode()

    End Sub

    ''' <summary>
    ''' Mode is set first, so the Select Case below tests the new mode. Only the value that belongs
    ''' to that mode is copied to the panel. The shared font and placement settings are then saved,
    ''' and the panel is asked to redraw.
    ''' </summary>
    Private Sub btModeAppliquer_Click(sender As Object, e As EventArgs) Handles btModeAppliquer.Click

        Try

            With FormMain.Panneau

                ' SelectedValue is the Id of the chosen item, which is an EnumMode value.
                .Mode = cbMode.SelectedValue

                Select Case .Mode

                    Case Panneau.EnumMode.TempsEcoule : .TempsEcoule = tsModeTemps.Value
                    Case Panneau.EnumMode.TempsRestant : .TempsRestant = tsModeTemps.Value
                    Case Panneau.EnumMode.CompteTour : .CompteTour = numModeCompteTour.Value
                    Case Panneau.EnumMode.TagHeuerHL960, Panneau.EnumMode.TagHeuerHL980
                        ' With no port listed, the panel keeps its previous port.
                        If cbModePortSerie.SelectedItem IsNot Nothing Then .PortSerie = cbModePortSerie.SelectedItem.ToString

                End Select

                EcrireDonnees()

                .AfficherMode()

            End With

        Catch ex As Exception

            ' By the time a later step throws, Mode already holds the new value. The two
            ' serial-port modes therefore get the connection error text and all other modes get
            ' the generic one.
            If FormMain.Panneau.Mode = Panneau.EnumMode.TagHeuerHL960 OrElse FormMain.Panneau.Mode = Panneau.EnumMode.TagHeuerHL980 Then
                MessageBox.Show(My.Resources.lang.MessageErreurConnexion & vbCrLf & vbCrLf & ex.Message, My.Resources.lang.Erreur, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(My.Resources.lang.MessageErreurSurvenue & vbCrLf & vbCrLf & ex.Message, My.Resources.lang.Erreur, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Loads the chosen message's scrolling flag and font settings into the message-tab controls.
    ''' </summary>
    Private Sub cbMessage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbMessages.SelectedIndexChanged

        LireDonneesMessages()

    End Sub

    ''' <summary>
    ''' Shared by all six style buttons. Tag flips between True and False, with Nothing counting as
    ''' False: Nothing, click, True, click, False. The colour is not repainted here; it changes when
    ''' MouseLeave calls AppliquerCouleurBouton.
    ''' </summary>
    Private Sub btPoliceCaractereGras_Click(sender As Object, e As EventArgs) Handles btModePoliceCaracteresGras.Click, btMessagesPoliceCaracteresGras.Click, btMessagesPoliceCaracteresItalique.Click, btMessagesPoliceCaracteresSouligne.Click, btModePoliceCaracteresItalique.Click, btModePoliceCaracteresSouligne.Click

        Dim _Button As Button = DirectCast(sender, Button)

        If _Button.Tag Is Nothing OrElse CBool(_Button.Tag) = False Then
            _Button.Tag = True
        Else
            _Button.Tag = False
        End If

    End Sub

    ''' <summary>
    ''' While the pointer is over a toggle, its border uses the highlight colour whatever its state.
    ''' </summary>
    Private Sub btPoliceCaractereGras_MouseEnter(sender As Object, e As EventArgs) Handles btModePoliceCaracteresGras.MouseEnter, btMessagesPoliceCaracteresGras.MouseEnter, btMessagesPoliceCaracteresItalique.MouseEnter, btMessagesPoliceCaracteresSouligne.MouseEnter, btModePoliceCaracteresItalique.MouseEnter, btModePoliceCaracteresSouligne.MouseEnter

        DirectCast(sender, Button).FlatAppearance.BorderColor = ProfessionalColors.ButtonSelectedHighlightBorder

    End Sub

    ''' <summary>
    ''' Keeps the highlight border while the button is pressed. The fill comes from
    ''' MouseDownBackColor, set in Initialisation.
    ''' </summary>
    Private Sub btPoliceCaractereGras_MouseDown(sender As Object, e As MouseEventArgs) Handles btModePoliceCaracteresGras.MouseDown, btMessagesPoliceCaracteresGras.MouseDown, btMessagesPoliceCaracteresItalique.MouseDown, btMessagesPoliceCaracteresSouligne.MouseDown, btModePoliceCaracteresItalique.MouseDown, btModePoliceCaracteresSouligne.MouseDown

        DirectCast(sender, Button).FlatAppearance.BorderColor = ProfessionalColors.ButtonSelectedHighlightBorder

    End Sub

    ''' <summary>
    ''' Repaints the toggle for its current Tag state. This is where a click's new state becomes
    ''' visible.
    ''' </summary>
    Private Sub btPoliceCaractereGras_MouseLeave(sender As Object, e As EventArgs) Handles btModePoliceCaracteresGras.MouseLeave, btMessagesPoliceCaracteresGras.MouseLeave, btMessagesPoliceCaracteresItalique.MouseLeave, btMessagesPoliceCaracteresSouligne.MouseLeave, btModePoliceCaracteresItalique.MouseLeave, btModePoliceCaracteresSouligne.MouseLeave

        AppliquerCouleurBouton(DirectCast(sender, Button))

    End Sub

    ''' <summary>
    ''' Appends a new Message built from the current text and font controls, then rewrites the whole
    ''' of Messages.xml from the combo's items. Saving the same text twice stores two entries;
    ''' nothing is replaced.
    ''' </summary>
    Private Sub btEnregistrerMessage_Click(sender As Object, e As EventArgs) Handles btMessagesEnregistrer.Click

        cbMessages.Items.Add(EcrireDonneesMessages)

        EnregistrerMessages()

    End Sub

    Private Sub btSupprimerMessage_Click(sender As Object, e As EventArgs) Handles btMessagesSupprimer.Click

        ' When nothing is selected, nothing is removed, but the file is still rewritten.
        If cbMessages.SelectedIndex <> -1 Then cbMessages.Items.RemoveAt(cbMessages.SelectedIndex)

        EnregistrerMessages()
        ' Refreshes the controls and the delete button for whatever selection remains. With none,
        ' the mode font is shown and deletion is disabled.
        LireDonneesMessages()

    End Sub

    ''' <summary>
    ''' Sends the message typed in cbMessages with the current message-tab settings, without adding
    ''' it to the stored list.
    ''' </summary>
    Private Sub btAppliquerMessage_Click(sender As Object, e As EventArgs) Handles btMessagesAppliquer.Click

        ' Written first, so the panel holds the current EmplacementMessages before it draws the
        ' message.
        EcrireDonnees()

        FormMain.Panneau.AfficherMessage(EcrireDonneesMessages)


    End Sub

    ''' <summary>
    ''' Clears the selection while the handler is detached, so the index change does not call
    ''' LireDonneesMessages. It is then called once directly, which resets the font controls to the
    ''' mode font and disables deletion.
    ''' </summary>
    Private Sub btMessageEffacer_Click(sender As Object, e As EventArgs) Handles btMessagesEffacer.Click

        RemoveHandler cbMessages.SelectedIndexChanged, AddressOf cbMessage_SelectedIndexChanged

        cbMessages.SelectedIndex = -1

        LireDonneesMessages()

        AddHandler cbMessages.SelectedIndexChanged, AddressOf cbMessage_SelectedIndexChanged

        ' Shared settings are saved to the panel before it clears the message.
        EcrireDonnees()

        FormMain.Panneau.EffacerMessage()


    End Sub

    ''' <summary>
    ''' Each chosen file becomes a Panneau.Image whose bitmap is resized to the panel's size by
    ''' Redimensionner, with True and high-quality bicubic interpolation passed in.
    ''' </summary>
    Private Sub btImagesAjouter_Click(sender As Object, e As EventArgs) Handles btImagesAjouter.Click

        If OpenFileDialog.ShowDialog = DialogResult.OK Then

            For i = 0 To OpenFileDialog.FileNames.Count - 1
                Try
                    Dim _Image As New Panneau.Image(OpenFileDialog.FileNames(i))
                    _Image.Bitmap = Chronelec.Fonctions.Image.Redimensionner(_Image.Bitmap, FormMain.Panneau.Dimension.Size, True, Drawing2D.InterpolationMode.HighQualityBicubic)
                    _Images.Add(_Image)
                Catch ex As Exception
                    ' A file that fails to load or resize is logged and skipped, so the remaining
                    ' files are still added.
                    Chronelec.TraceApp.Ecrire(ex)
                End Try
            Next

            ' Only the new tail of _Images is added to the list box, starting from its old count,
            ' which keeps both lists aligned. Example: 3 images listed, 2 files picked, 1 fails;
            ' _Images holds 4 items and i runs from 3 to 3.
            For i = lbImages.Items.Count To _Images.Count - 1
                lbImages.Items.Add(_Images.Item(i))
            Next

            ' The whole list is rewritten to Images.xml, not just the new entries.
            EnregistrerImages()

        End If

    End Sub

    Private Sub btImagesSupprimer_Click(sender As Object, e As EventArgs) Handles btImagesSupprimer.Click

        ' Walks the selected indices from last to first, because removing a lower index first
        ' would shift the higher indices still waiting to be removed. Example: with indices 1 and
        ' 4 selected, 4 is removed first, then 1.
        For i = lbImages.SelectedIndices.Count - 1 To 0 Step -1
            Dim _Index As Integer = lbImages.SelectedIndices.Item(i)
            lbImages.Items.RemoveAt(_Index)
            ' The image's resources are released before the entry leaves _Images. The same index
            ' is removed from both lists, so they stay aligned.
            _Images(_Index).LibererRessource()
            _Images(_Index) = Nothing
            _Images.RemoveAt(_Index)
        Next

        EnregistrerImages()

    End Sub

    ''' <summary>
    ''' EcrireDonnees comes first, so the panel uses the current display duration and image
    ''' placement.
    ''' </summary>
    Private Sub btImagesAppliquer_Click(sender As Object, e As EventArgs) Handles btImagesAppliquer.Click

        EcrireDonnees()

        ' The panel receives an array copy of the list, in list order.
        FormMain.Panneau.AfficherImages(_Images.ToArray)

    End Sub

    Private Sub btImagesEffacer_Click(sender As Object, e As EventArgs) Handles btImagesEffacer.Click

        EcrireDonnees()

        ' Settings are saved to the panel before its images are cleared.
        FormMain.Panneau.EffacerImages()

    End Sub

#End Region

#Region "Sub/Fonction Privée"

    ''' <summary>
    ''' Shows only the editor that matches the selected mode and loads its current value from the
    ''' panel. Elapsed and remaining time use the time picker, CompteTour uses the counter, the two
    ''' serial-port modes use the port list, and HeureJour shows none of them. FeuxDepart leaves
    ''' visibility as it was.
    ''' </summary>
    Private Sub AfficherMode()

        ' Covers the moments when cbMode is rebound or cleared with no selection.
        If cbMode.SelectedItem Is Nothing Then Exit Sub

        Select Case cbMode.SelectedValue

            Case Panneau.EnumMode.HeureJour

                tsModeTemps.Visible = False
                numModeCompteTour.Visible = False
                cbModePortSerie.Visible = False

            Case Panneau.EnumMode.TempsEcoule

                'temps écouler
                tsModeTemps.Value = FormMain.Panneau.TempsEcoule
                tsModeTemps.Visible = True
                numModeCompteTour.Visible = False
                cbModePortSerie.Visible = False

            Case Panneau.EnumMode.TempsRestant

                'temps restant
                tsModeTemps.Value = FormMain.Panneau.TempsRestant
                tsModeTemps.Visible = True
                numModeCompteTour.Visible = False
                cbModePortSerie.Visible = False

            Case Panneau.EnumMode.CompteTour

                'compte tour
                tsModeTemps.Visible = False
                numModeCompteTour.Value = FormMain.Panneau.CompteTour
                numModeCompteTour.Visible = True
                cbModePortSerie.Visible = False

            Case Panneau.EnumMode.FeuxDepart

            Case Panneau.EnumMode.TagHeuerHL960, Panneau.EnumMode.TagHeuerHL980

                tsModeTemps.Visible = False
                numModeCompteTour.Visible = False
                ' The port list is refreshed each time a serial-port mode is chosen, keeping the
                ' current choice if that port still exists.
                AfficherPortSerie()
                cbModePortSerie.Visible = True

        End Select

    End Sub

    ''' <summary>
    ''' Rebuilds the port list from PortsDisponibles(False). The current selection is kept if that
    ''' port is still present; otherwise the first port is chosen, and with no ports nothing is
    ''' selected. Example: COM3 selected and only COM1 and COM4 found, so COM1 becomes selected.
    ''' </summary>
    Private Sub AfficherPortSerie()

        Dim _Port As String

        If cbModePortSerie.SelectedItem IsNot Nothing Then _Port = cbModePortSerie.SelectedItem.ToString Else _Port = Nothing

        cbModePortSerie.Items.Clear()
        cbModePortSerie.Items.AddRange(Chronelec.Connexion.SerialPort.PortsDisponibles(False))

        If _Port IsNot Nothing AndAlso cbModePortSerie.Items.Contains(_Port) Then

            cbModePortSerie.SelectedItem = _Port

        Else

            If cbModePortSerie.Items.Count > 0 Then cbModePortSerie.SelectedIndex = 0

        End If

    End Sub

    ''' <summary>
    ''' Paints a toggle from its Tag. Nothing or False gives the normal control fill and dark
    ''' border; True gives the selected highlight fill and border.
    ''' </summary>
    Private Sub AppliquerCouleurBouton(ByVal Bouton As Button)

        If Bouton.Tag Is Nothing OrElse CBool(Bouton.Tag) = False Then

            Bouton.BackColor = SystemColors.Control
            Bouton.FlatAppearance.BorderColor = SystemColors.ControlDark

        Else

            Bouton.BackColor = ProfessionalColors.ButtonSelectedHighlight
            Bouton.FlatAppearance.BorderColor = ProfessionalColors.ButtonSelectedHighlightBorder

        End If


    End Sub

    ''' <summary>
    ''' Copies the panel's mode font, colours, the three placements and the image duration into the
    ''' controls. EcrireDonnees does the exact reverse, so both must list the same fields. A font
    ''' name missing from the combo falls back to its first entry.
    ''' </summary>
    Private Sub LireDonnees()

        With FormMain.Panneau

            If cbModePoliceCaracteres.Items.Contains(.PoliceCaracteresMode.Nom) Then

                cbModePoliceCaracteres.SelectedItem = .PoliceCaracteresMode.Nom

            Else

                cbModePoliceCaracteres.SelectedIndex = 0

            End If

            ' Each style bit is tested on its own with And. Example: Style = Bold Or Underline = 1
            ' Or 4 = 5; then 5 And 1 = 1, so bold is on, and 5 And 2 = 0, so italic is off.
            If (.PoliceCaracteresMode.Style And FontStyle.Bold) = FontStyle.Bold Then

                btModePoliceCaracteresGras.Tag = True

            Else

                btModePoliceCaracteresGras.Tag = False

            End If
            AppliquerCouleurBouton(btModePoliceCaracteresGras)

            If (.PoliceCaracteresMode.Style And FontStyle.Italic) = FontStyle.Italic Then

                btModePoliceCaracteresItalique.Tag = True

            Else

                btModePoliceCaracteresItalique.Tag = False

            End If
            AppliquerCouleurBouton(btModePoliceCaracteresItalique)

            If (.PoliceCaracteresMode.Style And FontStyle.Underline) = FontStyle.Underline Then

                btModePoliceCaracteresSouligne.Tag = True

            Else

                btModePoliceCaracteresSouligne.Tag = False

            End If
            AppliquerCouleurBouton(btModePoliceCaracteresSouligne)

            ' Each Value must fall within that control's Minimum and Maximum, or the assignment
            ' throws.
            numModePoliceCaracteresTaille.Value = .PoliceCaracteresMode.Taille

            ' The colour combos are matched by ARGB integer through SelectedValue, not by
            ' position.
            cbModeCouleurPremierPlan.SelectedValue = .PoliceCaracteresMode.CouleurPremierPlanArgb

            cbModeCouleurArrierePlan.SelectedValue = .PoliceCaracteresMode.CouleurArrierePlanArgb

            numModeEmplacementX.Value = .EmplacementMode.X

            numModeEmplacementY.Value = .EmplacementMode.Y

            numModeEmplacementLargeur.Value = .EmplacementMode.Width

            numModeEmplacementHauteur.Value = .EmplacementMode.Height

            ' The message and image placements are loaded here as well, so all three tabs start
            ' from the panel's values.
            numMessagesEmplacementX.Value = .EmplacementMessages.X

            numMessagesEmplacementY.Value = .EmplacementMessages.Y

            numMessagesEmplacementLargeur.Value = .EmplacementMessages.Width

            numMessagesEmplacementHauteur.Value = .EmplacementMessages.Height

            numImagesDureeAffichage.Value = .DureeAffichage

            numImagesEmplacementX.Value = .EmplacementImages.X

            numImagesEmplacementY.Value = .EmplacementImages.Y

            numImagesEmplacementLargeur.Value = .EmplacementImages.Width

            numImagesEmplacementHauteur.Value = .EmplacementImages.Height

        End With

    End Sub

    ''' <summary>
    ''' Writes the controls of all three tabs back into the panel. Every apply and clear button
    ''' calls it, so edits on any tab reach the panel only through one of those buttons.
    ''' </summary>
    Private Sub EcrireDonnees()

        With FormMain.Panneau

            .PoliceCaracteresMode.Nom = cbModePoliceCaracteres.SelectedItem.ToString
            ' Style is reset to Regular and rebuilt from the three Tags with Or, so a toggle that
            ' is off clears its bit. Example: bold and underline on gives 1 Or 4 = 5.
            .PoliceCaracteresMode.Style = FontStyle.Regular

            If btModePoliceCaracteresGras.Tag IsNot Nothing AndAlso CBool(btModePoliceCaracteresGras.Tag) = True Then .PoliceCaracteresMode.Style = .PoliceCaracteresMode.Style Or FontStyle.Bold

            If btModePoliceCaracteresItalique.Tag IsNot Nothing AndAlso CBool(btModePoliceCaracteresItalique.Tag) = True Then .PoliceCaracteresMode.Style = .PoliceCaracteresMode.Style Or FontStyle.Italic

            If btModePoliceCaracteresSouligne.Tag IsNot Nothing AndAlso CBool(btModePoliceCaracteresSouligne.Tag) = True Then .PoliceCaracteresMode.Style = .PoliceCaracteresMode.Style Or FontStyle.Underline

            .PoliceCaracteresMode.Taille = numModePoliceCaracteresTaille.Value

            ' The ARGB integer stored is the SelectedValue of the colour combo.
            .PoliceCaracteresMode.CouleurPremierPlanArgb = cbModeCouleurPremierPlan.SelectedValue

            .PoliceCaracteresMode.CouleurArrierePlanArgb = cbModeCouleurArrierePlan.SelectedValue

            .EmplacementMode.X = numModeEmplacementX.Value

            .EmplacementMode.Y = numModeEmplacementY.Value

            .EmplacementMode.Width = numModeEmplacementLargeur.Value

            .EmplacementMode.Height = numModeEmplacementHauteur.Value

            .EmplacementMessages.X = numMessagesEmplacementX.Value

            .EmplacementMessages.Y = numMessagesEmplacementY.Value

            .EmplacementMessages.Width = numMessagesEmplacementLargeur.Value

            .EmplacementMessages.Height = numMessagesEmplacementHauteur.Value

            .DureeAffichage = numImagesDureeAffichage.Value

            .EmplacementImages.X = numImagesEmplacementX.Value

            .EmplacementImages.Y = numImagesEmplacementY.Value

            .EmplacementImages.Width = numImagesEmplacementLargeur.Value

            .EmplacementImages.Height = numImagesEmplacementHauteur.Value

        End With

    End Sub

    ''' <summary>
    ''' Loads the saved array from Messages.xml into cbMessages. A Nothing result leaves the list
    ''' empty. Items are the Message objects themselves, so the combo displays each one's ToString
    ''' text.
    ''' </summary>
    Private Sub AfficherMessages()

        Dim _Messages As Panneau.Message() = Chronelec.Fonctions.SerialiserXml.Lire(Path.Combine(Chronelec.Fonctions.Fichier.ObtenirRepertoireData, FICHIER_MESSAGES), GetType(Panneau.Message()))

        cbMessages.Items.Clear()

        If _Messages IsNot Nothing Then

            cbMessages.Items.AddRange(_Messages)

        End If

    End Sub

    ''' <summary>
    ''' Rewrites the whole file from the combo's items in display order; an empty combo writes an
    ''' empty array.
    ''' </summary>
    Private Sub EnregistrerMessages()

        Dim _Messages As New List(Of Panneau.Message)
        For i = 0 To cbMessages.Items.Count - 1
            _Messages.Add(cbMessages.Items(i))
        Next
        Chronelec.Fonctions.SerialiserXml.Ecrire(Path.Combine(Chronelec.Fonctions.Fichier.ObtenirRepertoireData, FICHIER_MESSAGES), _Messages.ToArray)

    End Sub

    ''' <summary>
    ''' Fills the message-tab font controls from the selected message, or from the panel's mode font
    ''' when nothing is selected. Deletion is enabled only when a message is selected.
    ''' </summary>
    Private Sub LireDonneesMessages()

        Dim _PoliceCaracteres As PoliceCaracteres

        If cbMessages.SelectedIndex = -1 Then

            _PoliceCaracteres = FormMain.Panneau.PoliceCaracteresMode
            btMessagesSupprimer.Enabled = False

        Else

            Dim _Message As Panneau.Message = cbMessages.SelectedItem
            _PoliceCaracteres = _Message.PoliceCaracteres
            btMessagesSupprimer.Enabled = True

            ' The scrolling checkbox is set only from a selected message; with no selection it
            ' keeps its current state.
            chkMessageDefilant.Checked = _Message.Defilant

        End If


        ' As in LireDonnees, an unknown font name falls back to the first entry.
        If cbMessagesPoliceCaracteres.Items.Contains(_PoliceCaracteres.Nom) Then

            cbMessagesPoliceCaracteres.SelectedItem = _PoliceCaracteres.Nom

        Else

            cbMessagesPoliceCaracteres.SelectedIndex = 0

        End If

        ' The style bits are decoded the same way as for the mode tab, each with its own And test.
        If (_PoliceCaracteres.Style And FontStyle.Bold) = FontStyle.Bold Then

            btMessagesPoliceCaracteresGras.Tag = True

        Else

            btMessagesPoliceCaracteresGras.Tag = False

        End If
        AppliquerCouleurBouton(btMessagesPoliceCaracteresGras)

        If (_PoliceCaracteres.Style And FontStyle.Italic) = FontStyle.Italic Then

            btMessagesPoliceCaracteresItalique.Tag = True

        Else

            btMessagesPoliceCaracteresItalique.Tag = False

        End If
        AppliquerCouleurBouton(btMessagesPoliceCaracteresItalique)

        If (_PoliceCaracteres.Style And FontStyle.Underline) = FontStyle.Underline Then

            btMessagesPoliceCaracteresSouligne.Tag = True

        Else

            btMessagesPoliceCaracteresSouligne.Tag = False

        End If
        AppliquerCouleurBouton(btMessagesPoliceCaracteresSouligne)

        numMessagesPoliceCaracteresTaille.Value = _PoliceCaracteres.Taille

        cbMessagesCouleurPremierPlan.SelectedValue = _PoliceCaracteres.CouleurPremierPlanArgb

        cbMessagesCouleurArrierePlan.SelectedValue = _PoliceCaracteres.CouleurArrierePlanArgb

    End Sub

    ''' <summary>
    ''' Builds a new Message from the message tab. Its text is whatever is typed in the editable
    ''' cbMessages, not necessarily a stored item. Style is rebuilt from the Tags in the same way as
    ''' in EcrireDonnees.
    ''' </summary>
    Private Function EcrireDonneesMessages() As Panneau.Message

        Dim _Message As New Panneau.Message

        _Message.Texte = cbMessages.Text
        _Message.Defilant = chkMessageDefilant.Checked

        _Message.PoliceCaracteres.Nom = cbMessagesPoliceCaracteres.SelectedItem.ToString
        _Message.PoliceCaracteres.Style = FontStyle.Regular

        If btMessagesPoliceCaracteresGras.Tag IsNot Nothing AndAlso CBool(btMessagesPoliceCaracteresGras.Tag) = True Then _Message.PoliceCaracteres.Style = _Message.PoliceCaracteres.Style Or FontStyle.Bold

        If btMessagesPoliceCaracteresItalique.Tag IsNot Nothing AndAlso CBool(btMessagesPoliceCaracteresItalique.Tag) = True Then _Message.PoliceCaracteres.Style = _Message.PoliceCaracteres.Style Or FontStyle.Italic

        If btMessagesPoliceCaracteresSouligne.Tag IsNot Nothing AndAlso CBool(btMessagesPoliceCaracteresSouligne.Tag) = True Then _Message.PoliceCaracteres.Style = _Message.PoliceCaracteres.Style Or FontStyle.Underline

        _Message.PoliceCaracteres.Taille = numMessagesPoliceCaracteresTaille.Value

        _Message.PoliceCaracteres.CouleurPremierPlanArgb = cbMessagesCouleurPremierPlan.SelectedValue

        _Message.PoliceCaracteres.CouleurArrierePlanArgb = cbMessagesCouleurArrierePlan.SelectedValue

        Return _Message

    End Function

    ''' <summary>
    ''' Loads Images.xml into both _Images and lbImages in the same order, clearing both first, so
    ''' their indices match from the start.
    ''' </summary>
    Private Sub AfficherImages()

        Dim _Images() As Panneau.Image = Chronelec.Fonctions.SerialiserXml.Lire(Path.Combine(Chronelec.Fonctions.Fichier.ObtenirRepertoireData, FICHIER_IMAGES), GetType(Panneau.Image()))

        Me._Images.Clear()
        lbImages.Items.Clear()

        If _Images IsNot Nothing Then

            ' The local array shadows the field of the same name, so Me is needed here to reach
            ' the field.
            Me._Images.AddRange(_Images)
            lbImages.Items.AddRange(Me._Images.ToArray)

        End If

    End Sub

    ''' <summary>
    ''' Serializes the current list, in list order, to Images.xml. It is called after every add and
    ''' every delete.
    ''' </summary>
    Private Sub EnregistrerImages()

        Chronelec.Fonctions.SerialiserXml.Ecrire(Path.Combine(Chronelec.Fonctions.Fichier.ObtenirRepertoireData, FICHIER_IMAGES), _Images.ToArray)

    End Sub

#End Region

End Class
