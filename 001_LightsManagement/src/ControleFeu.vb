' Shows one track signal light as a user control: a large picture of the current colour, a caption
' label, and a panel of colour buttons under a drawn separator line. Setting CouleurFeu stores the
' colour and redraws the picture through Clignotement and AfficherFeu. A caller can toggle
' Clignotement to blink between black and that colour. Clicking a colour button does not change
' the light; it only raises FeuCliquer with the chosen colour, and CouleurFeuDisponible reports
' which buttons are shown. Each Afficher setter resizes the button panel, and dragging the caption
' moves the whole control inside its form.
Imports Chronelec

Public Class ControleFeu
    ''' <summary>
    ''' Stored as a Byte with values 0 to 10. DemandeEtat has no picture in AfficherFeu, no button
    ''' in the click handler and no case in CouleurFeuDisponible.
    ''' </summary>
    Public Enum EnumCouleurFeu As Byte
        Noir = 0
        Rouge = 1 'Fixe
        JauneFixe = 2
        Jaune = 3 'Clignotant
        SafetyCar = 4
        Vert = 5
        Bleu = 6
        BlancPluie = 7
        DemandeEtat = 8
        ChangementAdherence = 9
        Damier = 10
    End Enum
    Public Const NB_DRAPEAUX As Integer = 10

    ''' <summary>
    ''' Raised only by the colour-button click handler, carrying the chosen colour. Changing the
    ''' displayed light is left to whoever handles it.
    ''' </summary>
    Public Event FeuCliquer(sender As Object, e As ControleFeuClicEventArgs)

#Region "Propriétés"
    Private _Id As Guid
    Private _Numero As Byte
    Private _Groupe As Byte
    ''' <summary>
    ''' Written only through the CouleurFeu setter and read by AfficherFeu to pick the picture.
    ''' </summary>
    Private _CouleurFeu As EnumCouleurFeu
    ''' <summary>
    ''' Si le panneau est en stand
    ''' </summary>
    ''' <remarks></remarks>
    Private _Stand As Boolean
    Private _TextePerso As String

    Public Property Numero() As Byte
        Get
            Return _Numero
        End Get
        Set(Valeur As Byte)
            _Numero = Valeur
        End Set
    End Property

    Public Property Groupe() As Byte
        Get
            Return _Groupe
        End Get
        Set(Valeur As Byte)
            _Groupe = Valeur
        End Set
    End Property

#Region "Affichage des couleurs de feu"
    Public Property AfficherFeuVert() As Boolean
        Get
            ' Visible reads False while this control or one of its parents is hidden. The Afficher
            ' getters therefore follow what is on screen, not the last value set, and
            ' CalculerTaillePanel counts again when the control is shown.
            Return pbFeuVert.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuVert.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    ''' <summary>
    ''' Controls pbFeuJaune, the same button that the click handler reports as the blinking Jaune.
    ''' CouleurFeuDisponible answers Jaune from this property.
    ''' </summary>
    Public Property AfficherFeuJauneFixe() As Boolean
        Get
            Return pbFeuJaune.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuJaune.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuSafetyCar() As Boolean
        Get
            Return pbFeuSafetyCar.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuSafetyCar.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuRouge() As Boolean
        Get
            Return pbFeuRouge.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuRouge.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuBleu() As Boolean
        Get
            Return pbFeuBleu.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuBleu.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuNoir() As Boolean
        Get
            Return pbFeuNoir.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuNoir.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuChangementAdherence() As Boolean
        Get
            Return pbFeuChangementAdherence.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuChangementAdherence.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuBlancPluie() As Boolean
        Get
            Return pbFeuBlancPluie.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuBlancPluie.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property

    Public Property AfficherFeuDamier() As Boolean
        Get
            Return pbFeuDamier.Visible
        End Get
        Set(ByVal Valeur As Boolean)
            pbFeuDamier.Visible = Valeur
            CalculerTaillePanel()
        End Set
    End Property
#End Region

    Public Property Stand() As Boolean
        Get
            Return _Stand
        End Get
        Set(ByVal Valeur As Boolean)
            _Stand = Valeur
        End Set
    End Property

    Public Property CouleurFeu() As EnumCouleurFeu
        Get
            Return _CouleurFeu
        End Get
        Set(ByVal Valeur As EnumCouleurFeu)
            _CouleurFeu = Valeur
            ' Clearing blinking ends up calling AfficherFeu, so the picture follows the new colour
            ' and any black blink phase stops. The field must be set first because AfficherFeu
            ' reads it.
            Clignotement = False
        End Set
    End Property

    ''' <summary>
    ''' There is no getter and the blink state is not stored, so a caller blinks the light by
    ''' alternating: True shows FeuNoir2, then False shows the picture for _CouleurFeu again.
    ''' </summary>
    Public WriteOnly Property Clignotement() As Boolean
        Set(ByVal Valeur As Boolean)
            If Valeur = True Then
                pbFeu.Image = My.Resources.FeuNoir2
            Else
                AfficherFeu()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Texte; nothing in this control puts it on the label.
    ''' </summary>
    Public Property TextePerso() As String
        Get
            Return _TextePerso
        End Get
        Set(Valeur As String)
            _TextePerso = Valeur
        End Set
    End Property

    Public Property Texte() As String
        Get
            Return lblTexte.Text
        End Get
        Set(Valeur As String)
            lblTexte.Text = Valeur
        End Set
    End Property

    Public Property CouleurFondTexte() As Color
        Get
            Return lblTexte.BackColor
        End Get
        Set(Valeur As Color)
            lblTexte.BackColor = Valeur
        End Set
    End Property

    Public Property CouleurTexte() As Color
        Get
            Return lblTexte.ForeColor
        End Get
        Set(Valeur As Color)
            lblTexte.ForeColor = Valeur
        End Set
    End Property

    Public Property CouleurFondFeu() As Color
        Get
            Return Me.BackColor
        End Get
        Set(Valeur As Color)
            Me.BackColor = Valeur
            ' The button panel gets the same colour so the strip blends with the rest of the
            ' control.
            flpChoixFeu.BackColor = Valeur
        End Set
    End Property

#End Region

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        _Deplacement = False
        Numero = 1
        ' Going through the property rather than the field makes the black picture appear at
        ' creation, instead of leaving pbFeu without the image.
        CouleurFeu = EnumCouleurFeu.Noir
        _TextePerso = ""
    End Sub

    Private Sub ControleFeu_Layout(sender As Object, e As LayoutEventArgs) Handles Me.Layout
        ' Centres the light horizontally with integer division, e.g. control width 101 and picture
        ' width 40 give Left = 61 \ 2 = 30.
        pbFeu.Left = (Me.Width - pbFeu.Width) \ 2
    End Sub

    Private Sub ControleFeu_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Buttons set while the form was hidden were counted as hidden.
        CalculerTaillePanel()
    End Sub

    Private Sub ControleFeu_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' Draws the separator 2 px above the button panel across the full control width, on every
        ' repaint.
        e.Graphics.DrawLine(Pens.DimGray, 0, flpChoixFeu.Top - 2, Me.Width, flpChoixFeu.Top - 2)
    End Sub

    Private Sub pbFeuVert_Click(sender As Object, e As EventArgs) Handles pbFeuVert.Click, pbFeuSafetyCar.Click, pbFeuRouge.Click, pbFeuNoir.Click, pbFeuJaune.Click, pbFeuDamier.Click, pbFeuChangementAdherence.Click, pbFeuBlancPluie.Click, pbFeuBleu.Click
        ' This local shadows the CouleurFeu property, so the assignments below never change the
        ' displayed light. Each sender in the Handles list is matched below, so the Noir default
        ' of 0 is never used by mistake.
        Dim CouleurFeu As EnumCouleurFeu

        If sender Is pbFeuVert Then
            CouleurFeu = EnumCouleurFeu.Vert
        ElseIf sender Is pbFeuJaune Then
            ' The single yellow button reports the blinking Jaune, not JauneFixe.
            CouleurFeu = EnumCouleurFeu.Jaune
        ElseIf sender Is pbFeuDamier Then
            CouleurFeu = EnumCouleurFeu.Damier
        ElseIf sender Is pbFeuSafetyCar Then
            CouleurFeu = EnumCouleurFeu.SafetyCar
        ElseIf sender Is pbFeuRouge Then
            CouleurFeu = EnumCouleurFeu.Rouge
        ElseIf sender Is pbFeuBleu Then
            CouleurFeu = EnumCouleurFeu.Bleu
        ElseIf sender Is pbFeuNoir Then
            CouleurFeu = EnumCouleurFeu.Noir
        ElseIf sender Is pbFeuChangementAdherence Then
            CouleurFeu = EnumCouleurFeu.ChangementAdherence
        ElseIf sender Is pbFeuBlancPluie Then
            CouleurFeu = EnumCouleurFeu.BlancPluie
        End If

        RaiseEvent FeuCliquer(Me, New ControleFeuClicEventArgs(CouleurFeu))
    End Sub

    ''' <summary>
    ''' Answers whether the button for a colour is shown. JauneFixe and DemandeEtat match no case,
    ''' so the function falls through and returns the Boolean default, False. Since the getters read
    ''' Visible, every colour answers False while the control is hidden.
    ''' </summary>
    Public Function CouleurFeuDisponible(CouleurFeu As EnumCouleurFeu) As Boolean
        Select Case CouleurFeu
            Case EnumCouleurFeu.Noir
                Return AfficherFeuNoir
            Case EnumCouleurFeu.Rouge
                Return AfficherFeuRouge
            Case EnumCouleurFeu.Jaune
                Return AfficherFeuJauneFixe
            Case EnumCouleurFeu.SafetyCar
                Return AfficherFeuSafetyCar
            Case EnumCouleurFeu.Vert
                Return AfficherFeuVert
            Case EnumCouleurFeu.Bleu
                Return AfficherFeuBleu
            Case EnumCouleurFeu.BlancPluie
                Return AfficherFeuBlancPluie
            Case EnumCouleurFeu.Damier
                Return AfficherFeuDamier
            Case EnumCouleurFeu.ChangementAdherence
                Return AfficherFeuChangementAdherence
        End Select
    End Function

    ''' <summary>
    ''' Each row is 21 px. Up to five visible buttons use one row, more use two. Because the control
    ''' auto-sizes, this also resizes the panel.
    ''' </summary>
    Private Sub CalculerTaillePanel()

        Dim NbFeuVisible, i As Integer

        'On compte le nombre de feux visibles
        NbFeuVisible = 0
        For i = 0 To flpChoixFeu.Controls.Count - 1
            If flpChoixFeu.Controls(i).Visible Then NbFeuVisible += 1
        Next

        ' For example, 5 visible buttons give a 21 px panel, while 6 give 42. Any count above five
        ' also gives 42.
        If NbFeuVisible > 5 Then
            flpChoixFeu.Height = 42
        Else
            flpChoixFeu.Height = 21
        End If

    End Sub

#Region "Move"
    ''' <summary>
    ''' _Deplacement is True from a left press on the caption until any release. _CliqueDeplacement
    ''' holds the press point in label coordinates.
    ''' </summary>
    Private _Deplacement As Boolean
    Private _CliqueDeplacement As Point

    Private Sub lblTexte_MouseDown(sender As Object, e As MouseEventArgs) Handles lblTexte.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            _Deplacement = True
            _CliqueDeplacement = e.Location
        End If
    End Sub

    Private Sub lblTexte_MouseMove(sender As Object, e As MouseEventArgs) Handles lblTexte.MouseMove
        If _Deplacement Then
            ' Subtracting the press offset from the pointer gives where the label origin should
            ' now be. This point goes through screen coordinates into form client coordinates, so
            ' the grabbed point stays under the cursor.
            Dim NouvellePosition As Point = Me.FindForm.PointToClient(lblTexte.PointToScreen(Point.Subtract(e.Location, New Size(_CliqueDeplacement))))
            If NouvellePosition.X < 0 Then
                NouvellePosition.X = 0
            End If
            ' Keeps the control at least 25 px below the top of the form's client area.
            If NouvellePosition.Y < 25 Then
                NouvellePosition.Y = 25
            End If
            ' The right and bottom limits are applied after the left and top ones, so they win
            ' when the control is larger than the client area. For example, with a client width of
            ' 800, a control width of 150 and X = 700, X becomes 650.
            If NouvellePosition.X + Me.Width > Me.FindForm.ClientSize.Width Then
                NouvellePosition.X = Me.FindForm.ClientSize.Width - Me.Width
            End If
            If NouvellePosition.Y + Me.Height > Me.FindForm.ClientSize.Height Then
                NouvellePosition.Y = Me.FindForm.ClientSize.Height - Me.Height
            End If
            Me.Location = NouvellePosition
        End If
    End Sub

    Private Sub lblTexte_MouseUp(sender As Object, e As MouseEventArgs) Handles lblTexte.MouseUp
        ' Releasing any mouse button ends the drag.
        _Deplacement = False
    End Sub

#End Region

    Private Sub AfficherFeu()
        ' Jaune and JauneFixe share one picture, so blinking comes only from Clignotement.
        ' DemandeEtat matches no case and leaves the current image in place.
        Select Case _CouleurFeu
            Case EnumCouleurFeu.Vert
                pbFeu.Image = My.Resources.FeuVert2
            Case EnumCouleurFeu.Jaune, EnumCouleurFeu.JauneFixe
                pbFeu.Image = My.Resources.FeuJaune2
            Case EnumCouleurFeu.SafetyCar
                pbFeu.Image = My.Resources.SafetyCar2
            Case EnumCouleurFeu.Rouge
                pbFeu.Image = My.Resources.FeuRouge2
            Case EnumCouleurFeu.Bleu
                pbFeu.Image = My.Resources.FeuBleu2
            Case EnumCouleurFeu.Noir
                pbFeu.Image = My.Resources.FeuNoir2
            Case EnumCouleurFeu.BlancPluie
                pbFeu.Image = My.Resources.FeuBlancPluie2
            Case EnumCouleurFeu.Damier
                pbFeu.Image = My.Resources.FeuDamier2
            Case EnumCouleurFeu.ChangementAdherence
                pbFeu.Image = My.Resources.FeuChangementAdherence2
        End Select
    End Sub

End Class
