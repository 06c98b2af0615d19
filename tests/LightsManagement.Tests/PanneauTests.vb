Imports System.IO
Imports System.Reflection
Imports LightsManagement

''' <summary>
''' Drives the display panel through FormMain's menus and the commands window as a user would.
''' Results are checked through the panel's private text field, the pixels of its bitmap and the XML
''' files under RepertoireData.
''' </summary>
Public Class PanneauTests
    Inherits Programme

    ''' <summary>The mode text the panel draws.</summary>
    Private Shared Function Texte(P As Panneau) As String
        ' Reads the private field _Texte by reflection. If that field is renamed, GetField yields
        ' Nothing and this line throws NullReferenceException.
        Return CStr(GetType(Panneau).GetField("_Texte", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(P))
    End Function

    ''' <summary>How many pixels of the panel's bitmap have that colour inside Zone.</summary>
    Private Shared Function Pixels(P As Panneau, Couleur As Color, Zone As Rectangle) As Integer
        Using Image As Bitmap = P.ImageGraphic
            Dim Nombre As Integer = 0
            ' Right and Bottom are exclusive, hence the -1. Both are clamped to the bitmap so a
            ' zone running past the image doesn't throw: a zone 0,0,400,20 on a 320-wide bitmap
            ' scans X 0 to 319.
            For X As Integer = Zone.Left To Math.Min(Zone.Right, Image.Width) - 1
                For Y As Integer = Zone.Top To Math.Min(Zone.Bottom, Image.Height) - 1
                    ' Compares ARGB integers because a Color read with GetPixel never equals a
                    ' named Color such as Color.Yellow, even when the channels match.
                    If Image.GetPixel(X, Y).ToArgb = Couleur.ToArgb Then Nombre += 1
                Next
            Next
            Return Nombre
        End Using
    End Function

    ''' <summary>
    ''' Opens the panel settings dialog from the menu and fills it in. Y is always 40 and height 80,
    ''' so only the enable flag, X and width vary between calls.
    ''' </summary>
    Private Shared Sub ReglerPanneau(F As FormMain, Activer As Boolean, X As Integer, Largeur As Integer)
        ' The answer must be registered before the menu click that opens the dialog; btOK then
        ' applies the values.
        Repondre(Sub(Dialogue)
                     With CType(Dialogue, FormPanneau)
                         .chkActiverPanneau.Checked = Activer
                         .numX.Value = X
                         .numY.Value = 40
                         .numLargeur.Value = Largeur
                         .numHauteur.Value = 80
                         .cbEcran.SelectedValue = 1
                         .chkAfficherFeuGeneral.Checked = True
                         .btOK.PerformClick()
                     End With
                 End Sub)
        F.tsmiPanneauAffichage.PerformClick()
        Pomper(100)
    End Sub

    Private Shared Function Commandes(F As FormMain) As FormPanneauCommandes
        F.tsmiCommandePanneauAffichage.PerformClick()
        ' The click shows the commands window, but it may not be visible yet. The wait covers both
        ' the reference and Visible before the window is handed back.
        Attendre(Function() F.frmPanneauCommande IsNot Nothing AndAlso F.frmPanneauCommande.Visible)
        Return F.frmPanneauCommande
    End Function

    <Fact>
    Public Sub L9_LeDialogueOuvreDeplaceEtFermeLePanneauEtLApercuSeDetache()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         Assert.Null(F.frmPanneauEcran)
                         ' Enabling at X 100 with width 320 gives a borderless window at (100,
                         ' 40). Its client area and the panel bitmap are both 320 × 80, and the
                         ' window becomes the panel's first drawing target.
                         ReglerPanneau(F, True, 100, 320)
                         Assert.True(F.frmPanneauEcran.Visible)
                         Assert.Equal(FormBorderStyle.None, F.frmPanneauEcran.FormBorderStyle)
                         Assert.Equal(New Point(100, 40), F.frmPanneauEcran.Location)
                         Assert.Equal(New Size(320, 80), F.frmPanneauEcran.ClientSize)
                         Assert.Equal(New Size(320, 80), F.Panneau.ImageGraphic.Size)
                         Assert.Same(F.frmPanneauEcran, F.Panneau.ControleDessin1)
                         ReglerPanneau(F, True, 200, 240)
                         Assert.Equal(New Point(200, 40), F.frmPanneauEcran.Location)
                         Assert.Equal(New Size(240, 80), F.frmPanneauEcran.ClientSize)

                         ' The preview is a separate tool window registered as the panel's second
                         ' drawing target, independent of the screen window.
                         F.tsmiApercuPanneauAffichage.PerformClick()
                         Dim Apercu As FormPanneauEcran = F.frmPanneauEcranApercu
                         Assert.True(Apercu.Visible)
                         Assert.Equal(FormBorderStyle.FixedToolWindow, Apercu.FormBorderStyle)
                         Assert.Same(Apercu, F.Panneau.ControleDessin2)
                         ' Closing the preview by itself must clear ControleDessin2 and uncheck
                         ' the menu item, so the menu and the panel agree that no preview is open.
                         Apercu.Close()
                         Pomper(100)
                         Assert.Null(F.Panneau.ControleDessin2)
                         Assert.False(F.tsmiApercuPanneauAffichage.Checked)

                         ' Disabling in the dialog sets frmPanneauEcran back to Nothing, the same
                         ' state as before the first setting.
                         ReglerPanneau(F, False, 200, 240)
                         Assert.Null(F.frmPanneauEcran)
                     End Sub)
    End Sub

    <Fact>
    Public Sub L10_LesModesHeureTempsEcouleTempsRestantEtCompteTour()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         Dim P As Panneau = F.Panneau
                         ' Before any command, the panel shows a clock time in hh:mm:ss.
                         Assert.Matches("^\d\d:\d\d:\d\d$", Texte(P))
                         Dim Fenetre As FormPanneauCommandes = Commandes(F)
                         With Fenetre
                             ' Mode 1 starts from the time entered and counts upward: 01:02:03
                             ' shows at once and 01:02:04 within two seconds.
                             .cbMode.SelectedValue = 1
                             Assert.True(.tsModeTemps.Visible)
                             .tsModeTemps.Value = New TimeSpan(1, 2, 3)
                             .cbModeCouleurPremierPlan.SelectedValue = Color.Yellow.ToArgb
                             .cbModeCouleurArrierePlan.SelectedValue = Color.Blue.ToArgb
                             .numModePoliceCaracteresTaille.Value = 30
                             .btModeAppliquer.PerformClick()
                             Assert.Equal("01:02:03", Texte(P))
                             Assert.True(Attendre(Function() Texte(P) = "01:02:04", 2000))
                             ' Over twenty yellow pixels means the digits were drawn in the
                             ' foreground colour. Over a thousand blue ones means the mode area's
                             ' background was filled.
                             Assert.True(Pixels(P, Color.Yellow, P.EmplacementMode) > 20)
                             Assert.True(Pixels(P, Color.Blue, P.EmplacementMode) > 1000)
                             Assert.Equal(30, P.PoliceCaracteresMode.Taille)

                             ' The remaining time counts down and stops at zero.
                             .cbMode.SelectedValue = 2
                             ' Starting one second from zero, the count must reach 00:00:00 within
                             ' three seconds and still read that 1.2 s later, so it never goes
                             ' below zero.
                             .tsModeTemps.Value = TimeSpan.FromSeconds(1)
                             .btModeAppliquer.PerformClick()
                             Assert.Equal("00:00:01", Texte(P))
                             Assert.True(Attendre(Function() Texte(P) = "00:00:00", 3000))
                             Pomper(1200)
                             Assert.Equal("00:00:00", Texte(P))

                             .cbMode.SelectedValue = 3
                             .numModeCompteTour.Value = 12
                             .btModeAppliquer.PerformClick()
                             Assert.Equal("12", Texte(P))
                         End With
                     End Sub)
    End Sub

    <Fact>
    Public Sub L10_LesTramesTagHeuerSAffichentEtUnPortAbsentDonneUneErreur()
        SurInterface(Sub()
                         ' socat links two raw pseudo-terminals: the program opens /dev/ttyUSB9
                         ' and the test writes to /tmp/chrono-essai, so bytes written there arrive
                         ' as serial input. socat must be installed and allowed to create a link
                         ' under /dev.
                         Dim Socat As Process = Process.Start(New ProcessStartInfo("socat", "pty,raw,echo=0,link=/dev/ttyUSB9 pty,raw,echo=0,link=/tmp/chrono-essai") With {.UseShellExecute = False})
                         Try
                             ' Both links must exist before Demarrer so that the serial port list
                             ' offered in mode 5 includes /dev/ttyUSB9.
                             Assert.True(Attendre(Function() File.Exists("/dev/ttyUSB9") AndAlso File.Exists("/tmp/chrono-essai")))
                             Dim F As FormMain = Demarrer()
                             Dim P As Panneau = F.Panneau
                             Dim Fenetre As FormPanneauCommandes = Commandes(F)
                             Fenetre.cbMode.SelectedValue = 5
                             Assert.Contains("/dev/ttyUSB9", Fenetre.cbModePortSerie.Items.Cast(Of String))
                             Fenetre.cbModePortSerie.SelectedItem = "/dev/ttyUSB9"
                             Fenetre.btModeAppliquer.PerformClick()
                             Assert.Equal("/dev/ttyUSB9", P.PortSerie)
                             ' A one-byte buffer makes each Write go straight to the
                             ' pseudo-terminal, so the split frame below really arrives in two
                             ' parts.
                             Using Chrono As New FileStream("/tmp/chrono-essai", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                                 ' HL960: 17 bytes, '1' at offset 2, the time at offset 8; two frames and a stray byte in one write.
                                 Dim Trames As String = Chr(2) & "A1     " & "  1234" & "  " & Chr(10) & "x" & Chr(2) & "A1     " & "123456" & "  " & Chr(10)
                                 ' The first frame's time field reads "  1234" and the second
                                 ' "123456". Only the later one must end up on screen, as
                                 ' 12:34:56, and the stray x between them must be skipped. ASCII
                                 ' gives one byte per character, so the string length is the byte
                                 ' count.
                                 Chrono.Write(Text.Encoding.ASCII.GetBytes(Trames), 0, Trames.Length)
                                 Chrono.Flush()
                                 Assert.True(Attendre(Function() Texte(P) = "12:34:56"))
                                 ' A frame split across two writes.
                                 Chrono.Write(Text.Encoding.ASCII.GetBytes(Chr(2) & "A1     0"), 0, 9)
                                 Chrono.Flush()
                                 ' The pause gives the reader a chance to receive the first half
                                 ' alone, so the parser has to hold it until the rest comes.
                                 Pomper(200)
                                 Chrono.Write(Text.Encoding.ASCII.GetBytes("00958  " & Chr(10)), 0, 8)
                                 Chrono.Flush()
                                 Assert.True(Attendre(Function() Texte(P) = "00:09:58"))

                                 ' HL980: 12 bytes, '1' at offset 1, the time at offset 3.
                                 Fenetre.cbMode.SelectedValue = 6
                                 Fenetre.cbModePortSerie.SelectedItem = "/dev/ttyUSB9"
                                 Fenetre.btModeAppliquer.PerformClick()
                                 ' The byte y is skipped. Then STX, the 1 at offset 1, a space,
                                 ' the time 01:23.45 at offsets 3 to 10 and the line feed at 11
                                 ' make the 12-byte frame, and the time is shown as sent.
                                 Chrono.Write(Text.Encoding.ASCII.GetBytes("y" & Chr(2) & "1 01:23.45" & Chr(10)), 0, 13)
                                 Chrono.Flush()
                                 Assert.True(Attendre(Function() Texte(P) = "01:23.45"))
                             End Using

                             Dim Titre As String = Nothing
                             Repondre(Sub(Message)
                                          Titre = Message.Text
                                          Message.DialogResult = DialogResult.OK
                                      End Sub)
                             ' With no port selected, PortSerie is set to a path the test never
                             ' creates. Applying must fail and raise the box whose title the
                             ' handler records.
                             Fenetre.cbModePortSerie.SelectedIndex = -1
                             P.PortSerie = "/dev/ttyUSB98"
                             Fenetre.btModeAppliquer.PerformClick()
                             Assert.Equal("Error", Titre)
                         Finally
                             ' Placed in Finally so socat is stopped even when an assertion fails.
                             ' WaitForExit makes sure the process has ended before the next test.
                             Socat.Kill()
                             Socat.WaitForExit()
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub L11_UnMessageEnregistreAppliqueEffaceEtSupprime()
        SurInterface(Sub()
                         Dim F As FormMain = Demarrer()
                         Dim P As Panneau = F.Panneau
                         Dim Fenetre As FormPanneauCommandes = Commandes(F)
                         With Fenetre
                             .tcMenu.SelectedTab = .tpMessages
                             .cbMessages.Text = "Drive through"
                             .chkMessageDefilant.Checked = False
                             .numMessagesPoliceCaracteresTaille.Value = 30
                             .cbMessagesCouleurPremierPlan.SelectedValue = Color.Lime.ToArgb
                             .cbMessagesCouleurArrierePlan.SelectedValue = Color.Red.ToArgb
                             .btMessagesEnregistrer.PerformClick()
                         End With
                         Assert.Contains("Drive through", File.ReadAllText(Path.Combine(RepertoireData, "Messages.xml")))
                         ' Closing and reopening the commands window shows that the saved list is
                         ' loaded again, not only kept in the open form.
                         Fenetre.Close()
                         Pomper(100)
                         Fenetre = Commandes(F)
                         Fenetre.tcMenu.SelectedTab = Fenetre.tpMessages
                         Assert.Equal({"Drive through"}, Fenetre.cbMessages.Items.Cast(Of Object).Select(Function(M) M.ToString))
                         Fenetre.cbMessages.SelectedIndex = 0
                         Fenetre.btMessagesAppliquer.PerformClick()
                         ' Applying fills the messages area with the red background and the lime
                         ' text. Effacer must then remove every red pixel from that area.
                         Assert.True(Pixels(P, Color.Red, P.EmplacementMessages) > 1000)
                         Assert.True(Pixels(P, Color.Lime, P.EmplacementMessages) > 10)
                         Fenetre.btMessagesEffacer.PerformClick()
                         Assert.Equal(0, Pixels(P, Color.Red, P.EmplacementMessages))
                         Fenetre.cbMessages.SelectedIndex = 0
                         ' Deleting the only message empties the list and removes it from
                         ' Messages.xml as well.
                         Fenetre.btMessagesSupprimer.PerformClick()
                         Assert.Empty(Fenetre.cbMessages.Items)
                         Assert.DoesNotContain("Drive through", File.ReadAllText(Path.Combine(RepertoireData, "Messages.xml")))
                     End Sub)
    End Sub

    <Fact>
    Public Sub L12_DesImagesAjouteesAppliqueesEnDiaporamaPuisEffacees()
        SurInterface(Sub()
                         Dim Fichiers As New List(Of String)
                         ' A fresh folder named by a new GUID keeps the two files apart from other
                         ' runs.
                         Dim Dossier As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
                         For Each C As Color In {Color.Red, Color.Blue}
                             ' Color.Name gives Red and Blue, which fixes the file names the list
                             ' checks expect, in that order.
                             Dim Fichier As String = Path.Combine(Dossier, C.Name & ".png")
                             ' Each solid bitmap has 40 × 20 = 800 pixels, fewer than the 1000
                             ' that the checks below ask for inside the images area.
                             Using Image As New Bitmap(40, 20)
                                 Using G As Graphics = Graphics.FromImage(Image)
                                     G.Clear(C)
                                 End Using
                                 Image.Save(Fichier, Imaging.ImageFormat.Png)
                             End Using
                             Fichiers.Add(Fichier)
                         Next
                         Dim F As FormMain = Demarrer()
                         Dim P As Panneau = F.Panneau
                         Dim Fenetre As FormPanneauCommandes = Commandes(F)
                         Fenetre.tcMenu.SelectedTab = Fenetre.tpImages
                         Fenetre.OpenFileDialog.InitialDirectory = Dossier
                         ' The quoted, space-separated names are typed into the dialog's file name
                         ' box. InitialDirectory lets those bare names resolve to the temporary
                         ' folder.
                         Repondre(Sub(Dialogue) Choisir(Dialogue, String.Join(" ", Fichiers.Select(Function(Fichier) Chr(34) & Path.GetFileName(Fichier) & Chr(34)))))
                         Fenetre.btImagesAjouter.PerformClick()
                         Assert.Equal({"Red.png", "Blue.png"}, Fenetre.lbImages.Items.Cast(Of Object).Select(Function(I) I.ToString))
                         Fenetre.Close()
                         Pomper(100)
                         Fenetre = Commandes(F)
                         Fenetre.tcMenu.SelectedTab = Fenetre.tpImages
                         Assert.Equal(2, Fenetre.lbImages.Items.Count)
                         ' With a display time of 1, the image must turn blue and then red again,
                         ' within 2.5 s each, so the slideshow cycles back to the first image.
                         Fenetre.numImagesDureeAffichage.Value = 1
                         Fenetre.btImagesAppliquer.PerformClick()
                         Assert.True(Pixels(P, Color.Red, P.EmplacementImages) > 1000)
                         Assert.True(Attendre(Function() Pixels(P, Color.Blue, P.EmplacementImages) > 1000, 2500))
                         Assert.True(Attendre(Function() Pixels(P, Color.Red, P.EmplacementImages) > 1000, 2500))
                         Fenetre.btImagesEffacer.PerformClick()
                         Pomper(300)
                         Assert.Equal(0, Pixels(P, Color.Red, P.EmplacementImages) + Pixels(P, Color.Blue, P.EmplacementImages))
                         Fenetre.lbImages.SelectedIndex = 0
                         ' Removing the first entry leaves Blue.png and also takes Red.png out of
                         ' Images.xml.
                         Fenetre.btImagesSupprimer.PerformClick()
                         Assert.Equal({"Blue.png"}, Fenetre.lbImages.Items.Cast(Of Object).Select(Function(I) I.ToString))
                         Assert.DoesNotContain("Red.png", File.ReadAllText(Path.Combine(RepertoireData, "Images.xml")))
                     End Sub)
    End Sub

    ''' <summary>Types the file names into an open-file dialog and opens them.</summary>
    Private Shared Sub Choisir(Dialogue As Form, Fichier As String)
        ' The file name box is taken to be the DropDown-style combo box placed directly on the
        ' dialog. The Open button is matched with its & mnemonic marker removed.
        Dim Saisie As Control = Controles(Dialogue).First(Function(C) TypeOf C Is ComboBox AndAlso C.Parent Is Dialogue AndAlso CType(C, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)
        Saisie.Text = Fichier
        Controles(Dialogue).OfType(Of Button).First(Function(B) B.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    ''' <summary>How many separate red runs the panel shows along line Y.</summary>
    Private Shared Function FeuxRouges(P As Panneau, Y As Integer) As Integer
        ' Counts each change from non-red to red along row Y. Avant starts False, so a run
        ' touching the left edge counts too. Red on X 10–20 and 30–40 gives 2.
        Using Image As Bitmap = P.ImageGraphic
            Dim Runs As Integer = 0, Avant As Boolean = False
            For X As Integer = 0 To Image.Width - 1
                Dim Rouge As Boolean = Image.GetPixel(X, Y).ToArgb = Color.Red.ToArgb
                If Rouge AndAlso Not Avant Then Runs += 1
                Avant = Rouge
            Next
            Return Runs
        End Using
    End Function

    ''' <summary>
    ''' Lignes are the Y rows to sample and Attendus the red runs expected on each row after five
    ''' columns. Five lights fill one row, ten fill two, and fifteen fill three, where the top row
    ''' stays dark.
    ''' </summary>
    <Theory>
    <InlineData(5, New Integer() {25}, New Integer() {5})>
    <InlineData(10, New Integer() {15, 41}, New Integer() {5, 5})>
    <InlineData(15, New Integer() {11, 29, 47}, New Integer() {0, 5, 5})>
    Public Sub LaProcedureDeDepartSurLePanneauSelonLeNombreDeFeux(Nombre As Integer, Lignes As Integer(), Attendus As Integer())
        SurInterface(Sub()
                         Dim Reglages As New Parametres With {.NombreFeuxDepart = Nombre}
                         Reglages.Panneau.AfficherProcedureDepart = True
                         Parametres.Ecrire(Reglages)
                         Dim F As FormMain = Demarrer()
                         F.tsmiProcedureDepart.PerformClick()
                         Dim Procedure As FormProcedureDepart = F.frmProcedureDepart
                         Procedure.btDemarrer.PerformClick()
                         ' Stopping the timer right after the start freezes the sequence at the
                         ' first column, which shows as one red run on the last row.
                         Procedure.Timer1.Stop()
                         Assert.Equal(1, FeuxRouges(F.Panneau, Lignes.Last))
                         For Colonne As Integer = 2 To 5
                             ' OnTick is protected, so reflection raises the Tick event by hand.
                             ' Four calls advance columns 2 to 5 without waiting.
                             GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Procedure.Timer1, {EventArgs.Empty})
                         Next
                         Assert.Equal(Attendus, Lignes.Select(Function(Y) FeuxRouges(F.Panneau, Y)))
                         Procedure.btEteindre.PerformClick()
                         Assert.All(Lignes, Sub(Y) Assert.Equal(0, FeuxRouges(F.Panneau, Y)))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LeMessageDefilantRevientAuDebutUneFoisSorti()
        SurInterface(Sub()
                         Dim P As Panneau = Demarrer().Panneau
                         P.EmplacementMessages = New Rectangle(0, 0, 40, 20)
                         P.AfficherMessage(New Panneau.Message With {.Texte = "Hi", .Defilant = True})
                         Dim Champ As FieldInfo = GetType(Panneau).GetField("_CoordonneesMessage", BindingFlags.NonPublic Or BindingFlags.Instance)
                         Dim Positions As New List(Of Integer)
                         ' Each evaluation records the message's current X. Sampling stops at the
                         ' first rise, when the text restarts after leaving the area.
                         Attendre(Function()
                                      Positions.Add(CType(Champ.GetValue(P), Point).X)
                                      Return Positions.Count > 2 AndAlso Positions.Last > Positions(Positions.Count - 2)
                                  End Function, 3000)
                         ' The text starts at X 40, the right edge of the 40-wide area, and moves
                         ' left past 0. It then starts again at 40.
                         Assert.Equal(40, Positions.Max)
                         Assert.True(Positions.Min < 0)
                         Assert.Equal(40, Positions.Last)
                     End Sub)
    End Sub
End Class
