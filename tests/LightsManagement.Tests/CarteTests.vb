Imports System.IO
Imports System.Reflection
Imports LightsManagement

''' <summary>
''' Each test that shows a window runs its body inside SurInterface, so every form lives on the one
''' STA thread of Ecran. The tests that only read Settings.xml or fill a Feux list run directly on
''' the test thread.
''' </summary>
Public Class CarteTests
    Inherits Programme

    ''' <summary>Answers the prompts that open one after the other with these texts; Nothing presses Cancel.</summary>
    Private Shared Sub Saisir(ParamArray Textes() As String)
        ' An empty list ends the recursion, so one answer is registered for each text and no more.
        If Textes.Length = 0 Then Return
        ' The answer for the next prompt is registered inside this one, while the current prompt
        ' is still open. Repondre snapshots the visible forms when it is called, so the prompt
        ' being answered is left out and only a new prompt takes the next text. This holds even
        ' when OK reopens a prompt at once because the value was refused.
        Repondre(Sub(Invite)
                     Saisir(Textes.Skip(1).ToArray)
                     ' Setting DialogResult on a modal form closes it with that result, so a
                     ' Nothing entry behaves like the Cancel button.
                     If Textes(0) Is Nothing Then
                         Invite.DialogResult = DialogResult.Cancel
                     Else
                         ' The first TextBox found anywhere in the prompt's control tree gets the
                         ' text. The OK button is found by its caption.
                         Controles(Invite).OfType(Of TextBox).First.Text = Textes(0)
                         Controles(Invite).OfType(Of Button).First(Function(B) B.Text = "OK").PerformClick()
                     End If
                 End Sub)
    End Sub

    ''' <summary>Opens the light's context menu as a right click does, and clicks the item.</summary>
    Private Shared Sub Menu(F As FormMain, Feu As ControleFeu, Choix As ToolStripMenuItem)
        ' (5, 5) lies inside the light, so the menu opens over it.
        Dim Point As Point = Feu.PointToScreen(New Point(5, 5))
        ' &H7B is WM_CONTEXTMENU. Its lParam carries the screen point, Y in the high 16 bits and X
        ' in the low 16, so screen point (120, 300) gives 300 * 65536 + 120 = 19660920.
        Dim ClicDroit As Message = Message.Create(Feu.Handle, &H7B, Feu.Handle, New IntPtr(Point.Y << 16 Or Point.X))
        ' WndProc is protected, so it is called by reflection. Control's handling of
        ' WM_CONTEXTMENU opens the ContextMenuStrip at the given point, as a real right click
        ' would.
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feu, {ClicDroit})
        ' Letting the messages pass gives the menu time to open before its item is clicked.
        Pomper(50)
        ' A prompt or question opened by the item blocks inside PerformClick. The Repondre timers
        ' registered beforehand answer it from within that modal loop.
        Choix.PerformClick()
        F.cmsMenu.Close()
        Pomper(50)
    End Sub

    ''' <summary>
    ''' Calls the protected OnMouseDown, OnMouseMove or OnMouseUp by name with a left button press.
    ''' X and Y are relative to the control, as in a real mouse event.
    ''' </summary>
    Private Shared Sub Souris(Controle As Control, Evenement As String, X As Integer, Y As Integer)
        GetType(Control).GetMethod(Evenement, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Controle, {New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0)})
    End Sub

    <Fact>
    Public Sub L2_AjouterDesFeuxPrendLePremierNumeroEtLaPremierePlaceLibres()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         F.tsmiAjouterFeuPiste.PerformClick()
                         F.tsmiAjouterFeuPiste.PerformClick()
                         F.tsmiAjouterFeuStand.PerformClick()
                         ' Numbers are given in order from 1. Places cascade 10 pixels apart from
                         ' (50, 50).
                         Assert.Equal({1, 2, 3}, F.ControlesFeux.Select(Function(C) CInt(C.Numero)))
                         Assert.Equal({New Point(50, 50), New Point(60, 60), New Point(70, 70)}, F.ControlesFeux.Select(Function(C) C.Location))
                         Dim Stand As ControleFeu = F.ControlesFeux(2)
                         Assert.True(Stand.Stand)
                         ' A stand light gets a WhiteSmoke background and shows red but not fixed
                         ' yellow; a track light does the reverse.
                         Assert.Equal(Color.WhiteSmoke, Stand.CouleurFondFeu)
                         Assert.True(Stand.AfficherFeuRouge)
                         Assert.False(Stand.AfficherFeuJauneFixe)
                         Assert.False(F.ControlesFeux(0).AfficherFeuRouge)
                         Assert.True(F.ControlesFeux(0).AfficherFeuJauneFixe)
                         ' The free number comes from the map: No. 2 renumbered 25, No. 3 deleted.
                         F.ControlesFeux(1).Numero = 25
                         ' The answer is registered before Menu, because the delete question is
                         ' modal and Menu only returns once it is closed.
                         Repondre(Sub(Question) Question.DialogResult = DialogResult.Yes)
                         Menu(F, Stand, F.tsmiSupprimer)
                         F.tsmiAjouterFeuPiste.PerformClick()
                         ' With 1 and 25 taken and 3 deleted, 2 is the lowest free number. The new
                         ' light takes it and is listed last.
                         Assert.Equal({1, 25, 2}, F.ControlesFeux.Select(Function(C) CInt(C.Numero)))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LesBoutonsReglesAvantQueLaFenetreSAfficheGardentLeursDeuxRangees()
        SurInterface(Sub()
                         Using Hote As New Form
                             Dim Feu As New ControleFeu
                             Hote.Controls.Add(Feu)
                             ' The button is hidden before the host is first shown and laid out.
                             Feu.AfficherFeuBleu = False
                             Hote.Show()
                             ' 42 pixels is the height the test expects for the panel's two rows
                             ' of choice buttons.
                             Assert.Equal(42, Feu.flpChoixFeu.Height)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub LeNumeroEtLaPlaceLibresSautentCeuxQuiSontPris()
        ' No window is needed, so the test runs without SurInterface.
        Dim Feux As New Feux
        For Each Numero As Byte In {1, 2, 4}
            Feux.ListeFeux.Add(New Feu With {.Numero = Numero, .Coordonnees = New Point(52, 48)})
        Next
        ' With 1, 2 and 4 taken, 3 is the first free number.
        Assert.Equal(3, Feux.ObtenirNumeroDisponible)
        ' A light at (52, 48), 2 pixels off (50, 50) on each axis, is enough to make (50, 50)
        ' taken, so the next place in the cascade, (60, 60), is given.
        Assert.Equal(New Point(60, 60), Feux.ObtenirCoordonneeDisponible)
        Feux.ListeFeux.Add(New Feu With {.Numero = 3, .Coordonnees = New Point(65, 55)})
        ' (65, 55) is 5 pixels off (60, 60), which now counts as taken too, so (70, 70) follows.
        Assert.Equal(New Point(70, 70), Feux.ObtenirCoordonneeDisponible)
    End Sub

    <Fact>
    Public Sub L3_LeMenuDuFeuChangeNumeroGroupeTexteGenreEtLeSupprime()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         F.tsmiAjouterFeuPiste.PerformClick()
                         Dim Feu As ControleFeu = F.ControlesFeux(0)
                         ' A wrong value asks again; the third answer is kept.
                         Saisir("abc", "95", "12")
                         Menu(F, Feu, F.tsmiModifierNumero)
                         Assert.Equal(12, Feu.Numero)
                         Saisir("")
                         Menu(F, Feu, F.tsmiModifierGroupe)
                         ' An empty answer leaves the group at 0.
                         Assert.Equal(0, Feu.Groupe)
                         ' If a second prompt opens after "0", the Nothing entry cancels it. An
                         ' answer that no window takes stays as a timer until AnnulerReponses
                         ' drops it.
                         Saisir("0", Nothing)
                         Menu(F, Feu, F.tsmiModifierGroupe)
                         Assert.Equal(0, Feu.Groupe)
                         Saisir("3")
                         Menu(F, Feu, F.tsmiModifierGroupe)
                         ' The default text is the number and the group, with two spaces before
                         ' the bar and one after the group.
                         Assert.Equal("No. 12  | Group 3 ", Feu.Texte)
                         Saisir("Pit exit")
                         Menu(F, Feu, F.tsmiModifierTexte)
                         Assert.Equal("Pit exit", Feu.Texte)
                         Menu(F, Feu, F.tsmiFeuStand)
                         Assert.True(Feu.Stand)
                         Assert.Equal(Color.WhiteSmoke, Feu.CouleurFondFeu)
                         Assert.True(Feu.AfficherFeuRouge)
                         ' Answering No keeps the light; only Yes removes it from the list and
                         ' from the form's controls.
                         Repondre(Sub(Question) Question.DialogResult = DialogResult.No)
                         Menu(F, Feu, F.tsmiSupprimer)
                         Assert.Single(F.ControlesFeux)
                         Repondre(Sub(Question) Question.DialogResult = DialogResult.Yes)
                         Menu(F, Feu, F.tsmiSupprimer)
                         Assert.Empty(F.ControlesFeux)
                         Assert.False(F.Controls.Contains(Feu))
                     End Sub)
    End Sub

    <Fact>
    Public Sub L4_UnFeuSeDeplaceParSonEtiquette()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         F.tsmiAjouterFeuPiste.PerformClick()
                         Dim Feu As ControleFeu = F.ControlesFeux(0)
                         ' The first light added sits at (50, 50).
                         Souris(Feu.lblTexte, "OnMouseDown", 40, 5)
                         ' The press at (40, 5) followed by a move to (140, 55) is a travel of
                         ' (100, 50). The light therefore moves to (150, 100), one pixel more
                         ' where the label's border counts.
                         Souris(Feu.lblTexte, "OnMouseMove", 140, 55)
                         Souris(Feu.lblTexte, "OnMouseUp", 140, 55)
                         ' Moved by the mouse's travel, give or take the label's border.
                         Dim Arrivee As Point = Feu.Location
                         Assert.InRange(Arrivee.X, 150, 151)
                         Assert.InRange(Arrivee.Y, 100, 101)
                         ' After the button is released, moving the mouse no longer drags the
                         ' light.
                         Souris(Feu.lblTexte, "OnMouseMove", 300, 300)
                         Assert.Equal(Arrivee, Feu.Location)
                         ' It stays inside the window.
                         Souris(Feu.lblTexte, "OnMouseDown", 40, 5)
                         ' A travel of (-540, -505) would put the light far above and left of the
                         ' window. Its position is clamped to x 0 and y 25.
                         Souris(Feu.lblTexte, "OnMouseMove", -500, -500)
                         Assert.Equal(New Point(0, 25), Feu.Location)
                     End Sub)
    End Sub

    <Fact>
    Public Sub L14_LesOptionsSontAppliqueesEtLesBornesInverseesEchangees()
        SurInterface(Sub()
                         ' A real 30 by 30 PNG file is written so that the background image can be
                         ' loaded from disk.
                         Dim Fond As String = Path.Combine(Path.GetTempPath(), "fond.png")
                         Using Image As New Bitmap(30, 30)
                             Image.Save(Fond, Imaging.ImageFormat.Png)
                         End Using
                         Dim F As FormMain = Demarrer()
                         F.tsmiAjouterFeuPiste.PerformClick()
                         ' The first Options dialog is cancelled, so NombreEnvoiMax keeps its
                         ' default of 2.
                         Repondre(Sub(Dialogue) CType(Dialogue, FormOptions).btAnnuler.PerformClick())
                         F.tsmiOptions.PerformClick()
                         Assert.Equal(2, F.Parametres.NombreEnvoiMax)
                         Repondre(Sub(Dialogue)
                                      With CType(Dialogue, FormOptions)
                                          .txtImageFond.Text = Fond
                                          .cbModeImage.SelectedValue = CInt(PictureBoxSizeMode.Zoom)
                                          .numNombreEnvoiMax.Value = 4
                                          .cbFeu.SelectedValue = 1
                                          ' This change, made through the kind chosen in cbFeu and
                                          ' the list lbFeu, must reach the light already on the
                                          ' map. Its red, off when the light was added, is checked
                                          ' at the end.
                                          .lbFeu.SetItemChecked(4, True)
                                          .cbNombreFeuxDepart.SelectedValue = 10
                                          ' In dgvNumeroFeux, cells 0 to 4 of row r map to
                                          ' NumeroFeuxDepart index r * 5 + cell, and cell 5 maps
                                          ' to NumeroFeuxDepartCommandeGenerale index r. So row 1,
                                          ' cell 2 is index 7, and row 1, cell 5 is general index
                                          ' 1.
                                          .dgvNumeroFeux.Rows(1).Cells(2).Value = 33
                                          .dgvNumeroFeux.Rows(1).Cells(5).Value = 97
                                          ' Typed over a saved number: letters, negatives and numbers over 255 become 0.
                                          For Each Saisie In {({0, 1, "-3"}), ({1, 3, "abc"}), ({0, 5, "300"})}
                                              ' The cell is set to 7 first, so a 0 after the edit
                                              ' proves the typed text replaced a saved number.
                                              ' Here (0, 1) is index 1, (1, 3) is index 8 and (0,
                                              ' 5) is general index 0.
                                              .dgvNumeroFeux.Rows(Saisie(0)).Cells(Saisie(1)).Value = CByte(7)
                                              .dgvNumeroFeux.CurrentCell = .dgvNumeroFeux.Rows(Saisie(0)).Cells(Saisie(1))
                                              .dgvNumeroFeux.BeginEdit(True)
                                              .dgvNumeroFeux.EditingControl.Text = Saisie(2)
                                              .dgvNumeroFeux.EndEdit()
                                          Next
                                          .numTempoMin.Value = 4
                                          ' Min 4 and max 2 are inverted; they are saved swapped
                                          ' as 2 and 4.
                                          .numTempoMax.Value = 2
                                          .btOK.PerformClick()
                                      End With
                                  End Sub)
                         F.tsmiOptions.PerformClick()
                         With F.Parametres
                             Assert.Equal(2, .TempoMinFeuxDepart)
                             Assert.Equal(4, .TempoMaxFeuxDepart)
                             Assert.Equal(10, .NombreFeuxDepart)
                             ' Only index 7 keeps a value. Each typed entry became 0, and the
                             ' other cells were never set.
                             Assert.Equal({0, 0, 0, 0, 0, 0, 0, 33, 0, 0}, .NumeroFeuxDepart.Select(Function(N) CInt(N)))
                             Assert.Equal({0, 97}, .NumeroFeuxDepartCommandeGenerale.Select(Function(N) CInt(N)))
                         End With
                         ' The new maximum reaches the sending object FeuxEnvoi, not only the
                         ' settings.
                         Assert.Equal(4, F.FeuxEnvoi.NombreEnvoiMax)
                         Assert.NotNull(F.pbImageFond.Image)
                         Assert.Equal(PictureBoxSizeMode.Zoom, F.pbImageFond.SizeMode)
                         Assert.True(F.ControlesFeux(0).AfficherFeuRouge)
                     End Sub)
    End Sub

    <Fact>
    Public Sub L15_LeFrancaisChangeLesTextesOuvertsEtEstEnregistre()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         ' The panel command window is opened first, so its title is checked as it
                         ' changes while open.
                         F.tsmiCommandePanneauAffichage.PerformClick()
                         Dim Langues As List(Of ToolStripItem) = F.tsmiLangue.DropDownItems.Cast(Of ToolStripItem).ToList
                         Assert.Equal({"English", "Français"}, Langues.Select(Function(L) L.Text))
                         ' Each language item carries an image.
                         Assert.True(Langues.All(Function(L) L.Image IsNot Nothing))
                         Langues(1).PerformClick()
                         Assert.Equal("Outils", F.tsmiOutils.Text)
                         Assert.Equal("Général", F.ControleFeuGeneral.Texte)
                         Assert.Equal("Commandes du panneau d'affichage", F.frmPanneauCommande.Text)
                         ' The language is read back from Settings.xml on disk, which shows it was
                         ' saved when chosen.
                         Assert.Equal("fr", Parametres.Lire().Langue)
                     End Sub)
    End Sub

    <Fact>
    Public Sub L16_LaFermetureEnregistreEtLeDemarrageSuivantRetrouveTout()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         F.tsmiAjouterFeuPiste.PerformClick()
                         F.tsmiAjouterFeuStand.PerformClick()
                         F.ControlesFeux(0).Groupe = 5
                         F.ControlesFeux(1).TextePerso = "Pit"
                         F.ControlesFeux(1).Location = New Point(300, 200)
                         F.ControleFeuGeneral.Location = New Point(500, 100)
                         F.Parametres.NombreEnvoiMax = 6
                         F.Parametres.ModemRadio.PortDistant = 10007
                         F.Panneau.Dimension = New Rectangle(1, 2, 200, 50)
                         F.tsmiApercuPanneauAffichage.PerformClick()
                         F.frmPanneauEcranApercu.Location = New Point(300, 650)
                         ' Closing saves the map, the settings and the window positions. The next
                         ' Demarrer must restore each value set above.
                         Fermer()
                         F = Demarrer()
                         Assert.Equal(New Point(300, 650), F.frmPanneauEcranApercu.Location)
                         Assert.Equal({1, 2}, F.ControlesFeux.Select(Function(C) CInt(C.Numero)))
                         Assert.Equal(5, F.ControlesFeux(0).Groupe)
                         Assert.Equal({False, True}, F.ControlesFeux.Select(Function(C) C.Stand))
                         Assert.Equal("Pit", F.ControlesFeux(1).Texte)
                         Assert.Equal(New Point(300, 200), F.ControlesFeux(1).Location)
                         Assert.Equal(New Point(500, 100), F.ControleFeuGeneral.Location)
                         Assert.Equal(6, F.FeuxEnvoi.NombreEnvoiMax)
                         Assert.Equal(10007, F.Parametres.ModemRadio.PortDistant)
                         Assert.Equal(New Rectangle(1, 2, 200, 50), F.Panneau.Dimension)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnTableauDeConfigurationPlusCourtEstRallongeAOnzeEntrees()
        ' The file has 10 booleans for the general light and 2 for track lights, fewer than the 11
        ' the program uses.
        File.WriteAllText(Path.Combine(RepertoireData, "Settings.xml"),
            "<?xml version=""1.0""?><Parametres><ConfigurationFeuGeneral>" & String.Concat(Enumerable.Repeat("<boolean>true</boolean>", 10)) &
            "</ConfigurationFeuGeneral><ConfigurationFeuxPiste><boolean>true</boolean><boolean>true</boolean></ConfigurationFeuxPiste></Parametres>")
        Dim P As Parametres = Parametres.Lire()
        Assert.Equal(11, P.ConfigurationFeuxPiste.Length)
        ' The two saved values are kept, and the added entries are False.
        Assert.Equal({True, True, False}, P.ConfigurationFeuxPiste.Take(3))
        Assert.Equal(11, P.ConfigurationFeuGeneral.Length)
    End Sub

    <Fact>
    Public Sub L17_UneErreurQueRienNAttrapeVaDansLaTrace()
        SurInterface(Sub()
                         Demarrer()
                         ' What the message loop does with an exception that no handler caught.
                         Application.OnThreadException(New InvalidOperationException("Nobody catches this"))
                         Assert.Contains("Nobody catches this", File.ReadAllText(Path.Combine(RepertoireData, "Trace.log")))
                     End Sub)
    End Sub
End Class
