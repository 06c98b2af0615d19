''' <summary>
''' Runs a start-light sequence both on screen and on the physical lights. A start click lights the
''' reds one step per second up to five; after a random hold, all reds go dark. A second click
''' during the countdown cancels it into a yellow-blink state. Timer1 drives every step, and its
''' Tick handler uses _ProcedureEnCours to choose between the countdown and the blink. Each display
''' method updates the pbFeu pictures, gathers device numbers from FormMain.Parametres, queues one
''' colour command through FormMain.FeuxEnvoi when asked, and then mirrors the change on
''' FormMain.Panneau.
''' </summary>
Public Class FormProcedureDepart
    ''' <summary>
    ''' Current step of the red countdown, from 1 to 5. Reaching 5 switches Timer1 to the random
    ''' hold, and the next tick ends the sequence.
    ''' </summary>
    Private _NumeroFeuRouge As Integer
    ''' <summary>
    ''' True only between a start click and the end of the countdown, a cancel click or the off
    ''' button. Timer1_Tick reads it to pick the countdown or the yellow blink.
    ''' </summary>
    Private _ProcedureEnCours As Boolean
    ''' <summary>
    ''' Blink phase for the first row: True draws yellow pictures and False draws black. It is
    ''' flipped on each tick while no countdown runs and is not reset at cancel, so the first phase
    ''' drawn depends on where the last blink stopped.
    ''' </summary>
    Private _ClignotementJaune As Boolean
    Public Sub New()

        ' Cet appel est requis par la conception de Designer.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        AfficherTexteCulture()
        InitialiserFeux()
    End Sub
    Private Sub AfficherTexteCulture()
        Me.Text = My.Resources.lang.ProcedureDepart
        btDemarrer.Text = My.Resources.lang.Demarrer
        btEteindre.Text = My.Resources.lang.Eteindre
    End Sub
    Private Sub InitialiserFeux()
        ' Hides the pictures beyond the configured count: with NombreFeuxDepart at 5, pbFeu6 to
        ' pbFeu15 are hidden, and at 15 the loop runs zero times. EffacerFeux later relies on
        ' Visible to skip these.
        For indexCtrl As Integer = FormMain.Parametres.NombreFeuxDepart + 1 To 15
            CType(Me.Controls("pbFeu" & indexCtrl.ToString()), PictureBox).Visible = False
        Next
        ' Both buttons are disabled while the radio modem is in read mode, so no sequence can be
        ' started or switched off from this form.
        btDemarrer.Enabled = Not FormMain.Parametres.ModemRadio.ModeLecture
        btEteindre.Enabled = btDemarrer.Enabled
    End Sub

    ''' <summary>
    ''' Ends any countdown or blink. Timer1 stops, so no further Tick changes the lights, and the
    ''' start button is relabelled.
    ''' </summary>
    Private Sub InitialiserProcedure()
        _ProcedureEnCours = False
        Timer1.Stop()
        btDemarrer.Text = My.Resources.lang.Demarrer
    End Sub
    Private Sub btDemarrer_Click(sender As Object, e As EventArgs) Handles btDemarrer.Click
        ' The same button starts a sequence or, while one runs, cancels it, as _ProcedureEnCours
        ' decides.
        If Not _ProcedureEnCours Then
            ' Clears every visible light first and sends black, so a fresh countdown never starts
            ' over lights left red or yellow by a previous run.
            EffacerFeux(True)
            _ProcedureEnCours = True
            _NumeroFeuRouge = 1
            AfficherFeuRouge(True)
            ' Red 1 is shown immediately, then ticks every 1000 ms add reds 2 to 5, so red 5
            ' appears about four seconds after the click.
            Timer1.Interval = 1000
            Timer1.Start()
            btDemarrer.Text = My.Resources.lang.Annuler
        Else
            ' Cancel path: the timer is left running and only slowed to 500 ms, so later ticks
            ' fall into the blink branch of Timer1_Tick. The first row is commanded yellow and any
            ' further rows red.
            _ProcedureEnCours = False
            AfficherFeuxJaunes(True)
            AfficherFeuxRouges(True)
            Timer1.Interval = 500
            btDemarrer.Text = My.Resources.lang.Demarrer
        End If
    End Sub

    Private Sub btEteindre_Click(sender As Object, e As EventArgs) Handles btEteindre.Click
        InitialiserProcedure()
        EffacerFeux(True)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If _ProcedureEnCours Then
            ' During the countdown, each tick adds one red step until step 5; the tick after red 5
            ' is the one that turns the reds off.
            If _NumeroFeuRouge <> 5 Then
                _NumeroFeuRouge += 1
                AfficherFeuRouge(True)
                If _NumeroFeuRouge = 5 Then
                    Dim rand As New Random
                    ' The hold before lights-out is drawn in milliseconds from the configured
                    ' seconds. For example, a minimum of 1 and a maximum of 3 give an interval
                    ' from 1000 to 2999 ms, since Random.Next excludes its upper bound. The
                    ' minimum must not exceed the maximum, or Random.Next throws.
                    Timer1.Interval = rand.Next(CInt(FormMain.Parametres.TempoMinFeuxDepart * 1000), CInt(FormMain.Parametres.TempoMaxFeuxDepart * 1000))
                End If
            Else
                ' Lights out: only the rows that were red are cleared and commanded black, then
                ' the procedure resets and the timer stops.
                EffacerFeuxRouges(True)
                InitialiserProcedure()
            End If
        Else
            ' Blink branch: flipping the phase and redrawing with EnvoiCommande False changes only
            ' the pictures and the panel. The yellow command sent at cancel is not repeated.
            _ClignotementJaune = Not _ClignotementJaune
            AfficherFeuxJaunes(False)
        End If
    End Sub

    ''' <summary>
    ''' Turns every visible picture black and, when EnvoiCommande is True, queues one black command
    ''' for all the device numbers found. Hidden pictures contribute neither an image change nor a
    ''' device number.
    ''' </summary>
    Private Sub EffacerFeux(Optional EnvoiCommande As Boolean = True)
        Dim indexFeu As Integer = 0
        Dim Feu As PictureBox
        Dim ListeFeux As New List(Of Byte)
        Dim indexListeFeux As Integer

        While indexFeu <= 14
            Feu = CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox)
            If Feu.Visible Then
                Feu.Image = My.Resources.FeuNoir2
                ' Row of the light: indexes 0-4 give 0, 5-9 give 1 and 10-14 give 2. This selects
                ' that row's entry in NumeroFeuxDepartCommandeGenerale.
                indexListeFeux = indexFeu \ 5
                ' A non-zero row-wide number takes precedence and, thanks to the Contains check,
                ' is added once for the whole row. Only when it is missing or zero is the light's
                ' own NumeroFeuxDepart entry used; for example, index 7 with a row-1 entry of 0
                ' sends NumeroFeuxDepart(7). Zero entries are never sent.
                If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                    If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                    End If
                ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                    ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                End If
            End If

            indexFeu += 1
        End While

        ' No command is queued when nothing qualified, but the panel is still told below.
        If EnvoiCommande AndAlso ListeFeux.Count <> 0 Then
            FormMain.FeuxEnvoi.AjouterFeuEnvoi(ListeFeux.ToArray, ControleFeu.EnumCouleurFeu.Noir, False)
        End If

        FormMain.Panneau.ProcedureDepartEteindreFeux()
    End Sub

    ''' <summary>
    ''' Paints the current step red and queues a red command for those lights' own NumeroFeuxDepart
    ''' entries. Unlike the other methods, it never uses the row-wide numbers.
    ''' </summary>
    Private Sub AfficherFeuRouge(Optional EnvoiCommande As Boolean = True)
        Dim ListeFeux As New List(Of Byte)
        Dim indexFeu As Integer

        ' Which rows count down depends on the configured count: with 5, the single row; with 10,
        ' rows one and two; with 15, only rows two and three, leaving row one for the yellows. Any
        ' other count paints nothing and sends nothing, though the panel is still notified.
        Select Case FormMain.Parametres.NombreFeuxDepart
            Case 5
                CType(Me.Controls("pbFeu" & _NumeroFeuRouge.ToString), PictureBox).Image = My.Resources.FeuRouge2
                indexFeu = _NumeroFeuRouge - 1
                If indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso
                    FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 Then
                    If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                End If
            Case 10
                CType(Me.Controls("pbFeu" & _NumeroFeuRouge.ToString()), PictureBox).Image = My.Resources.FeuRouge2
                indexFeu = _NumeroFeuRouge - 1
                If indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso
                    FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 Then
                    If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                End If
                CType(Me.Controls("pbFeu" & (_NumeroFeuRouge + 5).ToString()), PictureBox).Image = My.Resources.FeuRouge2
                indexFeu = _NumeroFeuRouge + 5 - 1
                If indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso
                    FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 Then
                    If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                End If
            ' Example with 15 lights at step 3: pbFeu8 and pbFeu13 turn red, reading
            ' NumeroFeuxDepart(7) and NumeroFeuxDepart(12).
            Case 15
                CType(Me.Controls("pbFeu" & (_NumeroFeuRouge + 5).ToString()), PictureBox).Image = My.Resources.FeuRouge2
                indexFeu = _NumeroFeuRouge + 5 - 1
                If indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso
                    FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 Then
                    If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                End If
                CType(Me.Controls("pbFeu" & (_NumeroFeuRouge + 10).ToString()), PictureBox).Image = My.Resources.FeuRouge2
                indexFeu = _NumeroFeuRouge + 10 - 1
                If indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso
                    FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 Then
                    If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                End If
        End Select

        If EnvoiCommande AndAlso ListeFeux.Count <> 0 Then
            FormMain.FeuxEnvoi.AjouterFeuEnvoi(ListeFeux.ToArray, ControleFeu.EnumCouleurFeu.Rouge, False)
        End If

        ' The panel receives the step number, 1 to 5, rather than the picture indexes.
        FormMain.Panneau.ProcedureDepartFeuRouge(_NumeroFeuRouge)
    End Sub

    ''' <summary>
    ''' Draws the first row, pbFeu1 to pbFeu5, in the current blink phase. The command colour is
    ''' always yellow whatever the phase, so the phase only affects the pictures and the panel.
    ''' </summary>
    Private Sub AfficherFeuxJaunes(Optional EnvoiCommande As Boolean = True)
        Dim indexFeu As Integer = 0
        Dim Feu As PictureBox

        Dim indexListeFeux As Integer
        Dim ListeFeux As New List(Of Byte)

        While indexFeu <= 4
            Feu = CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox)
            If _ClignotementJaune Then
                Feu.Image = My.Resources.FeuJaune2
            Else
                Feu.Image = My.Resources.FeuNoir2
            End If
            ' For indexes 0 to 4 the row is always 0, so a non-zero first row-wide number replaces
            ' all five individual numbers.
            indexListeFeux = indexFeu \ 5
            If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                    ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                End If
            ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
            End If
            indexFeu += 1
        End While

        If EnvoiCommande AndAlso ListeFeux.Count <> 0 Then
            FormMain.FeuxEnvoi.AjouterFeuEnvoi(ListeFeux.ToArray, ControleFeu.EnumCouleurFeu.Jaune, False)
        End If

        FormMain.Panneau.ProcedureDepartFeuxJaunes(_ClignotementJaune)
    End Sub

    ''' <summary>
    ''' Used at cancel: paints every row after the first red in one go and reports step 5 to the
    ''' panel, matching the state of a completed countdown.
    ''' </summary>
    Private Sub AfficherFeuxRouges(Optional EnvoiCommande As Boolean = True)
        Dim ListeFeux As New List(Of Byte)
        Dim indexFeu As Integer
        Dim indexListeFeux As Integer

        Select Case FormMain.Parametres.NombreFeuxDepart
            Case 10
                indexFeu = 5
                While indexFeu <= 9
                    CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox).Image = My.Resources.FeuRouge2
                    indexListeFeux = indexFeu \ 5
                    If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                        If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                            ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                        End If
                    ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))

                    End If
                    indexFeu += 1
                End While

            Case 15
                indexFeu = 5
                While indexFeu <= 14
                    CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox).Image = My.Resources.FeuRouge2
                    indexListeFeux = indexFeu \ 5
                    If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                        If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                            ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                        End If
                    ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))

                    End If
                    indexFeu += 1
                End While
            ' With 5 lights the only row belongs to the yellows, so nothing is painted red and the
            ' list stays empty; the panel is still given step 5.
            Case 5

        End Select

        If EnvoiCommande AndAlso ListeFeux.Count <> 0 Then
            FormMain.FeuxEnvoi.AjouterFeuEnvoi(ListeFeux.ToArray, ControleFeu.EnumCouleurFeu.Rouge, False)
        End If

        FormMain.Panneau.ProcedureDepartFeuRouge(5)
    End Sub

    ''' <summary>
    ''' Clears exactly the rows that AfficherFeuRouge paints for the configured count and queues one
    ''' black command. Unlike in EffacerFeux, pictures are set regardless of Visible.
    ''' </summary>
    Private Sub EffacerFeuxRouges(Optional EnvoiCommande As Boolean = True)
        Dim ListeFeux As New List(Of Byte)
        Dim indexFeu As Integer
        Dim indexListeFeux As Integer

        Select Case FormMain.Parametres.NombreFeuxDepart
            Case 5
                indexFeu = 0
                While indexFeu <= 4
                    CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox).Image = My.Resources.FeuNoir2
                    indexListeFeux = indexFeu \ 5
                    If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                        If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                            ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                        End If
                    ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                    indexFeu += 1
                End While
            Case 10
                indexFeu = 0
                While indexFeu <= 9
                    CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox).Image = My.Resources.FeuNoir2
                    indexListeFeux = indexFeu \ 5
                    If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                        If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                            ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                        End If
                    ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                    indexFeu += 1
                End While
            ' With 15 lights row one is skipped, because it never turned red during the countdown.
            Case 15
                indexFeu = 5
                While indexFeu <= 14
                    CType(Me.Controls("pbFeu" + (indexFeu + 1).ToString), PictureBox).Image = My.Resources.FeuNoir2
                    indexListeFeux = indexFeu \ 5
                    If indexListeFeux < FormMain.Parametres.NumeroFeuxDepartCommandeGenerale.Count AndAlso FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux) <> 0 Then
                        If Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux)) Then
                            ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepartCommandeGenerale(indexListeFeux))
                        End If
                    ElseIf indexFeu < FormMain.Parametres.NumeroFeuxDepart.Count AndAlso FormMain.Parametres.NumeroFeuxDepart(indexFeu) <> 0 AndAlso Not ListeFeux.Contains(FormMain.Parametres.NumeroFeuxDepart(indexFeu)) Then
                        ListeFeux.Add(FormMain.Parametres.NumeroFeuxDepart(indexFeu))
                    End If
                    indexFeu += 1
                End While
        End Select

        If EnvoiCommande AndAlso ListeFeux.Count <> 0 Then
            FormMain.FeuxEnvoi.AjouterFeuEnvoi(ListeFeux.ToArray, ControleFeu.EnumCouleurFeu.Noir, False)
        End If

        FormMain.Panneau.ProcedureDepartEteindreFeux()
    End Sub

End Class
