Imports LightsManagement
Imports LightsManagement.ControleFeu

''' <summary>
''' Drives the light-control window through simulated clicks and a fake radio modem, then checks
''' both the colours the window shows and the frames the modem receives. Each test runs its body
''' through SurInterface. DemarrerAvec writes a settings file listing the test's lights, then opens
''' the window through the inherited Demarrer. The test clicks with ModemEssai.Cliquer and waits
''' with Pomper or Attendre. It then reads Modem.Trames, the raw frames, or Modem.Ordres, one entry
''' per frame beginning with the light number. The tests take ControlesFeux indices in the order the
''' lights were given to DemarrerAvec.
''' </summary>
Public Class RadioTests
    Inherits Programme

    ''' <summary>
    ''' Settings are built from scratch, the caller's lights are added and the optional tweak is
    ''' applied. They are written before Demarrer so the window starts with them.
    ''' </summary>
    Private Shared Function DemarrerAvec(Feux As IEnumerable(Of Feu), Optional Reglages As Action(Of Parametres) = Nothing) As FormMain
        Dim P As New Parametres
        P.GestionFeu.ListeFeux.AddRange(Feux)
        If Reglages IsNot Nothing Then Reglages(P)
        Parametres.Ecrire(P)
        Return Demarrer()
    End Function

    ''' <summary>
    ''' Builds a light with a number and a group. Its position moves right 10 pixels per number, so
    ''' light 3 sits at (50, 200) and light 21 at (230, 200).
    ''' </summary>
    Private Shared Function Piste(Numero As Byte, Optional Groupe As Byte = 0) As Feu
        Return New Feu With {.Numero = Numero, .Groupe = Groupe, .Coordonnees = New Point(20 + Numero * 10, 200)}
    End Function

    ''' <summary>
    ''' Samples the pixel at (10, 10) of the light's picture. The tests compare it with
    ''' Color.FromArgb(0, 160, 0) for lit green and with Color.Black for the dark blink phase.
    ''' </summary>
    Private Shared Function Couleur(Feu As ControleFeu) As Color
        Return CType(Feu.pbFeu.Image, Bitmap).GetPixel(10, 10)
    End Function

    <Fact>
    Public Sub L5_UnClicEnvoieLaTrameEtLAcquittementPasseLeFondAuVert()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim F As FormMain = DemarrerAvec({Piste(3)})
                             Dim Feu As ControleFeu = F.ControlesFeux(0)
                             ModemEssai.Cliquer(Feu.pbFeuVert)
                             ' The chosen colour is shown at once, before any answer. The red text
                             ' background marks an order not yet acknowledged and turns green once
                             ' the fake modem answers.
                             Assert.Equal(EnumCouleurFeu.Vert, Feu.CouleurFeu)
                             Assert.Equal(Color.Red.ToArgb, Feu.CouleurFondTexte.ToArgb)
                             Assert.Equal(Color.FromArgb(0, 160, 0).ToArgb, Couleur(Feu).ToArgb)
                             Assert.True(Attendre(Function() Feu.CouleurFondTexte = Color.Green))
                             ' The order, then the state request, each with its CRC, high byte first.
                             Assert.Equal(New Byte() {&HAA, &HAA, &H2D, &HD4, 3, 3, 5, 5, 1, 0, &HA8, &HC}, Modem.Trames(0))
                             Assert.Equal(New Byte() {&HAA, &HAA, &H2D, &HD4, 3, 3, 8, 8, 1, 0, &HDC, &HFC}, Modem.Trames(1))
                             Pomper(600)
                             ' After 600 ms more no third frame has gone out, so an acknowledged
                             ' order is not sent again.
                             Assert.Equal(2, Modem.Trames.Count)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L5_EnModeLectureRienNEstEnvoyeEtUnMessageLeDit()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim F As FormMain = DemarrerAvec({Piste(3)}, Sub(P) P.ModemRadio.ModeLecture = True)
                             Dim Titre As String = Nothing
                             ' The handler is set up before the click because the message box
                             ' opens during it. It records the box's caption and closes it with
                             ' OK.
                             Repondre(Sub(Message)
                                          Titre = Message.Text
                                          Message.DialogResult = DialogResult.OK
                                      End Sub)
                             ModemEssai.Cliquer(F.ControlesFeux(0).pbFeuRouge)
                             Assert.Equal("Information", Titre)
                             Pomper(500)
                             Assert.Empty(Modem.Trames)
                             ' In read mode the light also keeps its starting colour, black.
                             Assert.Equal(EnumCouleurFeu.Noir, F.ControlesFeux(0).CouleurFeu)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L5_SansAcquittementLOrdreEstRenvoyeNombreEnvoiMaxFoisPuisAbandonne()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(False)
                             Dim F As FormMain = DemarrerAvec({Piste(3)}, Sub(P) P.NombreEnvoiMax = 3)
                             ModemEssai.Cliquer(F.ControlesFeux(0).pbFeuVert)
                             Pomper(1500)
                             ' With NombreEnvoiMax at 3 and no answers, the order and
                             ' state-request pair goes out three times, six entries in all. The
                             ' background stays red after sending stops.
                             Assert.Equal({"3:5", "3:8", "3:5", "3:8", "3:5", "3:8"}, Modem.Ordres)
                             Assert.Equal(Color.Red.ToArgb, F.ControlesFeux(0).CouleurFondTexte.ToArgb)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L5_UnGroupeNeChangeQueLesFeuxQuiOffrentLaCouleur()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim Stand As Feu = Piste(5, 4)
                             Stand.Stand = True
                             ' Lights 3 and 5 share group 4, light 5 being a pit light, while
                             ' light 6 is in group 2.
                             Dim F As FormMain = DemarrerAvec({Piste(3, 4), Stand, Piste(6, 2)})
                             ' A pit light offers red, a track light does not.
                             ModemEssai.Cliquer(F.ControlesFeux(1).pbFeuRouge)
                             ' Light 3 is in the clicked group but stays black because it offers
                             ' no red. Light 6, in another group, is never addressed, as the order
                             ' list shows.
                             Assert.Equal(EnumCouleurFeu.Noir, F.ControlesFeux(0).CouleurFeu)
                             Assert.True(Attendre(Function() F.ControlesFeux(1).CouleurFondTexte = Color.Green))
                             Pomper(400)
                             Assert.Equal({"5:1", "5:8"}, Modem.Ordres)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L5_UnGroupeDansUnBlocDeFeuxDeDepartPartEnCommandeGenerique()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             ' Lights 11 and 12 form group 7 and both fall in the start numbers 11
                             ' to 15. Lights 21 and 13 form group 5, one from each run of start
                             ' numbers. The general-command list holds 95 and 0.
                             Dim F As FormMain = DemarrerAvec({Piste(11, 7), Piste(12, 7), Piste(21, 5), Piste(13, 5)},
                                                              Sub(P)
                                                                  P.NumeroFeuxDepart.AddRange(New Byte() {11, 12, 13, 14, 15, 21, 22, 23, 24, 25})
                                                                  P.NumeroFeuxDepartCommandeGenerale.AddRange(New Byte() {95, 0})
                                                              End Sub)
                             ModemEssai.Cliquer(F.ControlesFeux(1).pbFeuVert)
                             Assert.True(Attendre(Function() Modem.Trames.Count = 3 AndAlso F.ControlesFeux.Take(2).All(Function(C) C.CouleurFondTexte = Color.Green)))
                             ' Group 7 gets one generic order to 95 instead of one order per
                             ' light. A state request follows for each of its lights, three frames
                             ' in all, and both lights take green.
                             Assert.Equal({"95:5", "11:8", "12:8"}, Modem.Ordres)
                             Assert.True(F.ControlesFeux.Take(2).All(Function(C) C.CouleurFeu = EnumCouleurFeu.Vert))
                             ' A block whose general number is 0 is reached light by light.
                             ModemEssai.Cliquer(F.ControlesFeux(3).pbFeuVert)
                             ' At least seven frames means the three above plus the frames for
                             ' group 5. The filter keeps only its orders, which go light by light
                             ' in list order, 21 then 13, with no generic 95.
                             Assert.True(Attendre(Function() Modem.Trames.Count >= 7))
                             Assert.Equal({"21:5", "13:5"}, Modem.Ordres.Skip(3).Where(Function(O) O.EndsWith(":5")))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L5_LeFeuGeneralCommandeLaPisteEtLeStandSeulementPourNoirEtRouge()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim Stand As Feu = Piste(5)
                             Stand.Stand = True
                             Dim F As FormMain = DemarrerAvec({Piste(3), Stand})
                             ModemEssai.Cliquer(F.ControleFeuGeneral.pbFeuJaune)
                             ' Yellow from the general light reaches the track light only, and the
                             ' pit light stays black. So one order goes to number 100 and a state
                             ' request goes only to light 3.
                             Assert.Equal(EnumCouleurFeu.Jaune, F.ControlesFeux(0).CouleurFeu)
                             Assert.Equal(EnumCouleurFeu.Noir, F.ControlesFeux(1).CouleurFeu)
                             Assert.True(Attendre(Function() Modem.Trames.Count >= 2))
                             Pomper(300)
                             Assert.Equal({"100:3", "3:8"}, Modem.Ordres)
                             ModemEssai.Cliquer(F.ControleFeuGeneral.pbFeuRouge)
                             ' Red, unlike yellow, also reaches the pit light. So after the order
                             ' to 100, both lights get a state request, in list order.
                             Assert.True(F.ControlesFeux.All(Function(C) C.CouleurFeu = EnumCouleurFeu.Rouge))
                             Assert.True(Attendre(Function() F.ControlesFeux.All(Function(C) C.CouleurFondTexte = Color.Green)))
                             Assert.Equal({"100:1", "3:8", "5:8"}, Modem.Ordres.Skip(2))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L6_UneRequeteDuModemRegleLeFeuEtNEnvoieQueDesDemandesDEtat()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim F As FormMain = DemarrerAvec({Piste(3), Piste(4)})
                             ' The fake modem's colour for light 3 is set to red, the colour the
                             ' request announces.
                             Modem.Couleurs(3) = EnumCouleurFeu.Rouge
                             ' A frame cut at the end of one datagram is completed by the next.
                             Dim Requete() As Byte = ModemEssai.Requete(3, EnumCouleurFeu.Rouge)
                             Modem.Envoyer(Requete.Take(7).ToArray)
                             Pomper(200)
                             Modem.Envoyer(Requete.Skip(7).ToArray)
                             Assert.True(Attendre(Function() F.ControlesFeux(0).CouleurFeu = EnumCouleurFeu.Rouge AndAlso F.ControlesFeux(0).CouleurFondTexte = Color.Green))
                             Pomper(400)
                             ' The window answers a modem request with only a state request for
                             ' light 3, never an order, and leaves light 4 black.
                             Assert.Equal({"3:8"}, Modem.Ordres)
                             Assert.Equal(EnumCouleurFeu.Noir, F.ControlesFeux(1).CouleurFeu)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L7_LesFeuxAllumesClignotentEnsemble()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim F As FormMain = DemarrerAvec({Piste(3), Piste(4)})
                             ModemEssai.Cliquer(F.ControleFeuGeneral.pbFeuVert)
                             ' Each acknowledgement lights its light again; the next tick brings it back in phase.
                             Assert.True(Attendre(Function() Modem.Trames.Count = 3 AndAlso F.ControlesFeux.All(Function(C) C.CouleurFondTexte = Color.Green)))
                             ' 600 ms lets every light settle into step before sampling.
                             Pomper(600)
                             Dim Phases As New HashSet(Of Integer)
                             ' Twelve samples are taken 100 ms apart. At each one, the general
                             ' light and both track lights must show a single colour. Over all
                             ' samples exactly black and the lit green must appear, so the lights
                             ' blink in phase.
                             For i As Integer = 1 To 12
                                 Pomper(100)
                                 Dim Vues As Integer() = {Couleur(F.ControleFeuGeneral), Couleur(F.ControlesFeux(0)), Couleur(F.ControlesFeux(1))}.Select(Function(C) C.ToArgb).Distinct.ToArray
                                 Assert.Single(Vues)
                                 Phases.Add(Vues(0))
                             Next
                             Assert.Equal({Color.Black.ToArgb, Color.FromArgb(0, 160, 0).ToArgb}.OrderBy(Function(C) C), Phases.OrderBy(Function(C) C))
                         End Using
                     End Sub)
    End Sub
    <Fact>
    Public Sub L13_LeDialogueDuModemRouvreLeLienSurOKEtLeLaisseFermeSurAnnuler()
        SurInterface(Sub()
                         ' A second fake modem listens on port 10002 so the test can tell which
                         ' modem the link reaches.
                         Using Modem As New ModemEssai(True), Autre As New ModemEssai(True, 10002)
                             Dim F As FormMain = DemarrerAvec({Piste(3)})
                             ' Cancel on the dialog leaves the link closed, so the next click
                             ' reaches no modem.
                             Repondre(Sub(Dialogue) CType(Dialogue, FormModemRadio).btAnnuler.PerformClick())
                             F.tsmiModemRadio.PerformClick()
                             ModemEssai.Cliquer(F.ControlesFeux(0).pbFeuVert)
                             Pomper(500)
                             Assert.Empty(Modem.Trames)
                             Repondre(Sub(Dialogue)
                                          With CType(Dialogue, FormModemRadio)
                                              ' The dialog opens on the network choice and on the
                                              ' loopback address, written in the format of the IP
                                              ' control.
                                              Assert.True(.rbUtilserReseau.Checked)
                                              Assert.Equal("127 . 000 . 000 . 001", .ipAdresseDistante.Text)
                                              .numPortDistant.Value = 10002
                                              .btOK.PerformClick()
                                          End With
                                      End Sub)
                             F.tsmiModemRadio.PerformClick()
                             ' OK stores the new port in the window's settings and reopens the
                             ' link, now to the second modem. The order and its state request
                             ' reach only that modem.
                             Assert.Equal(10002, F.Parametres.ModemRadio.PortDistant)
                             ModemEssai.Cliquer(F.ControlesFeux(0).pbFeuVert)
                             Assert.True(Attendre(Function() Autre.Trames.Count = 2))
                             Assert.Empty(Modem.Trames)
                         End Using
                     End Sub)
    End Sub
End Class
