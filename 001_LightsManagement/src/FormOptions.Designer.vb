<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOptions
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.btOK = New System.Windows.Forms.Button()
    Me.btAnnuler = New System.Windows.Forms.Button()
    Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
    Me.gbProcedureDepart = New Chronelec.Controles.GroupBox()
    Me.lblNumeroFeux = New System.Windows.Forms.Label()
    Me.dgvNumeroFeux = New System.Windows.Forms.DataGridView()
    Me.colAdresse1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colAdresse2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colAdresse3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colAdresse4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colAdresse5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.colAdresseGenerale = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.lblTempoMaxUnite = New System.Windows.Forms.Label()
    Me.lblNombreFeuxDepart = New System.Windows.Forms.Label()
    Me.lblTempoMinUnite = New System.Windows.Forms.Label()
    Me.cbNombreFeuxDepart = New Chronelec.Controles.ComboBox()
    Me.numTempoMax = New System.Windows.Forms.NumericUpDown()
    Me.numTempoMin = New System.Windows.Forms.NumericUpDown()
    Me.lblExtinctionFeux = New System.Windows.Forms.Label()
    Me.gbParametresFeux = New Chronelec.Controles.GroupBox()
    Me.cbFeu = New Chronelec.Controles.ComboBox()
    Me.lblChoixCouleurs = New System.Windows.Forms.Label()
    Me.numNombreEnvoiMax = New System.Windows.Forms.NumericUpDown()
    Me.lblNombreEnvoiMax = New System.Windows.Forms.Label()
    Me.lbFeu = New System.Windows.Forms.CheckedListBox()
    Me.gbImageFond = New Chronelec.Controles.GroupBox()
    Me.lblImageFond = New System.Windows.Forms.Label()
    Me.lblModeImage = New System.Windows.Forms.Label()
    Me.btParcourir = New System.Windows.Forms.Button()
    Me.cbModeImage = New Chronelec.Controles.ComboBox()
    Me.btSupprimer = New System.Windows.Forms.Button()
    Me.txtImageFond = New System.Windows.Forms.TextBox()
    Me.gbProcedureDepart.SuspendLayout
    CType(Me.dgvNumeroFeux,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.numTempoMax,System.ComponentModel.ISupportInitialize).BeginInit
    CType(Me.numTempoMin,System.ComponentModel.ISupportInitialize).BeginInit
    Me.gbParametresFeux.SuspendLayout
    CType(Me.numNombreEnvoiMax,System.ComponentModel.ISupportInitialize).BeginInit
    Me.gbImageFond.SuspendLayout
    Me.SuspendLayout
    '
    'btOK
    '
    Me.btOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.btOK.Location = New System.Drawing.Point(274, 608)
    Me.btOK.Name = "btOK"
    Me.btOK.Size = New System.Drawing.Size(75, 23)
    Me.btOK.TabIndex = 3
    Me.btOK.Text = "btOK"
    Me.btOK.UseVisualStyleBackColor = true
    '
    'btAnnuler
    '
    Me.btAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
    Me.btAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.btAnnuler.Location = New System.Drawing.Point(355, 608)
    Me.btAnnuler.Name = "btAnnuler"
    Me.btAnnuler.Size = New System.Drawing.Size(75, 23)
    Me.btAnnuler.TabIndex = 4
    Me.btAnnuler.Text = "btAnnuler"
    Me.btAnnuler.UseVisualStyleBackColor = true
    '
    'OpenFileDialog
    '
    Me.OpenFileDialog.RestoreDirectory = true
    '
    'gbProcedureDepart
    '
    Me.gbProcedureDepart.Controls.Add(Me.lblNumeroFeux)
    Me.gbProcedureDepart.Controls.Add(Me.dgvNumeroFeux)
    Me.gbProcedureDepart.Controls.Add(Me.lblTempoMaxUnite)
    Me.gbProcedureDepart.Controls.Add(Me.lblNombreFeuxDepart)
    Me.gbProcedureDepart.Controls.Add(Me.lblTempoMinUnite)
    Me.gbProcedureDepart.Controls.Add(Me.cbNombreFeuxDepart)
    Me.gbProcedureDepart.Controls.Add(Me.numTempoMax)
    Me.gbProcedureDepart.Controls.Add(Me.numTempoMin)
    Me.gbProcedureDepart.Controls.Add(Me.lblExtinctionFeux)
    Me.gbProcedureDepart.DoubleBuffered = false
    Me.gbProcedureDepart.Image = My.Resources.Resources.Feu24x24
    Me.gbProcedureDepart.Location = New System.Drawing.Point(12, 359)
    Me.gbProcedureDepart.Name = "gbProcedureDepart"
    Me.gbProcedureDepart.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
    Me.gbProcedureDepart.Size = New System.Drawing.Size(415, 229)
    Me.gbProcedureDepart.TabIndex = 2
    Me.gbProcedureDepart.Text = "gbProcedureDepart"
    Me.gbProcedureDepart.UtiliserGDI = true
    '
    'lblNumeroFeux
    '
    Me.lblNumeroFeux.AutoSize = true
    Me.lblNumeroFeux.Location = New System.Drawing.Point(24, 95)
    Me.lblNumeroFeux.Margin = New System.Windows.Forms.Padding(3)
    Me.lblNumeroFeux.Name = "lblNumeroFeux"
    Me.lblNumeroFeux.Size = New System.Drawing.Size(77, 13)
    Me.lblNumeroFeux.TabIndex = 167
    Me.lblNumeroFeux.Text = "lblNumeroFeux"
    '
    'dgvNumeroFeux
    '
    Me.dgvNumeroFeux.AllowUserToAddRows = false
    Me.dgvNumeroFeux.AllowUserToDeleteRows = false
    Me.dgvNumeroFeux.AllowUserToResizeColumns = false
    Me.dgvNumeroFeux.AllowUserToResizeRows = false
    Me.dgvNumeroFeux.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.dgvNumeroFeux.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.dgvNumeroFeux.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.dgvNumeroFeux.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAdresse1, Me.colAdresse2, Me.colAdresse3, Me.colAdresse4, Me.colAdresse5, Me.colAdresseGenerale})
    Me.dgvNumeroFeux.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
    Me.dgvNumeroFeux.Location = New System.Drawing.Point(24, 114)
    Me.dgvNumeroFeux.MultiSelect = false
    Me.dgvNumeroFeux.Name = "dgvNumeroFeux"
    Me.dgvNumeroFeux.RowHeadersVisible = false
    Me.dgvNumeroFeux.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
    Me.dgvNumeroFeux.Size = New System.Drawing.Size(377, 103)
    Me.dgvNumeroFeux.TabIndex = 3
    '
    'colAdresse1
    '
    Me.colAdresse1.HeaderText = "colAdresse1"
    Me.colAdresse1.Name = "colAdresse1"
    Me.colAdresse1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'colAdresse2
    '
    Me.colAdresse2.HeaderText = "colAdresse2"
    Me.colAdresse2.Name = "colAdresse2"
    Me.colAdresse2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'colAdresse3
    '
    Me.colAdresse3.HeaderText = "colAdresse3"
    Me.colAdresse3.Name = "colAdresse3"
    Me.colAdresse3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'colAdresse4
    '
    Me.colAdresse4.HeaderText = "colAdresse4"
    Me.colAdresse4.Name = "colAdresse4"
    Me.colAdresse4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'colAdresse5
    '
    Me.colAdresse5.HeaderText = "colAdresse5"
    Me.colAdresse5.Name = "colAdresse5"
    Me.colAdresse5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'colAdresseGenerale
    '
    Me.colAdresseGenerale.HeaderText = "colAdresseGenerale"
    Me.colAdresseGenerale.Name = "colAdresseGenerale"
    Me.colAdresseGenerale.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'lblTempoMaxUnite
    '
    Me.lblTempoMaxUnite.AutoSize = true
    Me.lblTempoMaxUnite.Location = New System.Drawing.Point(387, 31)
    Me.lblTempoMaxUnite.Name = "lblTempoMaxUnite"
    Me.lblTempoMaxUnite.Size = New System.Drawing.Size(12, 13)
    Me.lblTempoMaxUnite.TabIndex = 176
    Me.lblTempoMaxUnite.Text = "s"
    '
    'lblNombreFeuxDepart
    '
    Me.lblNombreFeuxDepart.Location = New System.Drawing.Point(24, 63)
    Me.lblNombreFeuxDepart.Margin = New System.Windows.Forms.Padding(3)
    Me.lblNombreFeuxDepart.Name = "lblNombreFeuxDepart"
    Me.lblNombreFeuxDepart.Size = New System.Drawing.Size(150, 26)
    Me.lblNombreFeuxDepart.TabIndex = 157
    Me.lblNombreFeuxDepart.Text = "lblNombreFeuxDepart"
    '
    'lblTempoMinUnite
    '
    Me.lblTempoMinUnite.AutoSize = true
    Me.lblTempoMinUnite.Location = New System.Drawing.Point(245, 31)
    Me.lblTempoMinUnite.Name = "lblTempoMinUnite"
    Me.lblTempoMinUnite.Size = New System.Drawing.Size(12, 13)
    Me.lblTempoMinUnite.TabIndex = 176
    Me.lblTempoMinUnite.Text = "s"
    '
    'cbNombreFeuxDepart
    '
    Me.cbNombreFeuxDepart.ActiverTexteInformation = false
    Me.cbNombreFeuxDepart.CouleurTexte = System.Drawing.SystemColors.WindowText
    Me.cbNombreFeuxDepart.CouleurTexteInformation = System.Drawing.Color.Gray
    Me.cbNombreFeuxDepart.DoubleBuffered = false
    Me.cbNombreFeuxDepart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbNombreFeuxDepart.FormattingEnabled = true
    Me.cbNombreFeuxDepart.ImageList = Nothing
    Me.cbNombreFeuxDepart.Location = New System.Drawing.Point(180, 60)
    Me.cbNombreFeuxDepart.Name = "cbNombreFeuxDepart"
    Me.cbNombreFeuxDepart.Size = New System.Drawing.Size(75, 21)
    Me.cbNombreFeuxDepart.TabIndex = 2
    Me.cbNombreFeuxDepart.UtiliserGDI = true
    '
    'numTempoMax
    '
    Me.numTempoMax.DecimalPlaces = 1
    Me.numTempoMax.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.numTempoMax.Location = New System.Drawing.Point(322, 29)
    Me.numTempoMax.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
    Me.numTempoMax.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
    Me.numTempoMax.Name = "numTempoMax"
    Me.numTempoMax.Size = New System.Drawing.Size(59, 20)
    Me.numTempoMax.TabIndex = 1
    Me.numTempoMax.Value = New Decimal(New Integer() {5, 0, 0, 0})
    '
    'numTempoMin
    '
    Me.numTempoMin.DecimalPlaces = 1
    Me.numTempoMin.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
    Me.numTempoMin.Location = New System.Drawing.Point(180, 29)
    Me.numTempoMin.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
    Me.numTempoMin.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
    Me.numTempoMin.Name = "numTempoMin"
    Me.numTempoMin.Size = New System.Drawing.Size(59, 20)
    Me.numTempoMin.TabIndex = 0
    Me.numTempoMin.Value = New Decimal(New Integer() {5, 0, 0, 0})
    '
    'lblExtinctionFeux
    '
    Me.lblExtinctionFeux.Location = New System.Drawing.Point(24, 31)
    Me.lblExtinctionFeux.Margin = New System.Windows.Forms.Padding(3)
    Me.lblExtinctionFeux.Name = "lblExtinctionFeux"
    Me.lblExtinctionFeux.Size = New System.Drawing.Size(150, 26)
    Me.lblExtinctionFeux.TabIndex = 174
    Me.lblExtinctionFeux.Text = "lblExtinctionFeux"
    '
    'gbParametresFeux
    '
    Me.gbParametresFeux.Controls.Add(Me.cbFeu)
    Me.gbParametresFeux.Controls.Add(Me.lblChoixCouleurs)
    Me.gbParametresFeux.Controls.Add(Me.numNombreEnvoiMax)
    Me.gbParametresFeux.Controls.Add(Me.lblNombreEnvoiMax)
    Me.gbParametresFeux.Controls.Add(Me.lbFeu)
    Me.gbParametresFeux.DoubleBuffered = false
    Me.gbParametresFeux.Image = My.Resources.Resources.Options24x24
    Me.gbParametresFeux.Location = New System.Drawing.Point(12, 133)
    Me.gbParametresFeux.Name = "gbParametresFeux"
    Me.gbParametresFeux.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
    Me.gbParametresFeux.Size = New System.Drawing.Size(415, 220)
    Me.gbParametresFeux.TabIndex = 1
    Me.gbParametresFeux.Text = "gbParametresFeux"
    Me.gbParametresFeux.UtiliserGDI = true
    '
    'cbFeu
    '
    Me.cbFeu.ActiverTexteInformation = false
    Me.cbFeu.CouleurTexte = System.Drawing.SystemColors.WindowText
    Me.cbFeu.CouleurTexteInformation = System.Drawing.Color.Gray
    Me.cbFeu.DoubleBuffered = false
    Me.cbFeu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbFeu.FormattingEnabled = true
    Me.cbFeu.ImageList = Nothing
    Me.cbFeu.Location = New System.Drawing.Point(180, 60)
    Me.cbFeu.Name = "cbFeu"
    Me.cbFeu.Size = New System.Drawing.Size(219, 21)
    Me.cbFeu.TabIndex = 0
    Me.cbFeu.UtiliserGDI = true
    '
    'lblChoixCouleurs
    '
    Me.lblChoixCouleurs.Location = New System.Drawing.Point(24, 63)
    Me.lblChoixCouleurs.Margin = New System.Windows.Forms.Padding(3)
    Me.lblChoixCouleurs.Name = "lblChoixCouleurs"
    Me.lblChoixCouleurs.Size = New System.Drawing.Size(150, 26)
    Me.lblChoixCouleurs.TabIndex = 173
    Me.lblChoixCouleurs.Text = "lblChoixCouleurs"
    '
    'numNombreEnvoiMax
    '
    Me.numNombreEnvoiMax.Location = New System.Drawing.Point(180, 29)
    Me.numNombreEnvoiMax.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
    Me.numNombreEnvoiMax.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.numNombreEnvoiMax.Name = "numNombreEnvoiMax"
    Me.numNombreEnvoiMax.Size = New System.Drawing.Size(59, 20)
    Me.numNombreEnvoiMax.TabIndex = 0
    Me.numNombreEnvoiMax.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'lblNombreEnvoiMax
    '
    Me.lblNombreEnvoiMax.Location = New System.Drawing.Point(24, 31)
    Me.lblNombreEnvoiMax.Margin = New System.Windows.Forms.Padding(3)
    Me.lblNombreEnvoiMax.Name = "lblNombreEnvoiMax"
    Me.lblNombreEnvoiMax.Size = New System.Drawing.Size(150, 26)
    Me.lblNombreEnvoiMax.TabIndex = 172
    Me.lblNombreEnvoiMax.Text = "lblNombreEnvoiMax"
    '
    'lbFeu
    '
    Me.lbFeu.CheckOnClick = true
    Me.lbFeu.FormattingEnabled = true
    Me.lbFeu.Location = New System.Drawing.Point(180, 87)
    Me.lbFeu.Name = "lbFeu"
    Me.lbFeu.Size = New System.Drawing.Size(219, 124)
    Me.lbFeu.TabIndex = 1
    '
    'gbImageFond
    '
    Me.gbImageFond.Controls.Add(Me.lblImageFond)
    Me.gbImageFond.Controls.Add(Me.lblModeImage)
    Me.gbImageFond.Controls.Add(Me.btParcourir)
    Me.gbImageFond.Controls.Add(Me.cbModeImage)
    Me.gbImageFond.Controls.Add(Me.btSupprimer)
    Me.gbImageFond.Controls.Add(Me.txtImageFond)
    Me.gbImageFond.DoubleBuffered = false
    Me.gbImageFond.Image = My.Resources.Resources.Photo24x24
    Me.gbImageFond.Location = New System.Drawing.Point(12, 12)
    Me.gbImageFond.Name = "gbImageFond"
    Me.gbImageFond.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
    Me.gbImageFond.Size = New System.Drawing.Size(415, 115)
    Me.gbImageFond.TabIndex = 0
    Me.gbImageFond.Text = "gbImageFond"
    Me.gbImageFond.UtiliserGDI = true
    '
    'lblImageFond
    '
    Me.lblImageFond.AutoSize = true
    Me.lblImageFond.Location = New System.Drawing.Point(24, 28)
    Me.lblImageFond.Margin = New System.Windows.Forms.Padding(3)
    Me.lblImageFond.Name = "lblImageFond"
    Me.lblImageFond.Size = New System.Drawing.Size(70, 13)
    Me.lblImageFond.TabIndex = 34
    Me.lblImageFond.Text = "lblImageFond"
    '
    'lblModeImage
    '
    Me.lblModeImage.Location = New System.Drawing.Point(24, 81)
    Me.lblModeImage.Margin = New System.Windows.Forms.Padding(3)
    Me.lblModeImage.Name = "lblModeImage"
    Me.lblModeImage.Size = New System.Drawing.Size(150, 26)
    Me.lblModeImage.TabIndex = 166
    Me.lblModeImage.Text = "lblModeImage"
    '
    'btParcourir
    '
    Me.btParcourir.Image = My.Resources.Resources.Dossier16x16
    Me.btParcourir.Location = New System.Drawing.Point(331, 45)
    Me.btParcourir.Name = "btParcourir"
    Me.btParcourir.Size = New System.Drawing.Size(34, 23)
    Me.btParcourir.TabIndex = 1
    Me.btParcourir.UseVisualStyleBackColor = true
    '
    'cbModeImage
    '
    Me.cbModeImage.ActiverTexteInformation = false
    Me.cbModeImage.CouleurTexte = System.Drawing.SystemColors.WindowText
    Me.cbModeImage.CouleurTexteInformation = System.Drawing.Color.Gray
    Me.cbModeImage.DoubleBuffered = false
    Me.cbModeImage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbModeImage.FormattingEnabled = true
    Me.cbModeImage.ImageList = Nothing
    Me.cbModeImage.Location = New System.Drawing.Point(180, 78)
    Me.cbModeImage.Name = "cbModeImage"
    Me.cbModeImage.Size = New System.Drawing.Size(145, 21)
    Me.cbModeImage.TabIndex = 3
    Me.cbModeImage.UtiliserGDI = true
    '
    'btSupprimer
    '
    Me.btSupprimer.Image = My.Resources.Resources.Supprimer16x16
    Me.btSupprimer.Location = New System.Drawing.Point(371, 45)
    Me.btSupprimer.Name = "btSupprimer"
    Me.btSupprimer.Size = New System.Drawing.Size(34, 23)
    Me.btSupprimer.TabIndex = 2
    Me.btSupprimer.UseVisualStyleBackColor = true
    '
    'txtImageFond
    '
    Me.txtImageFond.Location = New System.Drawing.Point(27, 47)
    Me.txtImageFond.Name = "txtImageFond"
    Me.txtImageFond.ReadOnly = true
    Me.txtImageFond.Size = New System.Drawing.Size(298, 20)
    Me.txtImageFond.TabIndex = 0
    '
    'FormOptions
    '
    Me.AcceptButton = Me.btOK
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.btAnnuler
    Me.ClientSize = New System.Drawing.Size(442, 638)
    Me.Controls.Add(Me.gbProcedureDepart)
    Me.Controls.Add(Me.btAnnuler)
    Me.Controls.Add(Me.btOK)
    Me.Controls.Add(Me.gbParametresFeux)
    Me.Controls.Add(Me.gbImageFond)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = false
    Me.MinimizeBox = false
    Me.Name = "FormOptions"
    Me.ShowInTaskbar = false
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "FormOptions"
    Me.gbProcedureDepart.ResumeLayout(false)
    Me.gbProcedureDepart.PerformLayout
    CType(Me.dgvNumeroFeux,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.numTempoMax,System.ComponentModel.ISupportInitialize).EndInit
    CType(Me.numTempoMin,System.ComponentModel.ISupportInitialize).EndInit
    Me.gbParametresFeux.ResumeLayout(false)
    CType(Me.numNombreEnvoiMax,System.ComponentModel.ISupportInitialize).EndInit
    Me.gbImageFond.ResumeLayout(false)
    Me.gbImageFond.PerformLayout
    Me.ResumeLayout(false)

End Sub
    Friend WithEvents lblImageFond As System.Windows.Forms.Label
    Friend WithEvents btParcourir As System.Windows.Forms.Button
    Friend WithEvents txtImageFond As System.Windows.Forms.TextBox
    Friend WithEvents btSupprimer As System.Windows.Forms.Button
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents btAnnuler As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblNombreFeuxDepart As System.Windows.Forms.Label
    Friend WithEvents cbNombreFeuxDepart As Chronelec.Controles.ComboBox
    Friend WithEvents dgvNumeroFeux As System.Windows.Forms.DataGridView
    Friend WithEvents colAdresse1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresse2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresse3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresse4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresse5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdresseGenerale As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gbImageFond As Chronelec.Controles.GroupBox
    Friend WithEvents cbModeImage As Chronelec.Controles.ComboBox
    Friend WithEvents lblModeImage As System.Windows.Forms.Label
    Friend WithEvents gbProcedureDepart As Chronelec.Controles.GroupBox
    Friend WithEvents gbParametresFeux As Chronelec.Controles.GroupBox
    Friend WithEvents lbFeu As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblNombreEnvoiMax As System.Windows.Forms.Label
    Friend WithEvents numNombreEnvoiMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblExtinctionFeux As System.Windows.Forms.Label
    Friend WithEvents numTempoMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents numTempoMax As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTempoMinUnite As System.Windows.Forms.Label
    Friend WithEvents lblTempoMaxUnite As System.Windows.Forms.Label
    Friend WithEvents cbFeu As Chronelec.Controles.ComboBox
    Friend WithEvents lblChoixCouleurs As System.Windows.Forms.Label
    Friend WithEvents lblNumeroFeux As System.Windows.Forms.Label
End Class
