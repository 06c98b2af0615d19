Imports LightsManagement

Public Class DemarrageTests
    Inherits Programme

    <Fact>
    Public Sub L1_SansFichierLesValeursParDefautPuisLesFeuxDuFichier()
        SurInterface(Sub()
                         ' No settings file is written before this first start, so these checks
                         ' cover the defaults. Fermer closes that form so the next Demarrer builds
                         ' a new one from the file written below.
                         Dim F As FormMain = Demarrer()
                         Assert.Empty(F.ControlesFeux)
                         Assert.Equal(New Point(50, 50), F.ControleFeuGeneral.Location)
                         Assert.Equal("General", F.ControleFeuGeneral.Texte)
                         Assert.Equal(2, F.Parametres.NombreEnvoiMax)
                         Fermer()

                         Dim P As New Parametres
                         P.GestionFeu.ListeFeux.Add(New Feu With {.Numero = 3, .Coordonnees = New Point(200, 120)})
                         ' The expected texts show a group number appended after a bar, while
                         ' Stand adds nothing to the text. Light 3 has no group and reads "No. 3
                         ' ".
                         P.GestionFeu.ListeFeux.Add(New Feu With {.Numero = 7, .Groupe = 2, .Stand = True, .Coordonnees = New Point(400, 300)})
                         Parametres.Ecrire(P)
                         F = Demarrer()
                         ' Controls come back in the list's order, 3 then 7, and each must be a
                         ' visible child of the form.
                         Assert.Equal({3, 7}, F.ControlesFeux.Select(Function(C) CInt(C.Numero)))
                         Assert.Equal("No. 3 ", F.ControlesFeux(0).Texte)
                         Assert.Equal("No. 7  | Group 2 ", F.ControlesFeux(1).Texte)
                         Assert.Equal(New Point(400, 300), F.ControlesFeux(1).Location)
                         Assert.True(F.ControlesFeux.All(Function(C) F.Controls.Contains(C) AndAlso C.Visible))
                     End Sub)
    End Sub

    <Fact>
    Public Sub L1_UnLienRadioQuiNeSOuvrePasEstSignaleSansArreterLeDemarrage()
        SurInterface(Sub()
                         Dim P As New Parametres
                         P.ModemRadio.UtiliserPortCom = True
                         ' The test never creates this port path, so opening the radio link fails
                         ' at start.
                         P.ModemRadio.PortCom = "/dev/ttyUSB97"
                         Parametres.Ecrire(P)
                         Dim Titre As String = Nothing
                         ' Answers the error box with OK and keeps its title for the check below.
                         ' The form must still come up visible and usable.
                         Repondre(Sub(Message)
                                      Titre = Message.Text
                                      Message.DialogResult = DialogResult.OK
                                  End Sub)
                         Dim F As FormMain = Demarrer()
                         Assert.Equal("Error", Titre)
                         Assert.True(F.Visible)
                         ' Adding a track light after the failure shows the menu still works. The
                         ' list was empty, so exactly one control results.
                         F.tsmiAjouterFeuPiste.PerformClick()
                         Assert.Single(F.ControlesFeux)
                     End Sub)
    End Sub
End Class
