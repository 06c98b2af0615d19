Imports System.IO
Imports System.Reflection
Imports System.Xml.Serialization
Imports RemoteDisplay

''' <summary>
''' Runs the remote-display program against a local test server and checks what its TV window
''' receives and draws. Ouvrir writes settings for screen 0 on channel 3 at the server's port,
''' applies them and returns the single TV window. ServeurEssai.Document turns a grid built by
''' Grille into bytes for sending. Affichee reads the grid the window holds, and Dessin renders the
''' window into a bitmap for pixel checks. Image writes the solid-colour picture files that the
''' settings point to.
''' </summary>
Public Class AffichageTests
    Inherits Programme

    ''' <summary>
    ''' Demarrer reads the stored settings, applies these changes and writes them back before
    ''' opening the main window. Pressing Apply then opens the TV window, and Single fails the test
    ''' unless exactly one is open.
    ''' </summary>
    Private Shared Function Ouvrir(Optional Reglages As Action(Of Parametres) = Nothing) As FormTV
        Dim F As FormMain = Demarrer(Sub(P)
                                         P.Port = ServeurEssai.PORT
                                         P.Activer(0) = True
                                         P.Canaux(0) = 3
                                         If Reglages IsNot Nothing Then Reglages(P)
                                     End Sub)
        F.btAppliquer.PerformClick()
        Return Application.OpenForms.OfType(Of FormTV).Single
    End Function

    ''' <summary>
    ''' Builds two columns of widths 1 and 3, so the position column takes a quarter of the width,
    ''' which the style test uses as Limite. The four cells fill two rows, position then name, left
    ''' to right.
    ''' </summary>
    Private Shared Function Grille(Nom As String, Optional Drapeau As GrilleTv.EnumDrapeauCourse = GrilleTv.EnumDrapeauCourse.Aucun) As GrilleTv
        Dim G As New GrilleTv With {.NomCourse = Nom, .NombreLignes = 2, .Drapeau = Drapeau, .Messages = "Pit lane open"}
        G.MesColonnesGrille.Add(New ColonneGrille With {.Texte = "Pos", .Largeur = 1})
        G.MesColonnesGrille.Add(New ColonneGrille With {.Texte = "Name", .Largeur = 3})
        For Each Texte As String In {"1", "Alpha", "2", "Beta"}
            G.MesDonneesGrille.Add(New DonneeGrille With {.Texte = Texte})
        Next
        Return G
    End Function

    Private Shared Function Affichee(Ecran As FormTV) As GrilleTv
        ' Reads the window's private _Grille by reflection. The tests expect Nothing until a whole
        ' document has arrived, and again after the channel changes.
        Return CType(GetType(FormTV).GetField("_Grille", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Ecran), GrilleTv)
    End Function

    ''' <summary>What the window draws.</summary>
    Private Shared Function Dessin(Ecran As FormTV) As Bitmap
        ' OnPaint is called directly on a bitmap of the client size, so the drawing is checked
        ' without capturing the screen.
        Dim Image As New Bitmap(Ecran.ClientSize.Width, Ecran.ClientSize.Height)
        Using G As Graphics = Graphics.FromImage(Image)
            GetType(FormTV).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ecran, {New PaintEventArgs(G, Ecran.ClientRectangle)})
        End Using
        Return Image
    End Function

    Private Shared Function Image(Couleur As Color) As String
        ' The file name carries the colour's name, so Lime gives tv-Lime.png in the temp folder. A
        ' second call with the same colour overwrites that file.
        Dim Fichier As String = Path.Combine(Path.GetTempPath(), "tv-" & Couleur.Name & ".png")
        Using B As New Bitmap(20, 20)
            Using G As Graphics = Graphics.FromImage(B)
                G.Clear(Couleur)
            End Using
            B.Save(Fichier, Imaging.ImageFormat.Png)
        End Using
        Return Fichier
    End Function

    <Fact>
    Public Sub R7_LEcranSeConnecteRecoitSaGrilleEtSuitLEtatDuLien()
        SurInterface(Sub()
                         Dim Serveur As New ServeurEssai
                         Dim Ecran As FormTV = Ouvrir()
                         ' The default instance is the same main window that Ouvrir started, read
                         ' here for its status text.
                         Dim F As FormMain = Global.RemoteDisplay.My.MyProject.Forms.FormMain
                         Assert.True(Attendre(Function() Serveur.Connecte AndAlso F.tsslConnexionReseauValeur.Text = "Connected"))
                         ' The server sees the channel 3 set by Ouvrir.
                         Assert.Equal("3", Serveur.Canal)
                         Serveur.Envoyer(ServeurEssai.Document(Grille("Race A")))
                         Assert.True(Attendre(Function() Affichee(Ecran) IsNot Nothing))
                         Assert.Equal("Race A", Affichee(Ecran).NomCourse)
                         ' Once the server is gone the status shows Not connected. A new server on
                         ' the same port is then found again within the longer 6000 ms wait, with
                         ' no action in the window.
                         Serveur.Dispose()
                         Assert.True(Attendre(Function() F.tsslConnexionReseauValeur.Text = "Not connected"))
                         Serveur = New ServeurEssai
                         Assert.True(Attendre(Function() Serveur.Connecte AndAlso F.tsslConnexionReseauValeur.Text = "Connected", 6000))
                         Serveur.Envoyer(ServeurEssai.Document(Grille("Race B")))
                         Assert.True(Attendre(Function() Affichee(Ecran).NomCourse = "Race B"))
                         ' Changing the channel and applying drops the shown grid at once. The
                         ' server then receives the new channel 5.
                         F.cbNumeroCanal.SelectedValue = 5
                         F.btAppliquer.PerformClick()
                         Assert.Null(Affichee(Ecran))
                         Assert.True(Attendre(Function() Serveur.Canal = "5"))
                         Serveur.Dispose()
                     End Sub)
    End Sub

    <Fact>
    Public Sub R7_UnEcranOuvertSuitLeChangementDAdresse()
        SurInterface(Sub()
                         Using Serveur As New ServeurEssai
                             Ouvrir(Sub(P) P.AdresseIP = "127.0.0.2")
                             Pomper(500)
                             Assert.False(Serveur.Connecte)
                             Dim F As FormMain = Global.RemoteDisplay.My.MyProject.Forms.FormMain
                             F.cipAdresseIp.Value = Net.IPAddress.Loopback
                             ' Applying the loopback address moves the screen already open to the
                             ' test server.
                             F.btAppliquer.PerformClick()
                             Assert.True(Attendre(Function() Serveur.Connecte AndAlso F.tsslConnexionReseauValeur.Text = "Connected", 6000))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub R8_LExportEcritLaGrilleDeLEcran()
        SurInterface(Sub()
                         Using Serveur As New ServeurEssai
                             Dim Ecran As FormTV = Ouvrir()
                             Assert.True(Attendre(Function() Serveur.Connecte))
                             Dim G As GrilleTv = Grille("Race C")
                             ' HeureJour is set so the export can be checked to keep a TimeSpan.
                             G.HeureJour = New TimeSpan(14, 30, 0)
                             Serveur.Envoyer(ServeurEssai.Document(G))
                             Assert.True(Attendre(Function() Affichee(Ecran) IsNot Nothing))
                             ' Button1 writes the shown grid to GrilleTv.xml in the data folder.
                             ' XmlSerializer reads it back with its name, its four cells and its
                             ' time of day.
                             Global.RemoteDisplay.My.MyProject.Forms.FormMain.Button1.PerformClick()
                             Using Flux As New FileStream(Path.Combine(RepertoireData, "GrilleTv.xml"), FileMode.Open)
                                 Dim Exportee As GrilleTv = CType(New XmlSerializer(GetType(GrilleTv)).Deserialize(Flux), GrilleTv)
                                 Assert.Equal("Race C", Exportee.NomCourse)
                                 Assert.Equal(4, Exportee.MesDonneesGrille.Count)
                                 Assert.Equal(New TimeSpan(14, 30, 0), Exportee.HeureJour)
                             End Using
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnDocumentCoupeEtDeuxDocumentsDUnCoup()
        SurInterface(Sub()
                         Using Serveur As New ServeurEssai
                             Dim Ecran As FormTV = Ouvrir()
                             Assert.True(Attendre(Function() Serveur.Connecte))
                             Dim Premier() As Byte = ServeurEssai.Document(Grille("One"))
                             ' The first 100 bytes alone leave no grid shown, so the window waits
                             ' for the rest of a document before reading it.
                             Serveur.Envoyer(Premier.Take(100).ToArray)
                             Pomper(300)
                             Assert.Null(Affichee(Ecran))
                             Serveur.Envoyer(Premier.Skip(100).ToArray)
                             Assert.True(Attendre(Function() Affichee(Ecran) IsNot Nothing AndAlso Affichee(Ecran).NomCourse = "One"))
                             Dim Vus As New List(Of String)
                             ' Two documents arrive in one send, and the wait ends once the second
                             ' one, Three, is shown.
                             Serveur.Envoyer(ServeurEssai.Document(Grille("Two")).Concat(ServeurEssai.Document(Grille("Three"))).ToArray)
                             Assert.True(Attendre(Function()
                                                      If Not Vus.Contains(Affichee(Ecran).NomCourse) Then Vus.Add(Affichee(Ecran).NomCourse)
                                                      Return Affichee(Ecran).NomCourse = "Three"
                                                  End Function))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub LImageDuDrapeauSAfficheLeTempsDeSaDuree()
        SurInterface(Sub()
                         Using Serveur As New ServeurEssai
                             Dim Ecran As FormTV = Ouvrir(Sub(P)
                                                              ' The green-flag picture is a lime file with Valeur
                                                              ' 1, and the test then expects it gone within 2000
                                                              ' ms.
                                                              P.MesImagesDurees.MesImages(ImagesDurees.EnumImageDuree.DrapeauVert).Image = Image(Color.Lime)
                                                              P.MesImagesDurees.MesImages(ImagesDurees.EnumImageDuree.DrapeauVert).Valeur = 1
                                                          End Sub)
                             Assert.True(Attendre(Function() Serveur.Connecte))
                             Serveur.Envoyer(ServeurEssai.Document(Grille("Race", GrilleTv.EnumDrapeauCourse.Vert)))
                             Assert.True(Attendre(Function() Affichee(Ecran) IsNot Nothing))
                             ' Right after a grid with a green flag arrives, the centre of the
                             ' drawing is the lime picture.
                             Assert.Equal(Color.Lime.ToArgb, Dessin(Ecran).GetPixel(Ecran.ClientSize.Width \ 2, Ecran.ClientSize.Height \ 2).ToArgb)
                             Assert.True(Attendre(Function() Dessin(Ecran).GetPixel(Ecran.ClientSize.Width \ 2, Ecran.ClientSize.Height \ 2).ToArgb <> Color.Lime.ToArgb, 2000))
                             ' The same flag again shows no image.
                             Serveur.Envoyer(ServeurEssai.Document(Grille("Race 2", GrilleTv.EnumDrapeauCourse.Vert)))
                             Assert.True(Attendre(Function() Affichee(Ecran).NomCourse = "Race 2"))
                             Assert.NotEqual(Color.Lime.ToArgb, Dessin(Ecran).GetPixel(Ecran.ClientSize.Width \ 2, Ecran.ClientSize.Height \ 2).ToArgb)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub SansGrilleLImageEtLeTexteDAccueil()
        SurInterface(Sub()
                         ' With no server and so no grid, the window draws the welcome picture,
                         ' checked at a quarter of the width and height. It also draws the welcome
                         ' text, taken as a white pixel somewhere on the middle row.
                         Dim Ecran As FormTV = Ouvrir(Sub(P)
                                                          P.TexteAccueil = "WELCOME"
                                                          P.MesImagesDurees.MesImages(ImagesDurees.EnumImageDuree.ImageAccueil).Image = Image(Color.Blue)
                                                      End Sub)
                         Using Vue As Bitmap = Dessin(Ecran)
                             Assert.Equal(Color.Blue.ToArgb, Vue.GetPixel(Vue.Width \ 4, Vue.Height \ 4).ToArgb)
                             Dim Milieu As Integer = Vue.Height \ 2
                             Assert.Contains(Color.White.ToArgb, Enumerable.Range(0, Vue.Width).Select(Function(X) Vue.GetPixel(X, Milieu).ToArgb))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub LesLignesEtLesColonnesSePlacentEnAlternantLesStyles()
        SurInterface(Sub()
                         Using Serveur As New ServeurEssai
                             Dim Ecran As FormTV = Ouvrir(Sub(P)
                                                              With P.MesElementsGrille.ListeElementsGrille
                                                                  .Item(ElementsGrille.EnumElementsGrille.LigneImpaire).ArrierePlan = Color.Red.ToArgb
                                                                  .Item(ElementsGrille.EnumElementsGrille.LignePaire).ArrierePlan = Color.Blue.ToArgb
                                                                  .Item(ElementsGrille.EnumElementsGrille.Categorie2).ArrierePlan = Color.Lime.ToArgb
                                                                  .Item(ElementsGrille.EnumElementsGrille.EnteteColonne).ArrierePlan = Color.Yellow.ToArgb
                                                              End With
                                                          End Sub)
                             Assert.True(Attendre(Function() Serveur.Connecte))
                             Dim G As GrilleTv = Grille("Race")
                             ' Cell 3 is Beta, the name in the second row, so only that cell takes
                             ' the Categorie2 background.
                             G.MesDonneesGrille(3).Flag = DonneeGrille.EnumFlag.Categorie2
                             Serveur.Envoyer(ServeurEssai.Document(G))
                             Assert.True(Attendre(Function() Affichee(Ecran) IsNot Nothing))
                             Using Vue As Bitmap = Dessin(Ecran)
                                 ' The test reads the window as five bands of height H and samples
                                 ' two pixels above each band's bottom. With a 500-pixel height, H
                                 ' is 100 and band 2 is sampled at y 298. Limite is the boundary
                                 ' between the quarter-width position column and the name column.
                                 Dim H As Integer = Ecran.ClientSize.Height \ 5
                                 Dim Limite As Integer = Ecran.ClientSize.Width \ 4
                                 Dim Fond = Function(X As Integer, Ligne As Integer) Vue.GetPixel(X, H * Ligne + H - 2).ToArgb
                                 ' Band 1 is the column header. Band 2 is the first row, in the
                                 ' odd-row colour across both columns. Band 3 is the second row,
                                 ' in the even-row colour except for the flagged name cell.
                                 Assert.Equal(Color.Yellow.ToArgb, Fond(2, 1))
                                 Assert.Equal(Color.Red.ToArgb, Fond(2, 2))
                                 Assert.Equal(Color.Red.ToArgb, Fond(Limite + 2, 2))
                                 Assert.Equal(Color.Blue.ToArgb, Fond(2, 3))
                                 Assert.Equal(Color.Blue.ToArgb, Fond(Limite - 2, 3))
                                 Assert.Equal(Color.Lime.ToArgb, Fond(Limite + 2, 3))
                                 ' This is the middle of the area below band 3, y 450 for a
                                 ' 500-pixel height, which must hold some yellow where the message
                                 ' line is drawn.
                                 Dim Message As Integer = (H * 4 + Vue.Height) \ 2
                                 Assert.Contains(Color.Yellow.ToArgb, Enumerable.Range(0, Vue.Width).Select(Function(X) Vue.GetPixel(X, Message).ToArgb))
                             End Using
                         End Using
                     End Sub)
    End Sub
End Class
