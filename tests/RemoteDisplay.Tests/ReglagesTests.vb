Imports System.IO
Imports RemoteDisplay
Imports Syvivex.MyControls

Public Class ReglagesTests
    Inherits Programme

    ''' <summary>
    ''' Casts the list entry at Index to BoxItem.ImageItem so a test can read its Valeur label and
    ''' IndexImage; CType throws InvalidCastException if the entry is of another type.
    ''' </summary>
    Private Shared Function Item(F As FormMain, Index As Integer) As BoxItem.ImageItem
        Return CType(F.lbEcran.Items(Index), BoxItem.ImageItem)
    End Function

    <Fact>
    Public Sub R1_LesValeursParDefautPuisCellesDuFichier()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         ' With no callback, the assertions expect the defaults: the loopback
                         ' address shown as four three-digit groups, port 14000, and ten screen
                         ' entries.
                         Assert.Equal("127 . 000 . 000 . 001", F.cipAdresseIp.Text)
                         Assert.Equal(14000, F.numPort.Value)
                         Assert.Equal(10, F.lbEcran.Items.Count)
                         ' The last entry, index 9, is labelled "Screen 10" because the label is
                         ' one-based; IndexImage 1 goes with a screen that is not enabled, and the
                         ' later checks show 0 once it is enabled.
                         Assert.Equal("Screen 10, Channel 1", Item(F, 9).Valeur)
                         Assert.Equal(1, Item(F, 9).IndexImage)
                         ' The first form is closed before a second start with changed settings.
                         Fermer()

                         ' The callback sets parameter values that the assertions below expect to
                         ' see on the form: Activer(1) and Canaux(1) show up in entry 1 as "Écran
                         ' 2, Canal 3", and Langue "fr" turns the labels to French.
                         F = Demarrer(Sub(P)
                                          P.Port = 14500
                                          P.Activer(1) = True
                                          P.Canaux(1) = 3
                                          P.TexteAccueil = "Welcome"
                                          P.Langue = "fr"
                                          P.MesImagesDurees.MesImages(0).Image = "/images/vert.png"
                                      End Sub)
                         Assert.Equal(14500, F.numPort.Value)
                         Assert.Equal("Écran 2, Canal 3", Item(F, 1).Valeur)
                         Assert.Equal(0, Item(F, 1).IndexImage)
                         Assert.Equal("Welcome", F.txtTexteAccueil.Text)
                         ' The file of image entry 0 is the one shown in txtSelectionnerImage at
                         ' start.
                         Assert.Equal("/images/vert.png", F.txtSelectionnerImage.Text)
                         Assert.Equal("Outils", F.tsmiOutils.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub R2_ChaqueEcranGardeSesValeursEtSonItemSuit()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         ' Selecting entry 1 makes the detail controls edit screen 2; each change
                         ' is written back at once, so the item's icon and label update before any
                         ' other screen is selected.
                         F.lbEcran.SelectedIndex = 1
                         F.chkActiverEcran.Checked = True
                         Assert.Equal(0, Item(F, 1).IndexImage)
                         F.cbNumeroCanal.SelectedValue = 4
                         Assert.Equal("Screen 2, Channel 4", Item(F, 1).Valeur)
                         F.numMargeGauche.Value = 10
                         ' Switching to screen 1 shows its untouched values (unchecked, channel
                         ' 1), and switching back restores screen 2's values, margin included, so
                         ' the controls hold no state of their own between screens.
                         F.lbEcran.SelectedIndex = 0
                         Assert.False(F.chkActiverEcran.Checked)
                         Assert.Equal(1, F.cbNumeroCanal.SelectedValue)
                         F.lbEcran.SelectedIndex = 1
                         Assert.True(F.chkActiverEcran.Checked)
                         Assert.Equal(4, F.cbNumeroCanal.SelectedValue)
                         Assert.Equal(10, F.numMargeGauche.Value)
                     End Sub)
    End Sub

    <Fact>
    Public Sub R3_ChaqueImageGardeSonFichierEtSaDuree()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         F.TabControl1.SelectedTab = F.tpOptions
                         ' The combo's SelectedValue is the enum value cast to Integer, not the
                         ' enum itself.
                         F.cbSelectionnerImage.SelectedValue = CInt(ImagesDurees.EnumImageDuree.DrapeauJaune)
                         F.txtSelectionnerImage.Text = "/images/jaune.png"
                         F.numDureeAffichage.Value = 7
                         ' The welcome image has no display duration, so the duration box is
                         ' hidden and its file field starts empty.
                         F.cbSelectionnerImage.SelectedValue = CInt(ImagesDurees.EnumImageDuree.ImageAccueil)
                         Assert.False(F.numDureeAffichage.Visible)
                         Assert.Equal("", F.txtSelectionnerImage.Text)
                         ' Returning to the yellow flag reloads the file and the duration of 7 set
                         ' above.
                         F.cbSelectionnerImage.SelectedValue = CInt(ImagesDurees.EnumImageDuree.DrapeauJaune)
                         Assert.True(F.numDureeAffichage.Visible)
                         Assert.Equal("/images/jaune.png", F.txtSelectionnerImage.Text)
                         Assert.Equal(7, F.numDureeAffichage.Value)
                         ' The delete button clears only the file of the image currently selected.
                         F.btSelectionImageSupprimer.PerformClick()
                         Assert.Equal("", F.txtSelectionnerImage.Text)
                     End Sub)
    End Sub

    <Fact>
    Public Sub R4_TexteDAccueilEtRepertoireDesImages()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         F.TabControl1.SelectedTab = F.tpOptions
                         F.txtTexteAccueil.Text = "Welcome to the track"
                         Assert.NotEqual("", F.txtRepertoireImages.Text)
                         ' The images directory is filled by default and this button empties it.
                         F.RepertoireImagesSupprimer.PerformClick()
                         Assert.Equal("", F.txtRepertoireImages.Text)
                         ' Apply writes the settings, so Parametres.Lire returns the welcome text
                         ' and the emptied directory.
                         F.btAppliquer.PerformClick()
                         Dim P As Parametres = Parametres.Lire()
                         Assert.Equal("Welcome to the track", P.TexteAccueil)
                         Assert.Equal("", P.RepertoireImages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub R5_LaLangueChoisieChangeLesTextesEtEstEnregistree()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         ' Screen 3's channel and the chosen image are set before the language
                         ' change, so the test can check that the switch keeps them.
                         F.lbEcran.SelectedIndex = 2
                         F.cbNumeroCanal.SelectedValue = 4
                         F.cbSelectionnerImage.SelectedValue = CInt(ImagesDurees.EnumImageDuree.ImageAccueil)
                         ' The language menu lists English then French, tagged "en" and "fr", each
                         ' with an image.
                         Dim Langues As List(Of ToolStripItem) = F.tsmiLangue.DropDownItems.Cast(Of ToolStripItem).ToList
                         Assert.Equal({"en", "fr"}, Langues.Select(Function(L) CStr(L.Tag)))
                         Assert.Equal({"English", "Français"}, Langues.Select(Function(L) L.Text))
                         Assert.True(Langues.All(Function(L) L.Image IsNot Nothing))
                         ' Clicking the French entry retranslates the menu, the Apply button and
                         ' the list labels, and keeps the selected image.
                         Langues(1).PerformClick()
                         Assert.Equal("Outils", F.tsmiOutils.Text)
                         Assert.Equal("Appliquer", F.btAppliquer.Text)
                         Assert.Equal("Écran 1, Canal 1", Item(F, 0).Valeur)
                         Assert.Equal(CInt(ImagesDurees.EnumImageDuree.ImageAccueil), F.cbSelectionnerImage.SelectedValue)
                         ' Leaving screen 3 and coming back shows that channel 4 is still stored
                         ' for it, not just displayed.
                         F.lbEcran.SelectedIndex = 0
                         F.lbEcran.SelectedIndex = 2
                         Assert.Equal(4, F.cbNumeroCanal.SelectedValue)
                         Fermer()
                         ' After closing, the language and screen 3's channel are both found in
                         ' the saved settings.
                         Assert.Equal("fr", Parametres.Lire().Langue)
                         Assert.Equal(4, Parametres.Lire().Canaux(2))
                     End Sub)
    End Sub

    <Fact>
    Public Sub R6_AppliquerOuvreLesEcransQuiExistentEtSignaleLesAutres()
        SurInterface(Sub()
                         ' Screens 1 and 3 are enabled. The assertions expect only one monitor, so
                         ' screen 1 opens on channel 2 with its margins, while screen 3, which has
                         ' no display, is reported.
                         Dim F As FormMain = Demarrer(Sub(P)
                                                          P.Port = 14123
                                                          P.Activer(0) = True
                                                          P.Canaux(0) = 2
                                                          P.Marges(0) = New Padding(10, 20, 30, 40)
                                                          P.Activer(2) = True
                                                      End Sub)
                         Dim Titre As String = Nothing
                         ' The callback receives the dialog, records its caption and dismisses it
                         ' with OK so the Apply click can return.
                         Repondre(Sub(Message)
                                      Titre = Message.Text
                                      Message.DialogResult = DialogResult.OK
                                  End Sub)
                         F.btAppliquer.PerformClick()
                         Assert.Equal("Error", Titre)
                         Dim Ecrans As List(Of FormTV) = Application.OpenForms.OfType(Of FormTV).ToList
                         Assert.Single(Ecrans)
                         Assert.True(Ecrans(0).Visible)
                         Assert.Equal(2, Ecrans(0).NumeroCanal)
                         Dim Zone As Rectangle = Screen.AllScreens(0).Bounds
                         ' Margins are left 10, top 20, right 30, bottom 40, so the form starts at
                         ' (10, 20) and loses 10+30=40 in width and 20+40=60 in height; on a
                         ' 1920×1080 display the bounds are (10, 20, 1880, 1020).
                         Assert.Equal(New Rectangle(10, 20, Zone.Width - 40, Zone.Height - 60), Ecrans(0).Bounds)
                         ' Screen 3 stays enabled in the saved settings even though it could not
                         ' be opened.
                         Assert.True(Parametres.Lire().Activer(2))

                         ' Disabling both screens and applying again disposes the TV form that was
                         ' open.
                         F.lbEcran.SelectedIndex = 0
                         F.chkActiverEcran.Checked = False
                         F.lbEcran.SelectedIndex = 2
                         F.chkActiverEcran.Checked = False
                         F.btAppliquer.PerformClick()
                         Assert.True(Ecrans(0).IsDisposed)
                     End Sub)
    End Sub

    <Fact>
    Public Sub R9_FermerDemandeConfirmation()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer(Sub(P)
                                                          P.Port = 14123
                                                          P.Activer(0) = True
                                                      End Sub)
                         F.btAppliquer.PerformClick()
                         Dim Ecran As FormTV = Application.OpenForms.OfType(Of FormTV).Single
                         ' Answering No to the close question leaves the main form visible.
                         Repondre(Sub(Question) Question.DialogResult = DialogResult.No)
                         F.Close()
                         Pomper(100)
                         Assert.True(F.Visible)
                         ' The port is changed without applying. After Yes, the form and the TV
                         ' form are disposed and the new port is found in the settings, so closing
                         ' saves the pending change.
                         F.numPort.Value = 14124
                         Repondre(Sub(Question) Question.DialogResult = DialogResult.Yes)
                         F.Close()
                         Pomper(100)
                         Assert.True(F.IsDisposed)
                         Assert.True(Ecran.IsDisposed)
                         Assert.Equal(14124, Parametres.Lire().Port)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LesTableauxDUnAutreNombreDeCanauxSontRedimensionnesEtLesEntreesManquantesAjoutees()
        SurInterface(Sub()
                         ' The file holds entries for only two screens, an empty Marges, one image
                         ' and an empty grid list.
                         File.WriteAllText(Path.Combine(RepertoireData, "Settings.xml"),
                             "<?xml version=""1.0""?><Parametres><AdresseIP>127.0.0.2</AdresseIP><Port>15000</Port><Langue>en</Langue>" &
                             "<Activer><boolean>true</boolean><boolean>false</boolean></Activer><Canaux><int>5</int><int>6</int></Canaux>" &
                             "<Marges /><MesImagesDurees><MesImages><ImageDuree><Image>a.png</Image><Valeur>3</Valeur></ImageDuree></MesImages></MesImagesDurees>" &
                             "<MesElementsGrille><ListeElementsGrille /></MesElementsGrille></Parametres>")
                         ' Reading pads each per-screen array to ten, with zeros for the missing
                         ' channels. It fills the images to 8 while keeping the first value 3, and
                         ' fills the grid to 31 entries.
                         Dim P As Parametres = Parametres.Lire()
                         Assert.Equal(15000, P.Port)
                         Assert.Equal(10, P.Activer.Length)
                         Assert.Equal({5, 6, 0, 0, 0, 0, 0, 0, 0, 0}, P.Canaux)
                         Assert.Equal(10, P.Marges.Length)
                         Assert.Equal(8, P.MesImagesDurees.MesImages.Count)
                         Assert.Equal(3, P.MesImagesDurees.MesImages(0).Valeur)
                         Assert.Equal(31, P.MesElementsGrille.ListeElementsGrille.Count)
                     End Sub)
    End Sub
End Class
