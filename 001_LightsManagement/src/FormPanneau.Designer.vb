<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPanneau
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
        Me.btAnnuler = New System.Windows.Forms.Button()
        Me.btOK = New System.Windows.Forms.Button()
        Me.gbPanneau = New Chronelec.Controles.GroupBox()
        Me.chkActiverPanneau = New System.Windows.Forms.CheckBox()
        Me.pActiverPanneau = New System.Windows.Forms.Panel()
        Me.lblYUnite = New System.Windows.Forms.Label()
        Me.chkAfficherFeuGeneral = New System.Windows.Forms.CheckBox()
        Me.chkAfficherProcedureDepart = New System.Windows.Forms.CheckBox()
        Me.lblHauteurUnite = New System.Windows.Forms.Label()
        Me.lblX = New System.Windows.Forms.Label()
        Me.lblXUnite = New System.Windows.Forms.Label()
        Me.lblLargeurUnite = New System.Windows.Forms.Label()
        Me.lblHauteur = New System.Windows.Forms.Label()
        Me.numHauteur = New System.Windows.Forms.NumericUpDown()
        Me.lblY = New System.Windows.Forms.Label()
        Me.cbEcran = New Chronelec.Controles.ComboBox()
        Me.numX = New System.Windows.Forms.NumericUpDown()
        Me.numY = New System.Windows.Forms.NumericUpDown()
        Me.numLargeur = New System.Windows.Forms.NumericUpDown()
        Me.lblEcran = New System.Windows.Forms.Label()
        Me.lblLargeur = New System.Windows.Forms.Label()
        Me.gbEmplacement = New Chronelec.Controles.GroupBox()
        Me.lblEmplacementLargeur = New System.Windows.Forms.Label()
        Me.lblEmplacementX = New System.Windows.Forms.Label()
        Me.numEmplacementHauteur = New System.Windows.Forms.NumericUpDown()
        Me.lblEmplacementY = New System.Windows.Forms.Label()
        Me.numEmplacementLargeur = New System.Windows.Forms.NumericUpDown()
        Me.numEmplacementX = New System.Windows.Forms.NumericUpDown()
        Me.lblEmplacementHauteur = New System.Windows.Forms.Label()
        Me.numEmplacementY = New System.Windows.Forms.NumericUpDown()
        Me.gbPanneau.SuspendLayout()
        Me.pActiverPanneau.SuspendLayout()
        CType(Me.numHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbEmplacement.SuspendLayout()
        CType(Me.numEmplacementHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmplacementLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmplacementX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numEmplacementY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btAnnuler
        '
        Me.btAnnuler.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btAnnuler.Location = New System.Drawing.Point(363, 367)
        Me.btAnnuler.Name = "btAnnuler"
        Me.btAnnuler.Size = New System.Drawing.Size(75, 23)
        Me.btAnnuler.TabIndex = 2
        Me.btAnnuler.Text = "btAnnuler"
        Me.btAnnuler.UseVisualStyleBackColor = True
        '
        'btOK
        '
        Me.btOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Location = New System.Drawing.Point(282, 367)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 1
        Me.btOK.Text = "btOK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'gbPanneau
        '
        Me.gbPanneau.Controls.Add(Me.chkActiverPanneau)
        Me.gbPanneau.Controls.Add(Me.pActiverPanneau)
        Me.gbPanneau.DoubleBuffered = False
        Me.gbPanneau.Image = Global.LightsManagement.My.Resources.Resources.Panneau24x24
        Me.gbPanneau.Location = New System.Drawing.Point(12, 12)
        Me.gbPanneau.Name = "gbPanneau"
        Me.gbPanneau.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbPanneau.Size = New System.Drawing.Size(426, 338)
        Me.gbPanneau.TabIndex = 0
        Me.gbPanneau.Text = "gbPanneau"
        Me.gbPanneau.UtiliserGDI = True
        '
        'chkActiverPanneau
        '
        Me.chkActiverPanneau.AutoSize = True
        Me.chkActiverPanneau.Checked = True
        Me.chkActiverPanneau.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiverPanneau.Location = New System.Drawing.Point(24, 23)
        Me.chkActiverPanneau.Name = "chkActiverPanneau"
        Me.chkActiverPanneau.Size = New System.Drawing.Size(120, 17)
        Me.chkActiverPanneau.TabIndex = 0
        Me.chkActiverPanneau.Text = "chkActiverPanneau"
        Me.chkActiverPanneau.UseVisualStyleBackColor = True
        '
        'pActiverPanneau
        '
        Me.pActiverPanneau.Controls.Add(Me.lblYUnite)
        Me.pActiverPanneau.Controls.Add(Me.gbEmplacement)
        Me.pActiverPanneau.Controls.Add(Me.chkAfficherFeuGeneral)
        Me.pActiverPanneau.Controls.Add(Me.chkAfficherProcedureDepart)
        Me.pActiverPanneau.Controls.Add(Me.lblHauteurUnite)
        Me.pActiverPanneau.Controls.Add(Me.lblX)
        Me.pActiverPanneau.Controls.Add(Me.lblXUnite)
        Me.pActiverPanneau.Controls.Add(Me.lblLargeurUnite)
        Me.pActiverPanneau.Controls.Add(Me.lblHauteur)
        Me.pActiverPanneau.Controls.Add(Me.numHauteur)
        Me.pActiverPanneau.Controls.Add(Me.lblY)
        Me.pActiverPanneau.Controls.Add(Me.cbEcran)
        Me.pActiverPanneau.Controls.Add(Me.numX)
        Me.pActiverPanneau.Controls.Add(Me.numY)
        Me.pActiverPanneau.Controls.Add(Me.numLargeur)
        Me.pActiverPanneau.Controls.Add(Me.lblEcran)
        Me.pActiverPanneau.Controls.Add(Me.lblLargeur)
        Me.pActiverPanneau.Location = New System.Drawing.Point(27, 46)
        Me.pActiverPanneau.Name = "pActiverPanneau"
        Me.pActiverPanneau.Size = New System.Drawing.Size(383, 290)
        Me.pActiverPanneau.TabIndex = 0
        '
        'lblYUnite
        '
        Me.lblYUnite.AutoSize = True
        Me.lblYUnite.Location = New System.Drawing.Point(230, 36)
        Me.lblYUnite.Name = "lblYUnite"
        Me.lblYUnite.Size = New System.Drawing.Size(18, 13)
        Me.lblYUnite.TabIndex = 160
        Me.lblYUnite.Text = "px"
        '
        'chkAfficherFeuGeneral
        '
        Me.chkAfficherFeuGeneral.AutoSize = True
        Me.chkAfficherFeuGeneral.Checked = True
        Me.chkAfficherFeuGeneral.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAfficherFeuGeneral.Location = New System.Drawing.Point(0, 187)
        Me.chkAfficherFeuGeneral.Name = "chkAfficherFeuGeneral"
        Me.chkAfficherFeuGeneral.Size = New System.Drawing.Size(135, 17)
        Me.chkAfficherFeuGeneral.TabIndex = 6
        Me.chkAfficherFeuGeneral.Text = "chkAfficherFeuGeneral"
        Me.chkAfficherFeuGeneral.UseVisualStyleBackColor = True
        '
        'chkAfficherProcedureDepart
        '
        Me.chkAfficherProcedureDepart.AutoSize = True
        Me.chkAfficherProcedureDepart.Location = New System.Drawing.Point(0, 164)
        Me.chkAfficherProcedureDepart.Name = "chkAfficherProcedureDepart"
        Me.chkAfficherProcedureDepart.Size = New System.Drawing.Size(161, 17)
        Me.chkAfficherProcedureDepart.TabIndex = 5
        Me.chkAfficherProcedureDepart.Text = "chkAfficherProcedureDepart"
        Me.chkAfficherProcedureDepart.UseVisualStyleBackColor = True
        '
        'lblHauteurUnite
        '
        Me.lblHauteurUnite.AutoSize = True
        Me.lblHauteurUnite.Location = New System.Drawing.Point(230, 100)
        Me.lblHauteurUnite.Name = "lblHauteurUnite"
        Me.lblHauteurUnite.Size = New System.Drawing.Size(18, 13)
        Me.lblHauteurUnite.TabIndex = 160
        Me.lblHauteurUnite.Text = "px"
        '
        'lblX
        '
        Me.lblX.Location = New System.Drawing.Point(-3, 4)
        Me.lblX.Margin = New System.Windows.Forms.Padding(3)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(150, 26)
        Me.lblX.TabIndex = 159
        Me.lblX.Text = "lblX"
        '
        'lblXUnite
        '
        Me.lblXUnite.AutoSize = True
        Me.lblXUnite.Location = New System.Drawing.Point(230, 4)
        Me.lblXUnite.Name = "lblXUnite"
        Me.lblXUnite.Size = New System.Drawing.Size(18, 13)
        Me.lblXUnite.TabIndex = 160
        Me.lblXUnite.Text = "px"
        '
        'lblLargeurUnite
        '
        Me.lblLargeurUnite.AutoSize = True
        Me.lblLargeurUnite.Location = New System.Drawing.Point(230, 68)
        Me.lblLargeurUnite.Name = "lblLargeurUnite"
        Me.lblLargeurUnite.Size = New System.Drawing.Size(18, 13)
        Me.lblLargeurUnite.TabIndex = 160
        Me.lblLargeurUnite.Text = "px"
        '
        'lblHauteur
        '
        Me.lblHauteur.Location = New System.Drawing.Point(-3, 100)
        Me.lblHauteur.Margin = New System.Windows.Forms.Padding(3)
        Me.lblHauteur.Name = "lblHauteur"
        Me.lblHauteur.Size = New System.Drawing.Size(150, 26)
        Me.lblHauteur.TabIndex = 155
        Me.lblHauteur.Text = "lblHauteur"
        '
        'numHauteur
        '
        Me.numHauteur.Location = New System.Drawing.Point(153, 98)
        Me.numHauteur.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numHauteur.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numHauteur.Name = "numHauteur"
        Me.numHauteur.Size = New System.Drawing.Size(71, 20)
        Me.numHauteur.TabIndex = 3
        Me.numHauteur.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblY
        '
        Me.lblY.Location = New System.Drawing.Point(-3, 36)
        Me.lblY.Margin = New System.Windows.Forms.Padding(3)
        Me.lblY.Name = "lblY"
        Me.lblY.Size = New System.Drawing.Size(150, 26)
        Me.lblY.TabIndex = 155
        Me.lblY.Text = "lblY"
        '
        'cbEcran
        '
        Me.cbEcran.ActiverTexteInformation = False
        Me.cbEcran.CouleurTexte = System.Drawing.SystemColors.WindowText
        Me.cbEcran.CouleurTexteInformation = System.Drawing.Color.Gray
        Me.cbEcran.DoubleBuffered = False
        Me.cbEcran.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEcran.FormattingEnabled = True
        Me.cbEcran.ImageList = Nothing
        Me.cbEcran.Location = New System.Drawing.Point(153, 129)
        Me.cbEcran.Name = "cbEcran"
        Me.cbEcran.Size = New System.Drawing.Size(128, 21)
        Me.cbEcran.TabIndex = 4
        Me.cbEcran.UtiliserGDI = True
        '
        'numX
        '
        Me.numX.Location = New System.Drawing.Point(153, 2)
        Me.numX.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numX.Name = "numX"
        Me.numX.Size = New System.Drawing.Size(71, 20)
        Me.numX.TabIndex = 0
        '
        'numY
        '
        Me.numY.Location = New System.Drawing.Point(153, 34)
        Me.numY.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numY.Name = "numY"
        Me.numY.Size = New System.Drawing.Size(71, 20)
        Me.numY.TabIndex = 1
        '
        'numLargeur
        '
        Me.numLargeur.Location = New System.Drawing.Point(153, 66)
        Me.numLargeur.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numLargeur.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLargeur.Name = "numLargeur"
        Me.numLargeur.Size = New System.Drawing.Size(71, 20)
        Me.numLargeur.TabIndex = 2
        Me.numLargeur.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblEcran
        '
        Me.lblEcran.Location = New System.Drawing.Point(-3, 132)
        Me.lblEcran.Margin = New System.Windows.Forms.Padding(3)
        Me.lblEcran.Name = "lblEcran"
        Me.lblEcran.Size = New System.Drawing.Size(150, 26)
        Me.lblEcran.TabIndex = 154
        Me.lblEcran.Text = "lblEcran"
        '
        'lblLargeur
        '
        Me.lblLargeur.Location = New System.Drawing.Point(-3, 68)
        Me.lblLargeur.Margin = New System.Windows.Forms.Padding(3)
        Me.lblLargeur.Name = "lblLargeur"
        Me.lblLargeur.Size = New System.Drawing.Size(150, 26)
        Me.lblLargeur.TabIndex = 159
        Me.lblLargeur.Text = "lblLargeur"
        '
        'gbEmplacement
        '
        Me.gbEmplacement.Controls.Add(Me.lblEmplacementLargeur)
        Me.gbEmplacement.Controls.Add(Me.lblEmplacementX)
        Me.gbEmplacement.Controls.Add(Me.numEmplacementHauteur)
        Me.gbEmplacement.Controls.Add(Me.lblEmplacementY)
        Me.gbEmplacement.Controls.Add(Me.numEmplacementLargeur)
        Me.gbEmplacement.Controls.Add(Me.numEmplacementX)
        Me.gbEmplacement.Controls.Add(Me.lblEmplacementHauteur)
        Me.gbEmplacement.Controls.Add(Me.numEmplacementY)
        Me.gbEmplacement.DoubleBuffered = False
        Me.gbEmplacement.Image = Global.LightsManagement.My.Resources.Resources.Emplacement24x24
        Me.gbEmplacement.Location = New System.Drawing.Point(16, 210)
        Me.gbEmplacement.Name = "gbEmplacement"
        Me.gbEmplacement.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbEmplacement.Size = New System.Drawing.Size(318, 76)
        Me.gbEmplacement.TabIndex = 7
        Me.gbEmplacement.Text = "gbEmplacement"
        Me.gbEmplacement.UtiliserGDI = True
        '
        'lblEmplacementLargeur
        '
        Me.lblEmplacementLargeur.Location = New System.Drawing.Point(174, 26)
        Me.lblEmplacementLargeur.Name = "lblEmplacementLargeur"
        Me.lblEmplacementLargeur.Size = New System.Drawing.Size(80, 13)
        Me.lblEmplacementLargeur.TabIndex = 186
        Me.lblEmplacementLargeur.Text = "lblEmplacementLargeur"
        Me.lblEmplacementLargeur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEmplacementX
        '
        Me.lblEmplacementX.Location = New System.Drawing.Point(21, 25)
        Me.lblEmplacementX.Name = "lblEmplacementX"
        Me.lblEmplacementX.Size = New System.Drawing.Size(80, 13)
        Me.lblEmplacementX.TabIndex = 181
        Me.lblEmplacementX.Text = "lblEmplacementX"
        Me.lblEmplacementX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numEmplacementHauteur
        '
        Me.numEmplacementHauteur.Location = New System.Drawing.Point(260, 49)
        Me.numEmplacementHauteur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numEmplacementHauteur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numEmplacementHauteur.Name = "numEmplacementHauteur"
        Me.numEmplacementHauteur.Size = New System.Drawing.Size(42, 20)
        Me.numEmplacementHauteur.TabIndex = 3
        '
        'lblEmplacementY
        '
        Me.lblEmplacementY.Location = New System.Drawing.Point(21, 51)
        Me.lblEmplacementY.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblEmplacementY.Name = "lblEmplacementY"
        Me.lblEmplacementY.Size = New System.Drawing.Size(80, 13)
        Me.lblEmplacementY.TabIndex = 183
        Me.lblEmplacementY.Text = "lblEmplacementY"
        Me.lblEmplacementY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numEmplacementLargeur
        '
        Me.numEmplacementLargeur.Location = New System.Drawing.Point(260, 23)
        Me.numEmplacementLargeur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numEmplacementLargeur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numEmplacementLargeur.Name = "numEmplacementLargeur"
        Me.numEmplacementLargeur.Size = New System.Drawing.Size(42, 20)
        Me.numEmplacementLargeur.TabIndex = 1
        '
        'numEmplacementX
        '
        Me.numEmplacementX.Location = New System.Drawing.Point(107, 23)
        Me.numEmplacementX.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numEmplacementX.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numEmplacementX.Name = "numEmplacementX"
        Me.numEmplacementX.Size = New System.Drawing.Size(42, 20)
        Me.numEmplacementX.TabIndex = 0
        '
        'lblEmplacementHauteur
        '
        Me.lblEmplacementHauteur.Location = New System.Drawing.Point(174, 52)
        Me.lblEmplacementHauteur.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblEmplacementHauteur.Name = "lblEmplacementHauteur"
        Me.lblEmplacementHauteur.Size = New System.Drawing.Size(80, 13)
        Me.lblEmplacementHauteur.TabIndex = 187
        Me.lblEmplacementHauteur.Text = "lblEmplacementHauteur"
        Me.lblEmplacementHauteur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numEmplacementY
        '
        Me.numEmplacementY.Location = New System.Drawing.Point(107, 49)
        Me.numEmplacementY.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numEmplacementY.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numEmplacementY.Name = "numEmplacementY"
        Me.numEmplacementY.Size = New System.Drawing.Size(42, 20)
        Me.numEmplacementY.TabIndex = 2
        '
        'FormPanneau
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btAnnuler
        Me.ClientSize = New System.Drawing.Size(450, 402)
        Me.Controls.Add(Me.gbPanneau)
        Me.Controls.Add(Me.btAnnuler)
        Me.Controls.Add(Me.btOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPanneau"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.gbPanneau.ResumeLayout(False)
        Me.gbPanneau.PerformLayout()
        Me.pActiverPanneau.ResumeLayout(False)
        Me.pActiverPanneau.PerformLayout()
        CType(Me.numHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbEmplacement.ResumeLayout(False)
        CType(Me.numEmplacementHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmplacementLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmplacementX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numEmplacementY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btAnnuler As Button
    Friend WithEvents btOK As Button
    Friend WithEvents gbPanneau As Chronelec.Controles.GroupBox
    Friend WithEvents numLargeur As NumericUpDown
    Friend WithEvents lblLargeur As Label
    Friend WithEvents chkActiverPanneau As CheckBox
    Friend WithEvents lblEcran As Label
    Friend WithEvents cbEcran As Chronelec.Controles.ComboBox
    Friend WithEvents numHauteur As NumericUpDown
    Friend WithEvents lblHauteur As Label
    Friend WithEvents lblHauteurUnite As Label
    Friend WithEvents lblLargeurUnite As Label
    Friend WithEvents lblYUnite As Label
    Friend WithEvents lblXUnite As Label
    Friend WithEvents numX As NumericUpDown
    Friend WithEvents lblX As Label
    Friend WithEvents numY As NumericUpDown
    Friend WithEvents lblY As Label
    Friend WithEvents pActiverPanneau As Panel
    Friend WithEvents chkAfficherProcedureDepart As CheckBox
    Friend WithEvents chkAfficherFeuGeneral As CheckBox
    Friend WithEvents gbEmplacement As Chronelec.Controles.GroupBox
    Friend WithEvents lblEmplacementLargeur As Label
    Friend WithEvents lblEmplacementX As Label
    Friend WithEvents numEmplacementHauteur As NumericUpDown
    Friend WithEvents lblEmplacementY As Label
    Friend WithEvents numEmplacementLargeur As NumericUpDown
    Friend WithEvents numEmplacementX As NumericUpDown
    Friend WithEvents lblEmplacementHauteur As Label
    Friend WithEvents numEmplacementY As NumericUpDown
End Class
