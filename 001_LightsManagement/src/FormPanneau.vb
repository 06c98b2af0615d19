' Edits the display panel settings of the Panneau object held by the main form. The constructor
' first sets the localized captions and fills the screen list, then copies the Panneau values into
' the controls. That order matters because SelectedValue in LireDonnees can only pick an item once
' the combo box has its data source. Only the OK button copies the control values back into the
' Panneau.
Imports Chronelec.Controles

Public Class FormPanneau

    Public Sub New()

        InitializeComponent()

        AfficherTexteCulture()
        LireDonnees()
    End Sub

    Private Sub AfficherTexteCulture()
        Dim ListeEcran As New List(Of IntItem)

        Me.Text = My.Resources.lang.PanneauAffichage
        Me.gbPanneau.Text = My.Resources.lang.PanneauAffichage
        Me.chkActiverPanneau.Text = My.Resources.lang.ActiverPanneauAffichage
        Me.lblX.Text = "X :"
        Me.lblY.Text = "Y :"
        Me.lblLargeur.Text = My.Resources.lang.Largeur & ":"
        Me.lblHauteur.Text = My.Resources.lang.Hauteur & ":"
        Me.lblEcran.Text = My.Resources.lang.Ecran & " :"
        ListeEcran.Clear()
        ' Builds four choices with Id 1 to 4 and captions made of the resource word plus the
        ' number, so the Id is what ends up in Panneau.Ecran.
        For CptEcran As Integer = 1 To 4
            ListeEcran.Add(New IntItem(CptEcran, My.Resources.lang.Ecran & " " & CptEcran.ToString))
        Next
        ' ValueMember and DisplayMember are set before the data source so the list binds straight
        ' to the Id and Valeur properties.
        Me.cbEcran.ValueMember = "Id"
        Me.cbEcran.DisplayMember = "Valeur"
        Me.cbEcran.DataSource = ListeEcran.ToArray
        Me.chkAfficherProcedureDepart.Text = My.Resources.lang.AfficherProcedureDepart
        Me.chkAfficherFeuGeneral.Text = My.Resources.lang.AfficherFeuGeneral
        Me.gbEmplacement.Text = My.Resources.lang.Emplacement
        Me.lblEmplacementX.Text = "X :"
        Me.lblEmplacementY.Text = "Y :"
        Me.lblEmplacementLargeur.Text = My.Resources.lang.Largeur & " :"
        Me.lblEmplacementHauteur.Text = My.Resources.lang.Hauteur & " :"
        Me.btOK.Text = My.Resources.lang.OK
        Me.btAnnuler.Text = My.Resources.lang.Annuler
    End Sub

    Private Sub LireDonnees()
        ' Reads from the Panneau instance owned by FormMain; EcrireDonnees writes back into that
        ' same instance.
        Dim RefPanneau As Panneau = My.Forms.FormMain.Panneau

        chkActiverPanneau.Checked = RefPanneau.Activer
        ' A NumericUpDown throws when given a value outside its Minimum and Maximum, so the stored
        ' coordinates must fit the ranges set on these controls.
        numX.Value = RefPanneau.Dimension.X
        numY.Value = RefPanneau.Dimension.Y
        numLargeur.Value = RefPanneau.Dimension.Width
        numHauteur.Value = RefPanneau.Dimension.Height
        cbEcran.SelectedValue = RefPanneau.Ecran
        chkAfficherProcedureDepart.Checked = RefPanneau.AfficherProcedureDepart
        chkAfficherFeuGeneral.Checked = RefPanneau.AfficherFeuGeneral
        numEmplacementX.Value = RefPanneau.EmplacementFeuGeneral.X
        numEmplacementY.Value = RefPanneau.EmplacementFeuGeneral.Y
        numEmplacementLargeur.Value = RefPanneau.EmplacementFeuGeneral.Width
        numEmplacementHauteur.Value = RefPanneau.EmplacementFeuGeneral.Height
        RefPanneau = Nothing
    End Sub

    Private Sub EcrireDonnees()
        Dim RefPanneau As Panneau = My.Forms.FormMain.Panneau

        RefPanneau.Activer = chkActiverPanneau.Checked
        ' CInt rounds any fractional control value to the nearest integer, with ties going to the
        ' even one, so 2.5 becomes 2.
        RefPanneau.Dimension.X = CInt(numX.Value)
        RefPanneau.Dimension.Y = CInt(numY.Value)
        RefPanneau.Dimension.Width = CInt(numLargeur.Value)
        RefPanneau.Dimension.Height = CInt(numHauteur.Value)
        ' SelectedValue holds the Id of the chosen item, one of 1 to 4.
        RefPanneau.Ecran = CInt(cbEcran.SelectedValue)
        RefPanneau.AfficherProcedureDepart = chkAfficherProcedureDepart.Checked
        RefPanneau.AfficherFeuGeneral = chkAfficherFeuGeneral.Checked
        RefPanneau.EmplacementFeuGeneral.X = CInt(numEmplacementX.Value)
        RefPanneau.EmplacementFeuGeneral.Y = CInt(numEmplacementY.Value)
        RefPanneau.EmplacementFeuGeneral.Width = CInt(numEmplacementLargeur.Value)
        RefPanneau.EmplacementFeuGeneral.Height = CInt(numEmplacementHauteur.Value)
    End Sub

    Private Sub btOK_Click(sender As Object, e As EventArgs) Handles btOK.Click
        EcrireDonnees()
    End Sub

    Private Sub chkActiverPanneau_CheckedChanged(sender As Object, e As EventArgs) Handles chkActiverPanneau.CheckedChanged
        ' Disables the panel's settings while the panel is off; this also runs when LireDonnees
        ' changes the check state.
        Me.pActiverPanneau.Enabled = chkActiverPanneau.Checked
    End Sub

    Private Sub chkAfficherFeuGeneral_CheckedChanged(sender As Object, e As EventArgs) Handles chkAfficherFeuGeneral.CheckedChanged
        ' Likewise, the placement fields are only editable while the general light is shown.
        Me.gbEmplacement.Enabled = Me.chkAfficherFeuGeneral.Checked
    End Sub
End Class
