' Shows and edits the light settings held in FormMain.Parametres: background image, send count,
' which colour commands each light kind accepts, and the start procedure with its light addresses.
' The constructor fills every control with translated text and bound item lists, then LireDonnees
' copies the current settings into the controls and into three working Boolean arrays. cbFeu picks
' which of those arrays the checked list lbFeu shows and edits. The grid cells are turned to text
' while edited and back to integers after, each clamped to a byte address. Only btOK_Click writes
' everything back through EcrireDonnees.
Imports Chronelec

Public Class FormOptions

  ''' <summary>
  ''' Working colour settings for cbFeu choices 0, 1 and 2, indexed by colour command Id from 0 to
  ''' 10; they are filled by LireDonnees, changed through lbFeu_ItemCheck and handed over by
  ''' EcrireDonnees.
  ''' </summary>
  Public _ConfigurationFeuGeneral(10) As Boolean
  Public _ConfigurationFeuxPiste(10) As Boolean
  Public _ConfigurationFeuxStand(10) As Boolean


  Public Sub New()
    InitializeComponent()
    ' The lists and data sources must be in place before LireDonnees, which selects items by their
    ' Id values.
    AfficherTexteCulture()
    LireDonnees()
  End Sub


  Private Sub AfficherTexteCulture()
    ' One list is reused for every control; ToArray gives each control its own array, so the later
    ' Clear calls do not empty lists already bound.
    Dim ListeItem As New List(Of Controles.IntItem)
    Text = My.Resources.lang.Options
    '
    gbImageFond.Text = My.Resources.lang.ImageFond
    lblImageFond.Text = My.Resources.lang.SelectionnerImageFond
    lblModeImage.Text = My.Resources.lang.ModeImage & " :"
    ListeItem.Clear
    ' Ids are the stored ModeImage values and are deliberately out of display order.
    ListeItem.Add(New Controles.IntItem(PictureBoxSizeMode.Normal, My.Resources.lang.Normal))
    ListeItem.Add(New Controles.IntItem(PictureBoxSizeMode.CenterImage, My.Resources.lang.Centrer))
    ListeItem.Add(New Controles.IntItem(PictureBoxSizeMode.StretchImage, My.Resources.lang.Etirer))
    ListeItem.Add(New Controles.IntItem(PictureBoxSizeMode.Zoom, My.Resources.lang.Zoom))
    cbModeImage.ValueMember = "Id"
    cbModeImage.DisplayMember = "Valeur"
    cbModeImage.DataSource = ListeItem.ToArray()
    '
    gbParametresFeux.Text = My.Resources.lang.ParametresFeux
    lblNombreEnvoiMax.Text = My.Resources.lang.NombreEnvoiMax & " :"
    lblChoixCouleurs.Text = My.Resources.lang.ChoixCouleurs & " :"
    ListeItem.Clear
    ' These Ids 0, 1 and 2 choose the array that AfficherItemCocher shows and lbFeu_ItemCheck
    ' writes.
    ListeItem.Add(New Controles.IntItem(0, My.Resources.lang.Feu & " (" & My.Resources.lang.General & ")"))
    ListeItem.Add(New Controles.IntItem(1, My.Resources.lang.FeuPiste))
    ListeItem.Add(New Controles.IntItem(2, My.Resources.lang.FeuStand))
    cbFeu.ValueMember = "Id"
    cbFeu.DisplayMember = "Valeur"
    cbFeu.DataSource = ListeItem.ToArray()
    '
    ListeItem.Clear
    ' Each Id is a colour command and indexes the configuration arrays.
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.Noir, My.Resources.lang.Noir))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.Vert, My.Resources.lang.Vert))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.Jaune, My.Resources.lang.Jaune))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.SafetyCar, My.Resources.lang.SafetyCar))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.Rouge, My.Resources.lang.Rouge))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.Damier, My.Resources.lang.Damier))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.Bleu, My.Resources.lang.Bleu))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.ChangementAdherence, My.Resources.lang.ChangementAdherence))
    ListeItem.Add(New Controles.IntItem(ControleFeu.EnumCouleurFeu.BlancPluie, My.Resources.lang.Pluie))
    lbFeu.ValueMember = "Id"
    lbFeu.DisplayMember = "Valeur"
    lbFeu.DataSource = ListeItem.ToArray()
    '
    gbProcedureDepart.Text = My.Resources.lang.ProcedureDepart
    lblNombreFeuxDepart.Text = My.Resources.lang.NombreFeuxDepart & " :"
    lblExtinctionFeux.Text = My.Resources.lang.ExtinctionFeux & " :"
    ListeItem.Clear
    ' The grid gets one row per five start lights, so 5, 10 and 15 give 1, 2 and 3 rows.
    ListeItem.Add(New Controles.IntItem(5, "5"))
    ListeItem.Add(New Controles.IntItem(10, "10"))
    ListeItem.Add(New Controles.IntItem(15, "15"))
    cbNombreFeuxDepart.ValueMember = "Id"
    cbNombreFeuxDepart.DisplayMember = "Valeur"
    cbNombreFeuxDepart.DataSource = ListeItem.ToArray()
    '
    lblNumeroFeux.Text = My.Resources.lang.NumeroFeuUtiliser & " :"
    ' The five address columns come first and the general address column last; the read and write
    ' loops rely on that last position.
    colAdresse1.HeaderText = My.Resources.lang.Adresse & " 1"
    colAdresse2.HeaderText = My.Resources.lang.Adresse & " 2"
    colAdresse3.HeaderText = My.Resources.lang.Adresse & " 3"
    colAdresse4.HeaderText = My.Resources.lang.Adresse & " 4"
    colAdresse5.HeaderText = My.Resources.lang.Adresse & " 5"
    colAdresseGenerale.HeaderText = My.Resources.lang.AdresseGenerale
    '
    btOK.Text = My.Resources.lang.OK
    btAnnuler.Text = My.Resources.lang.Annuler
    '
    OpenFileDialog.Filter = My.Resources.lang.FichiersImages & " (*.bmp;*.jpg;*.gif;*.png)|*.bmp;*.jpg;*.gif;*.png"
  End Sub

  Private Sub LireDonnees()
    Dim I As Integer
    Dim J As Integer
    Dim Index As Integer
    '
    With FormMain.Parametres
      txtImageFond.Text = .ImageFond
      cbModeImage.SelectedValue = CInt(.ModeImage)
      numNombreEnvoiMax.Value = .NombreEnvoiMax
      ' The settings' arrays are copied, so checks changed here leave FormMain.Parametres
      ' untouched until OK is pressed.
      Array.Copy(.ConfigurationFeuGeneral, _ConfigurationFeuGeneral, .ConfigurationFeuGeneral.Length)
      Array.Copy(.ConfigurationFeuxPiste, _ConfigurationFeuxPiste, .ConfigurationFeuxPiste.Length)
      Array.Copy(.ConfigurationFeuxStand, _ConfigurationFeuxStand, .ConfigurationFeuxStand.Length)
      ' SelectedIndexChanged fires only when the selection changes, so the checks are loaded by a
      ' direct call as well.
      cbFeu.SelectedValue = 0
      AfficherItemCocher
      ' RowCount follows this value through cbNombreFeuxDepart_SelectedValueChanged, so it is set
      ' before the loop below reads RowCount.
      cbNombreFeuxDepart.SelectedValue = .NombreFeuxDepart
      numTempoMin.Value = .TempoMinFeuxDepart
      numTempoMax.Value = .TempoMaxFeuxDepart
      '
      For I = 0 To dgvNumeroFeux.RowCount - 1
        For J = 0 To dgvNumeroFeux.ColumnCount - 1
          If J <> dgvNumeroFeux.ColumnCount - 1 Then
            ' Addresses are stored row after row, five per row: row 1, column 2 reads entry 1 * 5
            ' + 2 = 7. Entries beyond the stored list show 0.
            Index = I * 5 + J
            If Index < .NumeroFeuxDepart.Count Then
              dgvNumeroFeux.Rows.Item(I).Cells(J).Value = .NumeroFeuxDepart(Index)
            Else
              dgvNumeroFeux.Rows.Item(I).Cells(J).Value = 0
            End If
          Else
            ' The last column holds one general address per row, taken from its own list by row
            ' number.
            If I < .NumeroFeuxDepartCommandeGenerale.Count Then
              dgvNumeroFeux.Rows.Item(I).Cells(J).Value = .NumeroFeuxDepartCommandeGenerale(I)
            Else
              dgvNumeroFeux.Rows.Item(I).Cells(J).Value = 0
            End If
          End If
        Next
      Next
    End With
  End Sub

  Private Sub EcrireDonnees()
    Dim I As Integer
    Dim J As Integer
    '
    With FormMain.Parametres
      .ImageFond = txtImageFond.Text
      .ModeImage = cbModeImage.SelectedValue
      .NombreEnvoiMax = numNombreEnvoiMax.Value
      ' The form's arrays are handed over as they are, not copied, so the settings and this form
      ' share them from here on.
      .ConfigurationFeuGeneral = _ConfigurationFeuGeneral
      .ConfigurationFeuxPiste = _ConfigurationFeuxPiste
      .ConfigurationFeuxStand = _ConfigurationFeuxStand
      .NombreFeuxDepart = CInt(cbNombreFeuxDepart.SelectedValue)
      ' The two delays are stored in order whatever way they were entered: min 5 and max 2 are
      ' saved as min 2 and max 5.
      If numTempoMin.Value <= numTempoMax.Value Then
        .TempoMinFeuxDepart = numTempoMin.Value
        .TempoMaxFeuxDepart = numTempoMax.Value
      Else
        .TempoMinFeuxDepart = numTempoMax.Value
        .TempoMaxFeuxDepart = numTempoMin.Value
      End If
      ' Both lists are rebuilt from the grid in row order, giving five addresses and one general
      ' address per row, the same layout LireDonnees reads.
      .NumeroFeuxDepart.Clear
      .NumeroFeuxDepartCommandeGenerale.Clear
      For I = 0 To dgvNumeroFeux.RowCount - 1
        For J = 0 To dgvNumeroFeux.ColumnCount - 1
          If J <> dgvNumeroFeux.ColumnCount - 1 Then
            ' The grid's rule keeps each address from 0 to 255, as CByte requires.
            .NumeroFeuxDepart.Add(CByte(dgvNumeroFeux.Rows.Item(I).Cells(J).Value))
          Else
            .NumeroFeuxDepartCommandeGenerale.Add(CByte(dgvNumeroFeux.Rows.Item(I).Cells(J).Value))
          End If
        Next
      Next
    End With
  End Sub


  Private Sub btParcourir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btParcourir.Click
    If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
      txtImageFond.Text = OpenFileDialog.FileName
    End If
  End Sub

  Private Sub btSupprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSupprimer.Click
    txtImageFond.Text = ""
  End Sub

  Private Sub AfficherItemCocher()
    ' SetItemChecked raises ItemCheck; detaching the handler keeps the loading of checks from
    ' writing back into the arrays.
    RemoveHandler lbFeu.ItemCheck, AddressOf lbFeu_ItemCheck
    Dim CodeFeu As Integer = CInt(cbFeu.SelectedValue)
    Dim ConfigurationFeu() As Boolean
    If CodeFeu = 0 Then
      ConfigurationFeu = _ConfigurationFeuGeneral
    ElseIf CodeFeu = 1 Then
      ConfigurationFeu = _ConfigurationFeuxPiste
    Else
      ConfigurationFeu = _ConfigurationFeuxStand
    End If
    '
    Dim Item As Controles.IntItem
    For I As Integer = 0 To lbFeu.Items.Count - 1
      Item = DirectCast(lbFeu.Items(I), Controles.IntItem)
      ' Each check comes from the array slot of the item's colour Id, so every Id in lbFeu must
      ' lie within 0 to 10.
      lbFeu.SetItemChecked(I, ConfigurationFeu(Item.Id))
    Next
    '
    AddHandler lbFeu.ItemCheck, AddressOf lbFeu_ItemCheck
  End Sub

  Private Sub cbFeu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFeu.SelectedIndexChanged
    ' While the list is being bound there may be no selected item yet.
    If cbFeu.SelectedItem IsNot Nothing Then
      AfficherItemCocher()
    End If
  End Sub

  Private Sub lbFeu_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lbFeu.ItemCheck
    Dim Couleur As Boolean
    ' ItemCheck fires before the check changes, so NewValue is the state being set; any state
    ' other than Checked is stored as False.
    If e.NewValue = CheckState.Checked Then
      Couleur = True
    Else
      Couleur = False
    End If
    Dim CodeFeu As Integer = CInt(cbFeu.SelectedValue)
    '
    Dim Item As Controles.IntItem = DirectCast(lbFeu.Items(e.Index), Controles.IntItem)
    If CodeFeu = 0 Then
      _ConfigurationFeuGeneral(Item.Id) = Couleur
    ElseIf CodeFeu = 1 Then
      _ConfigurationFeuxPiste(Item.Id) = Couleur
    Else
      _ConfigurationFeuxStand(Item.Id) = Couleur
    End If
  End Sub

  ''' <summary>
  ''' The same handler also runs when the header height changes, so the grid height is recomputed
  ''' with it.
  ''' </summary>
  Private Sub cbNombreFeuxDepart_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNombreFeuxDepart.SelectedValueChanged, dgvNumeroFeux.ColumnHeadersHeightChanged
    If cbNombreFeuxDepart.SelectedValue IsNot Nothing Then
      ' The grid is sized to show all rows with no scrolling: 10 lights give 2 rows and a height
      ' of header plus twice a row height.
      dgvNumeroFeux.RowCount = CInt(cbNombreFeuxDepart.SelectedValue) \ 5
      dgvNumeroFeux.Height = dgvNumeroFeux.ColumnHeadersHeight + dgvNumeroFeux.Rows(0).Height * dgvNumeroFeux.RowCount
    End If
  End Sub

  Private Sub dgvNumeroFeux_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvNumeroFeux.CellValidating
    ' Only an active edit is corrected: the typed text is replaced by its clamped address, so
    ' "300" or "abc" shows as "0".
    If dgvNumeroFeux.EditingControl IsNot Nothing Then
      If Not dgvNumeroFeux.Rows(e.RowIndex).IsNewRow Then
        Dim I As Integer = 0
        '
        If e.FormattedValue IsNot Nothing Then
          I = LireAdresse(e.FormattedValue.ToString())
        End If
        '
        dgvNumeroFeux.EditingControl.Text = I.ToString()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Mono reads the text typed as a value of the type the cell holds, and stores it before
  ''' CellValidating: a cell holding a number refuses letters and keeps a negative. The value is
  ''' held as text while it is edited, and the same rule is applied to the value stored.
  ''' </summary>
  Private Sub dgvNumeroFeux_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvNumeroFeux.CellBeginEdit
    With dgvNumeroFeux.Rows(e.RowIndex).Cells(e.ColumnIndex)
      If .Value IsNot Nothing Then .Value = .Value.ToString()
    End With
  End Sub

  Private Sub dgvNumeroFeux_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvNumeroFeux.CellEndEdit
    With dgvNumeroFeux.Rows(e.RowIndex).Cells(e.ColumnIndex)
      ' Undoes CellBeginEdit: the text left in the cell goes back to an Integer through the same
      ' clamp; an empty cell gives 0.
      .Value = LireAdresse(CStr(.Value))
    End With
  End Sub

  ''' <summary>
  ''' The grid's rule for an address typed: TryParse leaves 0 on failure, so "abc" becomes 0, and
  ''' so do "-3" and "300", which a Byte cannot hold.
  ''' </summary>
  Private Shared Function LireAdresse(Texte As String) As Integer
    Dim I As Integer = 0
    Integer.TryParse(Texte, I)
    Return If(I < 0 OrElse I > Byte.MaxValue, 0, I)
  End Function
  
  Private Sub dgvNumeroFeux_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvNumeroFeux.RowValidating
    '
    With dgvNumeroFeux.Rows(e.RowIndex)
      ' Clear the row error in case the user presses ESC.   
      .ErrorText = String.Empty
      '
      If Not .IsNewRow Then
        ' The current cell's value is stored back as an Integer, text such as "12" becoming 12 and
        ' unreadable text 0.
        Dim I As Integer = 0
        '
        If .Cells(e.ColumnIndex).Value IsNot Nothing Then
          Integer.TryParse(.Cells(e.ColumnIndex).Value.ToString(), I)
        End If
        '
        .Cells(e.ColumnIndex).Value = I
      End If
    End With
  End Sub

  Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
    ' The only place the edits reach FormMain.Parametres; before this they live only in the
    ' controls and the form's arrays.
    EcrireDonnees()
  End Sub


End Class
