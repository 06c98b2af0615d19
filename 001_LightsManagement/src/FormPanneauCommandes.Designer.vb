<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPanneauCommandes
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
        Me.btMessagesEffacer = New System.Windows.Forms.Button()
        Me.btMessagesAppliquer = New System.Windows.Forms.Button()
        Me.btModeAppliquer = New System.Windows.Forms.Button()
        Me.tcMenu = New System.Windows.Forms.TabControl()
        Me.tpMode = New System.Windows.Forms.TabPage()
        Me.gbMode = New Chronelec.Controles.GroupBox()
        Me.cbMode = New Chronelec.Controles.ComboBox()
        Me.numModeCompteTour = New System.Windows.Forms.NumericUpDown()
        Me.tsModeTemps = New Chronelec.Controles.TimeSpanControl()
        Me.cbModePortSerie = New Chronelec.Controles.ComboBox()
        Me.gbModeCouleurs = New Chronelec.Controles.GroupBox()
        Me.lblModeCouleurArrierePlan = New System.Windows.Forms.Label()
        Me.lblModeCouleurPremierPlan = New System.Windows.Forms.Label()
        Me.cbModeCouleurArrierePlan = New Chronelec.Controles.ColorComboBox()
        Me.cbModeCouleurPremierPlan = New Chronelec.Controles.ColorComboBox()
        Me.gbModePoliceCaracteres = New Chronelec.Controles.GroupBox()
        Me.lblModePoliceCaracteresTaille = New System.Windows.Forms.Label()
        Me.btModePoliceCaracteresSouligne = New System.Windows.Forms.Button()
        Me.btModePoliceCaracteresItalique = New System.Windows.Forms.Button()
        Me.btModePoliceCaracteresGras = New System.Windows.Forms.Button()
        Me.cbModePoliceCaracteres = New Chronelec.Controles.FontComboBox()
        Me.numModePoliceCaracteresTaille = New System.Windows.Forms.NumericUpDown()
        Me.gbModeEmplacement = New Chronelec.Controles.GroupBox()
        Me.lblModeEmplacementLargeur = New System.Windows.Forms.Label()
        Me.lblModeEmplacementX = New System.Windows.Forms.Label()
        Me.numModeEmplacementHauteur = New System.Windows.Forms.NumericUpDown()
        Me.lblModeEmplacementY = New System.Windows.Forms.Label()
        Me.numModeEmplacementLargeur = New System.Windows.Forms.NumericUpDown()
        Me.numModeEmplacementX = New System.Windows.Forms.NumericUpDown()
        Me.lblModeEmplacementHauteur = New System.Windows.Forms.Label()
        Me.numModeEmplacementY = New System.Windows.Forms.NumericUpDown()
        Me.tpMessages = New System.Windows.Forms.TabPage()
        Me.gbMessagesEmplacement = New Chronelec.Controles.GroupBox()
        Me.lblMessagesEmplacementLargeur = New System.Windows.Forms.Label()
        Me.lblMessagesEmplacementX = New System.Windows.Forms.Label()
        Me.numMessagesEmplacementHauteur = New System.Windows.Forms.NumericUpDown()
        Me.lblMessagesEmplacementY = New System.Windows.Forms.Label()
        Me.numMessagesEmplacementLargeur = New System.Windows.Forms.NumericUpDown()
        Me.numMessagesEmplacementX = New System.Windows.Forms.NumericUpDown()
        Me.lblMessagesEmplacementHauteur = New System.Windows.Forms.Label()
        Me.numMessagesEmplacementY = New System.Windows.Forms.NumericUpDown()
        Me.gbMessagesCouleurs = New Chronelec.Controles.GroupBox()
        Me.lblMessagesCouleurArrierePlan = New System.Windows.Forms.Label()
        Me.lblMessagesCouleurPremierPlan = New System.Windows.Forms.Label()
        Me.cbMessagesCouleurArrierePlan = New Chronelec.Controles.ColorComboBox()
        Me.cbMessagesCouleurPremierPlan = New Chronelec.Controles.ColorComboBox()
        Me.gbMessages = New Chronelec.Controles.GroupBox()
        Me.chkMessageDefilant = New System.Windows.Forms.CheckBox()
        Me.cbMessages = New Chronelec.Controles.ComboBox()
        Me.btMessagesEnregistrer = New System.Windows.Forms.Button()
        Me.btMessagesSupprimer = New System.Windows.Forms.Button()
        Me.gbMessagesPoliceCaracteres = New Chronelec.Controles.GroupBox()
        Me.lblMessagesPoliceCaracteresTaille = New System.Windows.Forms.Label()
        Me.btMessagesPoliceCaracteresSouligne = New System.Windows.Forms.Button()
        Me.btMessagesPoliceCaracteresItalique = New System.Windows.Forms.Button()
        Me.btMessagesPoliceCaracteresGras = New System.Windows.Forms.Button()
        Me.cbMessagesPoliceCaracteres = New Chronelec.Controles.FontComboBox()
        Me.numMessagesPoliceCaracteresTaille = New System.Windows.Forms.NumericUpDown()
        Me.tpImages = New System.Windows.Forms.TabPage()
        Me.btImagesEffacer = New System.Windows.Forms.Button()
        Me.btImagesAppliquer = New System.Windows.Forms.Button()
        Me.gbImages = New Chronelec.Controles.GroupBox()
        Me.numImagesDureeAffichage = New System.Windows.Forms.NumericUpDown()
        Me.btImagesAjouter = New System.Windows.Forms.Button()
        Me.lblImagesDureeAffichage = New System.Windows.Forms.Label()
        Me.btImagesSupprimer = New System.Windows.Forms.Button()
        Me.lbImages = New System.Windows.Forms.ListBox()
        Me.gbImagesEmplacement = New Chronelec.Controles.GroupBox()
        Me.lblImagesEmplacementLargeur = New System.Windows.Forms.Label()
        Me.numImagesEmplacementHauteur = New System.Windows.Forms.NumericUpDown()
        Me.lblImagesEmplacementX = New System.Windows.Forms.Label()
        Me.numImagesEmplacementLargeur = New System.Windows.Forms.NumericUpDown()
        Me.lblImagesEmplacementY = New System.Windows.Forms.Label()
        Me.lblImagesEmplacementHauteur = New System.Windows.Forms.Label()
        Me.numImagesEmplacementX = New System.Windows.Forms.NumericUpDown()
        Me.numImagesEmplacementY = New System.Windows.Forms.NumericUpDown()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.tcMenu.SuspendLayout()
        Me.tpMode.SuspendLayout()
        Me.gbMode.SuspendLayout()
        CType(Me.numModeCompteTour, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbModeCouleurs.SuspendLayout()
        Me.gbModePoliceCaracteres.SuspendLayout()
        CType(Me.numModePoliceCaracteresTaille, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbModeEmplacement.SuspendLayout()
        CType(Me.numModeEmplacementHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numModeEmplacementLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numModeEmplacementX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numModeEmplacementY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpMessages.SuspendLayout()
        Me.gbMessagesEmplacement.SuspendLayout()
        CType(Me.numMessagesEmplacementHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMessagesEmplacementLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMessagesEmplacementX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMessagesEmplacementY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMessagesCouleurs.SuspendLayout()
        Me.gbMessages.SuspendLayout()
        Me.gbMessagesPoliceCaracteres.SuspendLayout()
        CType(Me.numMessagesPoliceCaracteresTaille, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpImages.SuspendLayout()
        Me.gbImages.SuspendLayout()
        CType(Me.numImagesDureeAffichage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbImagesEmplacement.SuspendLayout()
        CType(Me.numImagesEmplacementHauteur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImagesEmplacementLargeur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImagesEmplacementX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numImagesEmplacementY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btMessagesEffacer
        '
        Me.btMessagesEffacer.Location = New System.Drawing.Point(249, 341)
        Me.btMessagesEffacer.Name = "btMessagesEffacer"
        Me.btMessagesEffacer.Size = New System.Drawing.Size(75, 23)
        Me.btMessagesEffacer.TabIndex = 5
        Me.btMessagesEffacer.Text = "btMessagesEffacer"
        Me.btMessagesEffacer.UseVisualStyleBackColor = True
        '
        'btMessagesAppliquer
        '
        Me.btMessagesAppliquer.Location = New System.Drawing.Point(168, 341)
        Me.btMessagesAppliquer.Name = "btMessagesAppliquer"
        Me.btMessagesAppliquer.Size = New System.Drawing.Size(75, 23)
        Me.btMessagesAppliquer.TabIndex = 4
        Me.btMessagesAppliquer.Text = "btMessagesAppliquer"
        Me.btMessagesAppliquer.UseVisualStyleBackColor = True
        '
        'btModeAppliquer
        '
        Me.btModeAppliquer.Location = New System.Drawing.Point(249, 338)
        Me.btModeAppliquer.Name = "btModeAppliquer"
        Me.btModeAppliquer.Size = New System.Drawing.Size(75, 23)
        Me.btModeAppliquer.TabIndex = 4
        Me.btModeAppliquer.Text = "btModeAppliquer"
        Me.btModeAppliquer.UseVisualStyleBackColor = True
        '
        'tcMenu
        '
        Me.tcMenu.Controls.Add(Me.tpMode)
        Me.tcMenu.Controls.Add(Me.tpMessages)
        Me.tcMenu.Controls.Add(Me.tpImages)
        Me.tcMenu.Location = New System.Drawing.Point(12, 12)
        Me.tcMenu.Name = "tcMenu"
        Me.tcMenu.SelectedIndex = 0
        Me.tcMenu.Size = New System.Drawing.Size(338, 398)
        Me.tcMenu.TabIndex = 0
        '
        'tpMode
        '
        Me.tpMode.Controls.Add(Me.btModeAppliquer)
        Me.tpMode.Controls.Add(Me.gbMode)
        Me.tpMode.Controls.Add(Me.gbModeCouleurs)
        Me.tpMode.Controls.Add(Me.gbModePoliceCaracteres)
        Me.tpMode.Controls.Add(Me.gbModeEmplacement)
        Me.tpMode.Location = New System.Drawing.Point(4, 22)
        Me.tpMode.Name = "tpMode"
        Me.tpMode.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMode.Size = New System.Drawing.Size(330, 372)
        Me.tpMode.TabIndex = 0
        Me.tpMode.Text = "tpMode"
        Me.tpMode.UseVisualStyleBackColor = True
        '
        'gbMode
        '
        Me.gbMode.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbMode.BackColor = System.Drawing.Color.White
        Me.gbMode.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbMode.Controls.Add(Me.cbMode)
        Me.gbMode.Controls.Add(Me.numModeCompteTour)
        Me.gbMode.Controls.Add(Me.tsModeTemps)
        Me.gbMode.Controls.Add(Me.cbModePortSerie)
        Me.gbMode.CouleurBordure = System.Drawing.Color.Gray
        Me.gbMode.DoubleBuffered = False
        Me.gbMode.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbMode.Image = My.Resources.Resources.Configuration24x24
        Me.gbMode.Location = New System.Drawing.Point(6, 6)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbMode.Rayon = 0
        Me.gbMode.Size = New System.Drawing.Size(318, 80)
        Me.gbMode.TabIndex = 0
        Me.gbMode.Text = "gbMode"
        Me.gbMode.TexteSurDeuxLignes = False
        Me.gbMode.UtiliserGDI = True
        '
        'cbMode
        '
        Me.cbMode.ActiverTexteInformation = False
        Me.cbMode.CouleurTexte = System.Drawing.SystemColors.WindowText
        Me.cbMode.CouleurTexteInformation = System.Drawing.Color.Gray
        Me.cbMode.DoubleBuffered = False
        Me.cbMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbMode.FormattingEnabled = True
        Me.cbMode.ImageList = Nothing
        Me.cbMode.Location = New System.Drawing.Point(24, 23)
        Me.cbMode.Name = "cbMode"
        Me.cbMode.Size = New System.Drawing.Size(278, 21)
        Me.cbMode.TabIndex = 0
        Me.cbMode.UtiliserGDI = True
        '
        'numModeCompteTour
        '
        Me.numModeCompteTour.Location = New System.Drawing.Point(24, 53)
        Me.numModeCompteTour.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numModeCompteTour.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.numModeCompteTour.Name = "numModeCompteTour"
        Me.numModeCompteTour.Size = New System.Drawing.Size(65, 20)
        Me.numModeCompteTour.TabIndex = 1
        Me.numModeCompteTour.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tsModeTemps
        '
        Me.tsModeTemps.AutoriserValeurNegatif = False
        Me.tsModeTemps.DoubleBuffered = False
        Me.tsModeTemps.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tsModeTemps.Format = "hh : mm : ss"
        Me.tsModeTemps.InterceptArrowKeys = False
        Me.tsModeTemps.Location = New System.Drawing.Point(24, 53)
        Me.tsModeTemps.Name = "tsModeTemps"
        Me.tsModeTemps.Size = New System.Drawing.Size(89, 22)
        Me.tsModeTemps.TabIndex = 2
        Me.tsModeTemps.Text = "00 : 00 : 00"
        '
        'cbModePortSerie
        '
        Me.cbModePortSerie.ActiverTexteInformation = False
        Me.cbModePortSerie.CouleurTexte = System.Drawing.SystemColors.WindowText
        Me.cbModePortSerie.CouleurTexteInformation = System.Drawing.Color.Gray
        Me.cbModePortSerie.DoubleBuffered = False
        Me.cbModePortSerie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbModePortSerie.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbModePortSerie.FormattingEnabled = True
        Me.cbModePortSerie.ImageList = Nothing
        Me.cbModePortSerie.Location = New System.Drawing.Point(24, 52)
        Me.cbModePortSerie.Name = "cbModePortSerie"
        Me.cbModePortSerie.Size = New System.Drawing.Size(89, 21)
        Me.cbModePortSerie.TabIndex = 4
        Me.cbModePortSerie.UtiliserGDI = True
        '
        'gbModeCouleurs
        '
        Me.gbModeCouleurs.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbModeCouleurs.BackColor = System.Drawing.Color.White
        Me.gbModeCouleurs.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbModeCouleurs.Controls.Add(Me.lblModeCouleurArrierePlan)
        Me.gbModeCouleurs.Controls.Add(Me.lblModeCouleurPremierPlan)
        Me.gbModeCouleurs.Controls.Add(Me.cbModeCouleurArrierePlan)
        Me.gbModeCouleurs.Controls.Add(Me.cbModeCouleurPremierPlan)
        Me.gbModeCouleurs.CouleurBordure = System.Drawing.Color.Gray
        Me.gbModeCouleurs.DoubleBuffered = False
        Me.gbModeCouleurs.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbModeCouleurs.Image = My.Resources.Resources.Couleurs24x24
        Me.gbModeCouleurs.Location = New System.Drawing.Point(6, 179)
        Me.gbModeCouleurs.Name = "gbModeCouleurs"
        Me.gbModeCouleurs.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbModeCouleurs.Rayon = 0
        Me.gbModeCouleurs.Size = New System.Drawing.Size(318, 63)
        Me.gbModeCouleurs.TabIndex = 2
        Me.gbModeCouleurs.Text = "gbModeCouleurs"
        Me.gbModeCouleurs.TexteSurDeuxLignes = False
        Me.gbModeCouleurs.UtiliserGDI = True
        '
        'lblModeCouleurArrierePlan
        '
        Me.lblModeCouleurArrierePlan.Location = New System.Drawing.Point(174, 20)
        Me.lblModeCouleurArrierePlan.Name = "lblModeCouleurArrierePlan"
        Me.lblModeCouleurArrierePlan.Size = New System.Drawing.Size(128, 13)
        Me.lblModeCouleurArrierePlan.TabIndex = 165
        Me.lblModeCouleurArrierePlan.Text = "lblModeCouleurArrierePlan"
        '
        'lblModeCouleurPremierPlan
        '
        Me.lblModeCouleurPremierPlan.Location = New System.Drawing.Point(24, 20)
        Me.lblModeCouleurPremierPlan.Name = "lblModeCouleurPremierPlan"
        Me.lblModeCouleurPremierPlan.Size = New System.Drawing.Size(125, 13)
        Me.lblModeCouleurPremierPlan.TabIndex = 165
        Me.lblModeCouleurPremierPlan.Text = "lblModeCouleurPremierPlan"
        '
        'cbModeCouleurArrierePlan
        '
        Me.cbModeCouleurArrierePlan.AfficherCouleurTransparente = False
        Me.cbModeCouleurArrierePlan.Couleur = System.Drawing.Color.Black
        Me.cbModeCouleurArrierePlan.CouleursAfficher = Chronelec.Controles.ColorComboBox.EnumCouleursCharger.Standards
        Me.cbModeCouleurArrierePlan.DisplayMember = "Valeur"
        Me.cbModeCouleurArrierePlan.DoubleBuffered = False
        Me.cbModeCouleurArrierePlan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbModeCouleurArrierePlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbModeCouleurArrierePlan.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbModeCouleurArrierePlan.FormattingEnabled = True
        Me.cbModeCouleurArrierePlan.Location = New System.Drawing.Point(177, 36)
        Me.cbModeCouleurArrierePlan.Name = "cbModeCouleurArrierePlan"
        Me.cbModeCouleurArrierePlan.Size = New System.Drawing.Size(125, 23)
        Me.cbModeCouleurArrierePlan.TabIndex = 1
        Me.cbModeCouleurArrierePlan.Titre = ""
        Me.cbModeCouleurArrierePlan.UtiliserGDI = True
        Me.cbModeCouleurArrierePlan.ValueMember = "Id"
        '
        'cbModeCouleurPremierPlan
        '
        Me.cbModeCouleurPremierPlan.AfficherCouleurTransparente = False
        Me.cbModeCouleurPremierPlan.Couleur = System.Drawing.Color.Black
        Me.cbModeCouleurPremierPlan.CouleursAfficher = Chronelec.Controles.ColorComboBox.EnumCouleursCharger.Standards
        Me.cbModeCouleurPremierPlan.DisplayMember = "Valeur"
        Me.cbModeCouleurPremierPlan.DoubleBuffered = False
        Me.cbModeCouleurPremierPlan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbModeCouleurPremierPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbModeCouleurPremierPlan.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbModeCouleurPremierPlan.FormattingEnabled = True
        Me.cbModeCouleurPremierPlan.Location = New System.Drawing.Point(24, 36)
        Me.cbModeCouleurPremierPlan.Name = "cbModeCouleurPremierPlan"
        Me.cbModeCouleurPremierPlan.Size = New System.Drawing.Size(125, 23)
        Me.cbModeCouleurPremierPlan.TabIndex = 0
        Me.cbModeCouleurPremierPlan.Titre = ""
        Me.cbModeCouleurPremierPlan.UtiliserGDI = True
        Me.cbModeCouleurPremierPlan.ValueMember = "Id"
        '
        'gbModePoliceCaracteres
        '
        Me.gbModePoliceCaracteres.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbModePoliceCaracteres.BackColor = System.Drawing.Color.White
        Me.gbModePoliceCaracteres.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbModePoliceCaracteres.Controls.Add(Me.lblModePoliceCaracteresTaille)
        Me.gbModePoliceCaracteres.Controls.Add(Me.btModePoliceCaracteresSouligne)
        Me.gbModePoliceCaracteres.Controls.Add(Me.btModePoliceCaracteresItalique)
        Me.gbModePoliceCaracteres.Controls.Add(Me.btModePoliceCaracteresGras)
        Me.gbModePoliceCaracteres.Controls.Add(Me.cbModePoliceCaracteres)
        Me.gbModePoliceCaracteres.Controls.Add(Me.numModePoliceCaracteresTaille)
        Me.gbModePoliceCaracteres.CouleurBordure = System.Drawing.Color.Gray
        Me.gbModePoliceCaracteres.DoubleBuffered = False
        Me.gbModePoliceCaracteres.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbModePoliceCaracteres.Image = My.Resources.Resources.PoliceCaracteres24x24
        Me.gbModePoliceCaracteres.Location = New System.Drawing.Point(6, 93)
        Me.gbModePoliceCaracteres.Name = "gbModePoliceCaracteres"
        Me.gbModePoliceCaracteres.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbModePoliceCaracteres.Rayon = 0
        Me.gbModePoliceCaracteres.Size = New System.Drawing.Size(318, 80)
        Me.gbModePoliceCaracteres.TabIndex = 1
        Me.gbModePoliceCaracteres.Text = "gbModePoliceCaracteres"
        Me.gbModePoliceCaracteres.TexteSurDeuxLignes = False
        Me.gbModePoliceCaracteres.UtiliserGDI = True
        '
        'lblModePoliceCaracteresTaille
        '
        Me.lblModePoliceCaracteresTaille.Location = New System.Drawing.Point(161, 55)
        Me.lblModePoliceCaracteresTaille.Name = "lblModePoliceCaracteresTaille"
        Me.lblModePoliceCaracteresTaille.Size = New System.Drawing.Size(97, 13)
        Me.lblModePoliceCaracteresTaille.TabIndex = 178
        Me.lblModePoliceCaracteresTaille.Text = "lblPoliceCaracteresTaille"
        Me.lblModePoliceCaracteresTaille.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btModePoliceCaracteresSouligne
        '
        Me.btModePoliceCaracteresSouligne.BackColor = System.Drawing.SystemColors.Control
        Me.btModePoliceCaracteresSouligne.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btModePoliceCaracteresSouligne.Image = My.Resources.Resources.TexteSouligne16x16
        Me.btModePoliceCaracteresSouligne.Location = New System.Drawing.Point(100, 50)
        Me.btModePoliceCaracteresSouligne.Name = "btModePoliceCaracteresSouligne"
        Me.btModePoliceCaracteresSouligne.Size = New System.Drawing.Size(32, 23)
        Me.btModePoliceCaracteresSouligne.TabIndex = 3
        Me.btModePoliceCaracteresSouligne.UseVisualStyleBackColor = False
        '
        'btModePoliceCaracteresItalique
        '
        Me.btModePoliceCaracteresItalique.BackColor = System.Drawing.SystemColors.Control
        Me.btModePoliceCaracteresItalique.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btModePoliceCaracteresItalique.Image = My.Resources.Resources.TexteItalique16x16
        Me.btModePoliceCaracteresItalique.Location = New System.Drawing.Point(62, 50)
        Me.btModePoliceCaracteresItalique.Name = "btModePoliceCaracteresItalique"
        Me.btModePoliceCaracteresItalique.Size = New System.Drawing.Size(32, 23)
        Me.btModePoliceCaracteresItalique.TabIndex = 2
        Me.btModePoliceCaracteresItalique.UseVisualStyleBackColor = False
        '
        'btModePoliceCaracteresGras
        '
        Me.btModePoliceCaracteresGras.BackColor = System.Drawing.SystemColors.Control
        Me.btModePoliceCaracteresGras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btModePoliceCaracteresGras.Image = My.Resources.Resources.TexteGras16x16
        Me.btModePoliceCaracteresGras.Location = New System.Drawing.Point(24, 50)
        Me.btModePoliceCaracteresGras.Name = "btModePoliceCaracteresGras"
        Me.btModePoliceCaracteresGras.Size = New System.Drawing.Size(32, 23)
        Me.btModePoliceCaracteresGras.TabIndex = 1
        Me.btModePoliceCaracteresGras.UseVisualStyleBackColor = False
        '
        'cbModePoliceCaracteres
        '
        Me.cbModePoliceCaracteres.DoubleBuffered = False
        Me.cbModePoliceCaracteres.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbModePoliceCaracteres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbModePoliceCaracteres.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbModePoliceCaracteres.FormattingEnabled = True
        Me.cbModePoliceCaracteres.Items.AddRange(New Object() {"Adobe Caslon Pro", "Adobe Caslon Pro Bold", "Adobe Devanagari", "Adobe Garamond Pro", "Adobe Garamond Pro Bold", "Alef", "Amiri", "Amiri Quran", "Arial", "Arial Black", "Arno Pro", "Arno Pro Caption", "Arno Pro Display", "Arno Pro Light Display", "Arno Pro Smbd", "Arno Pro Smbd Caption", "Arno Pro Smbd Display", "Arno Pro Smbd SmText", "Arno Pro Smbd Subhead", "Arno Pro SmText", "Arno Pro Subhead", "Atlanta", "Bahnschrift", "Bahnschrift Condensed", "Bahnschrift Light", "Bahnschrift Light Condensed", "Bahnschrift Light SemiCondensed", "Bahnschrift SemiBold", "Bahnschrift SemiBold Condensed", "Bahnschrift SemiBold SemiConden", "Bahnschrift SemiCondensed", "Bahnschrift SemiLight", "Bahnschrift SemiLight Condensed", "Bahnschrift SemiLight SemiConde", "BarCode", "Belgium", "Bell Gothic Std Black", "Bell Gothic Std Light", "Bermuda Script", "BerthamW03-Open", "Bickham Script Pro Regular", "Bickham Script Pro Semibold", "Birch Std", "Bitstream Vera Sans Mono", "Blackoak Std", "Bodoni Bd BT", "Bodoni Bk BT", "BR-OCRB", "Brush Script Std", "Brussels", "Brussels Condensed", "Caladea", "Calibri", "Calibri Light", "Cambria", "Cambria Math", "Candara", "Candara Light", "Carlito", "CentSchbkCyrill BT", "Century725 Cn BT", "Century751 BT", "Century751 No2 BT", "Century751 SeBd BT", "Chaparral Pro", "Charlemagne Std", "Clarendon Blk BT", "Clarendon BT", "Clarendon Lt BT", "Comic Sans MS", "Connecticut", "Consolas", "Constantia", "Cooper Std Black", "Corbel", "Corbel Light", "Courier New", "David CLM", "David Libre", "DejaVu Math TeX Gyre", "DejaVu Sans", "DejaVu Sans Condensed", "DejaVu Sans Light", "DejaVu Sans Mono", "DejaVu Serif", "DejaVu Serif Condensed", "DeVinne Txt BT", "DFGothic-EB", "DFKaiSho-SB", "DFMincho-SU", "DFMincho-UB", "DFMincho-W5", "DFPOP1-W9", "Ebrima", "Eccentric Std", "Embassy BT", "EmojiOne Color", "EngraversGothic BT", "Entypo", "Exotc350 Bd BT", "Exotc350 DmBd BT", "Expressa-Heavy", "ExtraGlyphlets", "Font Awesome 5 Brands Regular", "Font Awesome 5 Free Regular", "Font Awesome 5 Free Solid", "Font Awesome 6 Brands Regular", "Font Awesome 6 Duotone Solid", "Font Awesome 6 Free Regular", "Font Awesome 6 Free Solid", "Font Awesome 6 Pro Light", "Font Awesome 6 Pro Regular", "Font Awesome 6 Pro Solid", "Font Awesome 6 Pro Thin", "Font Awesome 6 Sharp Light", "Font Awesome 6 Sharp Regular", "Font Awesome 6 Sharp Solid", "Font Awesome 6 Sharp Thin", "Frank Ruehl CLM", "Frank Ruhl Hofshi", "Franklin Gothic Medium", "Freehand521 BT", "Futura Bk BT", "Futura Md BT", "Gabriola", "Gadugi", "Garamond Premr Pro", "Garamond Premr Pro Smbd", "Gentium Basic", "Gentium Book Basic", "Geometr212 BkCn BT", "Geometr415 Blk BT", "Geometr706 BlkCn BT", "Georgia", "GeoSlab703 Md BT", "GeoSlab703 MdCn BT", "Germany", "Giddyup Std", "Helsinki", "Helsinki Narrow", "Hobo Std", "HoloLens MDL2 Assets", "Humanst521 BT", "Humanst521 Lt BT", "Humnst777 Blk BT", "Humnst777 BlkCn BT", "Humnst777 BT", "Humnst777 Cn BT", "Humnst777 Lt BT", "Impact", "Ink Free", "Istanbul", "Javanese Text", "KacstBook", "KacstOffice", "Kaufmann BT", "Kozuka Gothic Pro B", "Kozuka Gothic Pro EL", "Kozuka Gothic Pro H", "Kozuka Gothic Pro L", "Kozuka Gothic Pro M", "Kozuka Gothic Pro R", "Kozuka Mincho Pro B", "Kozuka Mincho Pro EL", "Kozuka Mincho Pro H", "Kozuka Mincho Pro L", "Kozuka Mincho Pro M", "Kozuka Mincho Pro R", "Leelawadee UI", "Leelawadee UI Semilight", "Letter Gothic", "Letter Gothic Std", "Liberation Mono", "Liberation Sans", "Liberation Sans Narrow", "Liberation Serif", "Linux Biolinum G", "Linux Libertine Display G", "Linux Libertine G", "Lithos Pro Regular", "Lucida Console", "Lucida Sans Unicode", "Malgun Gothic", "Malgun Gothic Semilight", "Marlett", "Mesquite Std", "Microsoft Himalaya", "Microsoft JhengHei", "Microsoft JhengHei Light", "Microsoft JhengHei UI", "Microsoft JhengHei UI Light", "Microsoft New Tai Lue", "Microsoft PhagsPa", "Microsoft Sans Serif", "Microsoft Tai Le", "Microsoft YaHei", "Microsoft YaHei Light", "Microsoft YaHei UI", "Microsoft YaHei UI Light", "Microsoft Yi Baiti", "Mina", "MingLiU-ExtB", "MingLiU_HKSCS-ExtB", "Minion Pro", "Minion Pro Cond", "Minion Pro Med", "Minion Pro SmBd", "Miriam CLM", "Miriam Libre", "Miriam Mono CLM", "Mongolian Baiti", "MS Gothic", "MS PGothic", "MS UI Gothic", "MV Boli", "Myanmar Text", "Myriad Pro", "Myriad Pro Cond", "Myriad Pro Light", "Nachlieli CLM", "News701 BT", "News706 BT", "NewsGoth BT", "NewsGoth Cn BT", "NewsGoth Lt BT", "Nirmala UI", "Nirmala UI Semilight", "Noto Kufi Arabic", "Noto Mono", "Noto Naskh Arabic", "Noto Naskh Arabic UI", "Noto Sans", "Noto Sans Arabic", "Noto Sans Arabic UI", "Noto Sans Armenian", "Noto Sans Cond", "Noto Sans Georgian", "Noto Sans Hebrew", "Noto Sans Lao", "Noto Sans Light", "Noto Sans Lisu", "Noto Serif", "Noto Serif Armenian", "Noto Serif Cond", "Noto Serif Georgian", "Noto Serif Hebrew", "Noto Serif Lao", "Noto Serif Light", "NSimSun", "Nueva Std Cond", "OCR A Std", "OCR-A BT", "OCR-B 10 BT", "Open Sans", "Open Sans ExtraBold", "Open Sans Light", "Open Sans Medium", "Open Sans SemiBold", "OpenSymbol", "Orator Std", "Palatino Linotype", "PMingLiU-ExtB", "Poplar Std", "Prestige Elite Std", "PT Dingbats 1", "PT Dingbats 2", "PT Dingbats 3", "PT Dingbats 4", "PT Symbol 1", "PT Symbol 2", "PT Utah Condensed", "Reem Kufi", "Roboto", "Roboto Black", "Roboto Light", "Roboto Medium", "Roboto Thin", "Rosewood Std Regular", "Rubik", "San Diego", "Schadow BT", "Scheherazade", "Segoe MDL2 Assets", "Segoe Print", "Segoe Script", "Segoe UI", "Segoe UI Black", "Segoe UI Emoji", "Segoe UI Historic", "Segoe UI Light", "Segoe UI Semibold", "Segoe UI Semilight", "Segoe UI Symbol", "SimSun", "SimSun-ExtB", "Sitka Banner", "Sitka Display", "Sitka Heading", "Sitka Small", "Sitka Subheading", "Sitka Text", "Source Code Pro", "Source Code Pro Black", "Source Code Pro ExtraLight", "Source Code Pro Light", "Source Code Pro Medium", "Source Code Pro Semibold", "Source Sans Pro", "Source Sans Pro Black", "Source Sans Pro ExtraLight", "Source Sans Pro Light", "Source Sans Pro Semibold", "Source Serif Pro", "Source Serif Pro Black", "Source Serif Pro ExtraLight", "Source Serif Pro Light", "Source Serif Pro Semibold", "Square721 BT", "Square721 Cn BT", "Stencil Std", "Swis721 Blk BT", "Swis721 BlkCn BT", "Swis721 BT", "Swis721 Cn BT", "Swis721 Hv BT", "Swis721 Lt BT", "Swis721 LtEx BT", "Swis721 WGL4 BT", "Sylfaen", "Symbol", "Tahoma", "Tekton Pro", "Tekton Pro Cond", "Tekton Pro Ext", "Times New Roman", "Trajan Pro", "Trebuchet MS", "TypoUpright BT", "US", "Utah", "Verdana", "Webdings", "Wingdings", "Yu Gothic", "Yu Gothic Light", "Yu Gothic Medium", "Yu Gothic UI", "Yu Gothic UI Light", "Yu Gothic UI Semibold", "Yu Gothic UI Semilight"})
        Me.cbModePoliceCaracteres.Location = New System.Drawing.Point(24, 23)
        Me.cbModePoliceCaracteres.Name = "cbModePoliceCaracteres"
        Me.cbModePoliceCaracteres.Size = New System.Drawing.Size(278, 23)
        Me.cbModePoliceCaracteres.TabIndex = 0
        Me.cbModePoliceCaracteres.UtiliserGDI = True
        Me.cbModePoliceCaracteres.UtiliserPoliceControl = True
        '
        'numModePoliceCaracteresTaille
        '
        Me.numModePoliceCaracteresTaille.Location = New System.Drawing.Point(260, 53)
        Me.numModePoliceCaracteresTaille.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numModePoliceCaracteresTaille.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModePoliceCaracteresTaille.Name = "numModePoliceCaracteresTaille"
        Me.numModePoliceCaracteresTaille.Size = New System.Drawing.Size(42, 20)
        Me.numModePoliceCaracteresTaille.TabIndex = 4
        Me.numModePoliceCaracteresTaille.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbModeEmplacement
        '
        Me.gbModeEmplacement.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbModeEmplacement.BackColor = System.Drawing.Color.White
        Me.gbModeEmplacement.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbModeEmplacement.Controls.Add(Me.lblModeEmplacementLargeur)
        Me.gbModeEmplacement.Controls.Add(Me.lblModeEmplacementX)
        Me.gbModeEmplacement.Controls.Add(Me.numModeEmplacementHauteur)
        Me.gbModeEmplacement.Controls.Add(Me.lblModeEmplacementY)
        Me.gbModeEmplacement.Controls.Add(Me.numModeEmplacementLargeur)
        Me.gbModeEmplacement.Controls.Add(Me.numModeEmplacementX)
        Me.gbModeEmplacement.Controls.Add(Me.lblModeEmplacementHauteur)
        Me.gbModeEmplacement.Controls.Add(Me.numModeEmplacementY)
        Me.gbModeEmplacement.CouleurBordure = System.Drawing.Color.Gray
        Me.gbModeEmplacement.DoubleBuffered = False
        Me.gbModeEmplacement.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbModeEmplacement.Image = My.Resources.Resources.Emplacement24x24
        Me.gbModeEmplacement.Location = New System.Drawing.Point(6, 248)
        Me.gbModeEmplacement.Name = "gbModeEmplacement"
        Me.gbModeEmplacement.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbModeEmplacement.Rayon = 0
        Me.gbModeEmplacement.Size = New System.Drawing.Size(318, 77)
        Me.gbModeEmplacement.TabIndex = 3
        Me.gbModeEmplacement.Text = "gbModeEmplacement"
        Me.gbModeEmplacement.TexteSurDeuxLignes = False
        Me.gbModeEmplacement.UtiliserGDI = True
        '
        'lblModeEmplacementLargeur
        '
        Me.lblModeEmplacementLargeur.Location = New System.Drawing.Point(174, 26)
        Me.lblModeEmplacementLargeur.Name = "lblModeEmplacementLargeur"
        Me.lblModeEmplacementLargeur.Size = New System.Drawing.Size(80, 13)
        Me.lblModeEmplacementLargeur.TabIndex = 186
        Me.lblModeEmplacementLargeur.Text = "lblModeEmplacementLargeur"
        Me.lblModeEmplacementLargeur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblModeEmplacementX
        '
        Me.lblModeEmplacementX.Location = New System.Drawing.Point(21, 25)
        Me.lblModeEmplacementX.Name = "lblModeEmplacementX"
        Me.lblModeEmplacementX.Size = New System.Drawing.Size(80, 13)
        Me.lblModeEmplacementX.TabIndex = 181
        Me.lblModeEmplacementX.Text = "lblModeEmplacementX"
        Me.lblModeEmplacementX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numModeEmplacementHauteur
        '
        Me.numModeEmplacementHauteur.Location = New System.Drawing.Point(260, 49)
        Me.numModeEmplacementHauteur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numModeEmplacementHauteur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numModeEmplacementHauteur.Name = "numModeEmplacementHauteur"
        Me.numModeEmplacementHauteur.Size = New System.Drawing.Size(42, 20)
        Me.numModeEmplacementHauteur.TabIndex = 3
        '
        'lblModeEmplacementY
        '
        Me.lblModeEmplacementY.Location = New System.Drawing.Point(21, 51)
        Me.lblModeEmplacementY.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblModeEmplacementY.Name = "lblModeEmplacementY"
        Me.lblModeEmplacementY.Size = New System.Drawing.Size(80, 13)
        Me.lblModeEmplacementY.TabIndex = 183
        Me.lblModeEmplacementY.Text = "lblModeEmplacementY"
        Me.lblModeEmplacementY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numModeEmplacementLargeur
        '
        Me.numModeEmplacementLargeur.Location = New System.Drawing.Point(260, 23)
        Me.numModeEmplacementLargeur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numModeEmplacementLargeur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numModeEmplacementLargeur.Name = "numModeEmplacementLargeur"
        Me.numModeEmplacementLargeur.Size = New System.Drawing.Size(42, 20)
        Me.numModeEmplacementLargeur.TabIndex = 2
        '
        'numModeEmplacementX
        '
        Me.numModeEmplacementX.Location = New System.Drawing.Point(107, 23)
        Me.numModeEmplacementX.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numModeEmplacementX.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numModeEmplacementX.Name = "numModeEmplacementX"
        Me.numModeEmplacementX.Size = New System.Drawing.Size(42, 20)
        Me.numModeEmplacementX.TabIndex = 0
        '
        'lblModeEmplacementHauteur
        '
        Me.lblModeEmplacementHauteur.Location = New System.Drawing.Point(174, 52)
        Me.lblModeEmplacementHauteur.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblModeEmplacementHauteur.Name = "lblModeEmplacementHauteur"
        Me.lblModeEmplacementHauteur.Size = New System.Drawing.Size(80, 13)
        Me.lblModeEmplacementHauteur.TabIndex = 187
        Me.lblModeEmplacementHauteur.Text = "lblModeEmplacementHauteur"
        Me.lblModeEmplacementHauteur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numModeEmplacementY
        '
        Me.numModeEmplacementY.Location = New System.Drawing.Point(107, 49)
        Me.numModeEmplacementY.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numModeEmplacementY.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numModeEmplacementY.Name = "numModeEmplacementY"
        Me.numModeEmplacementY.Size = New System.Drawing.Size(42, 20)
        Me.numModeEmplacementY.TabIndex = 1
        '
        'tpMessages
        '
        Me.tpMessages.Controls.Add(Me.gbMessagesEmplacement)
        Me.tpMessages.Controls.Add(Me.btMessagesEffacer)
        Me.tpMessages.Controls.Add(Me.btMessagesAppliquer)
        Me.tpMessages.Controls.Add(Me.gbMessagesCouleurs)
        Me.tpMessages.Controls.Add(Me.gbMessages)
        Me.tpMessages.Controls.Add(Me.gbMessagesPoliceCaracteres)
        Me.tpMessages.Location = New System.Drawing.Point(4, 22)
        Me.tpMessages.Name = "tpMessages"
        Me.tpMessages.Padding = New System.Windows.Forms.Padding(3)
        Me.tpMessages.Size = New System.Drawing.Size(330, 372)
        Me.tpMessages.TabIndex = 1
        Me.tpMessages.Text = "tpMessages"
        Me.tpMessages.UseVisualStyleBackColor = True
        '
        'gbMessagesEmplacement
        '
        Me.gbMessagesEmplacement.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbMessagesEmplacement.BackColor = System.Drawing.Color.White
        Me.gbMessagesEmplacement.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbMessagesEmplacement.Controls.Add(Me.lblMessagesEmplacementLargeur)
        Me.gbMessagesEmplacement.Controls.Add(Me.lblMessagesEmplacementX)
        Me.gbMessagesEmplacement.Controls.Add(Me.numMessagesEmplacementHauteur)
        Me.gbMessagesEmplacement.Controls.Add(Me.lblMessagesEmplacementY)
        Me.gbMessagesEmplacement.Controls.Add(Me.numMessagesEmplacementLargeur)
        Me.gbMessagesEmplacement.Controls.Add(Me.numMessagesEmplacementX)
        Me.gbMessagesEmplacement.Controls.Add(Me.lblMessagesEmplacementHauteur)
        Me.gbMessagesEmplacement.Controls.Add(Me.numMessagesEmplacementY)
        Me.gbMessagesEmplacement.CouleurBordure = System.Drawing.Color.Gray
        Me.gbMessagesEmplacement.DoubleBuffered = False
        Me.gbMessagesEmplacement.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbMessagesEmplacement.Image = My.Resources.Resources.Emplacement24x24
        Me.gbMessagesEmplacement.Location = New System.Drawing.Point(6, 251)
        Me.gbMessagesEmplacement.Name = "gbMessagesEmplacement"
        Me.gbMessagesEmplacement.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbMessagesEmplacement.Rayon = 0
        Me.gbMessagesEmplacement.Size = New System.Drawing.Size(318, 76)
        Me.gbMessagesEmplacement.TabIndex = 3
        Me.gbMessagesEmplacement.Text = "gbMessagesEmplacement"
        Me.gbMessagesEmplacement.TexteSurDeuxLignes = False
        Me.gbMessagesEmplacement.UtiliserGDI = True
        '
        'lblMessagesEmplacementLargeur
        '
        Me.lblMessagesEmplacementLargeur.Location = New System.Drawing.Point(174, 26)
        Me.lblMessagesEmplacementLargeur.Name = "lblMessagesEmplacementLargeur"
        Me.lblMessagesEmplacementLargeur.Size = New System.Drawing.Size(80, 13)
        Me.lblMessagesEmplacementLargeur.TabIndex = 186
        Me.lblMessagesEmplacementLargeur.Text = "lblMessagesEmplacementLargeur"
        Me.lblMessagesEmplacementLargeur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMessagesEmplacementX
        '
        Me.lblMessagesEmplacementX.Location = New System.Drawing.Point(21, 25)
        Me.lblMessagesEmplacementX.Name = "lblMessagesEmplacementX"
        Me.lblMessagesEmplacementX.Size = New System.Drawing.Size(80, 13)
        Me.lblMessagesEmplacementX.TabIndex = 181
        Me.lblMessagesEmplacementX.Text = "lblMessagesEmplacementX"
        Me.lblMessagesEmplacementX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numMessagesEmplacementHauteur
        '
        Me.numMessagesEmplacementHauteur.Location = New System.Drawing.Point(260, 49)
        Me.numMessagesEmplacementHauteur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numMessagesEmplacementHauteur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numMessagesEmplacementHauteur.Name = "numMessagesEmplacementHauteur"
        Me.numMessagesEmplacementHauteur.Size = New System.Drawing.Size(42, 20)
        Me.numMessagesEmplacementHauteur.TabIndex = 3
        '
        'lblMessagesEmplacementY
        '
        Me.lblMessagesEmplacementY.Location = New System.Drawing.Point(21, 51)
        Me.lblMessagesEmplacementY.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblMessagesEmplacementY.Name = "lblMessagesEmplacementY"
        Me.lblMessagesEmplacementY.Size = New System.Drawing.Size(80, 13)
        Me.lblMessagesEmplacementY.TabIndex = 183
        Me.lblMessagesEmplacementY.Text = "lblMessagesEmplacementY"
        Me.lblMessagesEmplacementY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numMessagesEmplacementLargeur
        '
        Me.numMessagesEmplacementLargeur.Location = New System.Drawing.Point(260, 23)
        Me.numMessagesEmplacementLargeur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numMessagesEmplacementLargeur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numMessagesEmplacementLargeur.Name = "numMessagesEmplacementLargeur"
        Me.numMessagesEmplacementLargeur.Size = New System.Drawing.Size(42, 20)
        Me.numMessagesEmplacementLargeur.TabIndex = 2
        '
        'numMessagesEmplacementX
        '
        Me.numMessagesEmplacementX.Location = New System.Drawing.Point(107, 23)
        Me.numMessagesEmplacementX.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numMessagesEmplacementX.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numMessagesEmplacementX.Name = "numMessagesEmplacementX"
        Me.numMessagesEmplacementX.Size = New System.Drawing.Size(42, 20)
        Me.numMessagesEmplacementX.TabIndex = 0
        '
        'lblMessagesEmplacementHauteur
        '
        Me.lblMessagesEmplacementHauteur.Location = New System.Drawing.Point(174, 52)
        Me.lblMessagesEmplacementHauteur.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblMessagesEmplacementHauteur.Name = "lblMessagesEmplacementHauteur"
        Me.lblMessagesEmplacementHauteur.Size = New System.Drawing.Size(80, 13)
        Me.lblMessagesEmplacementHauteur.TabIndex = 187
        Me.lblMessagesEmplacementHauteur.Text = "lblMessagesEmplacementHauteur"
        Me.lblMessagesEmplacementHauteur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numMessagesEmplacementY
        '
        Me.numMessagesEmplacementY.Location = New System.Drawing.Point(107, 49)
        Me.numMessagesEmplacementY.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numMessagesEmplacementY.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numMessagesEmplacementY.Name = "numMessagesEmplacementY"
        Me.numMessagesEmplacementY.Size = New System.Drawing.Size(42, 20)
        Me.numMessagesEmplacementY.TabIndex = 1
        '
        'gbMessagesCouleurs
        '
        Me.gbMessagesCouleurs.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbMessagesCouleurs.BackColor = System.Drawing.Color.White
        Me.gbMessagesCouleurs.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbMessagesCouleurs.Controls.Add(Me.lblMessagesCouleurArrierePlan)
        Me.gbMessagesCouleurs.Controls.Add(Me.lblMessagesCouleurPremierPlan)
        Me.gbMessagesCouleurs.Controls.Add(Me.cbMessagesCouleurArrierePlan)
        Me.gbMessagesCouleurs.Controls.Add(Me.cbMessagesCouleurPremierPlan)
        Me.gbMessagesCouleurs.CouleurBordure = System.Drawing.Color.Gray
        Me.gbMessagesCouleurs.DoubleBuffered = False
        Me.gbMessagesCouleurs.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbMessagesCouleurs.Image = My.Resources.Resources.Couleurs24x24
        Me.gbMessagesCouleurs.Location = New System.Drawing.Point(6, 182)
        Me.gbMessagesCouleurs.Name = "gbMessagesCouleurs"
        Me.gbMessagesCouleurs.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbMessagesCouleurs.Rayon = 0
        Me.gbMessagesCouleurs.Size = New System.Drawing.Size(318, 63)
        Me.gbMessagesCouleurs.TabIndex = 2
        Me.gbMessagesCouleurs.Text = "gbMessagesCouleurs"
        Me.gbMessagesCouleurs.TexteSurDeuxLignes = False
        Me.gbMessagesCouleurs.UtiliserGDI = True
        '
        'lblMessagesCouleurArrierePlan
        '
        Me.lblMessagesCouleurArrierePlan.Location = New System.Drawing.Point(174, 20)
        Me.lblMessagesCouleurArrierePlan.Name = "lblMessagesCouleurArrierePlan"
        Me.lblMessagesCouleurArrierePlan.Size = New System.Drawing.Size(128, 13)
        Me.lblMessagesCouleurArrierePlan.TabIndex = 165
        Me.lblMessagesCouleurArrierePlan.Text = "lblMessagesCouleurArrierePlan"
        '
        'lblMessagesCouleurPremierPlan
        '
        Me.lblMessagesCouleurPremierPlan.Location = New System.Drawing.Point(24, 20)
        Me.lblMessagesCouleurPremierPlan.Name = "lblMessagesCouleurPremierPlan"
        Me.lblMessagesCouleurPremierPlan.Size = New System.Drawing.Size(125, 13)
        Me.lblMessagesCouleurPremierPlan.TabIndex = 165
        Me.lblMessagesCouleurPremierPlan.Text = "lblMessagesCouleurPremierPlan"
        '
        'cbMessagesCouleurArrierePlan
        '
        Me.cbMessagesCouleurArrierePlan.AfficherCouleurTransparente = False
        Me.cbMessagesCouleurArrierePlan.Couleur = System.Drawing.Color.Black
        Me.cbMessagesCouleurArrierePlan.CouleursAfficher = Chronelec.Controles.ColorComboBox.EnumCouleursCharger.Standards
        Me.cbMessagesCouleurArrierePlan.DisplayMember = "Valeur"
        Me.cbMessagesCouleurArrierePlan.DoubleBuffered = False
        Me.cbMessagesCouleurArrierePlan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbMessagesCouleurArrierePlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessagesCouleurArrierePlan.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbMessagesCouleurArrierePlan.FormattingEnabled = True
        Me.cbMessagesCouleurArrierePlan.Location = New System.Drawing.Point(177, 36)
        Me.cbMessagesCouleurArrierePlan.Name = "cbMessagesCouleurArrierePlan"
        Me.cbMessagesCouleurArrierePlan.Size = New System.Drawing.Size(125, 23)
        Me.cbMessagesCouleurArrierePlan.TabIndex = 1
        Me.cbMessagesCouleurArrierePlan.Titre = ""
        Me.cbMessagesCouleurArrierePlan.UtiliserGDI = True
        Me.cbMessagesCouleurArrierePlan.ValueMember = "Id"
        '
        'cbMessagesCouleurPremierPlan
        '
        Me.cbMessagesCouleurPremierPlan.AfficherCouleurTransparente = False
        Me.cbMessagesCouleurPremierPlan.Couleur = System.Drawing.Color.Black
        Me.cbMessagesCouleurPremierPlan.CouleursAfficher = Chronelec.Controles.ColorComboBox.EnumCouleursCharger.Standards
        Me.cbMessagesCouleurPremierPlan.DisplayMember = "Valeur"
        Me.cbMessagesCouleurPremierPlan.DoubleBuffered = False
        Me.cbMessagesCouleurPremierPlan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbMessagesCouleurPremierPlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessagesCouleurPremierPlan.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbMessagesCouleurPremierPlan.FormattingEnabled = True
        Me.cbMessagesCouleurPremierPlan.Location = New System.Drawing.Point(24, 36)
        Me.cbMessagesCouleurPremierPlan.Name = "cbMessagesCouleurPremierPlan"
        Me.cbMessagesCouleurPremierPlan.Size = New System.Drawing.Size(125, 23)
        Me.cbMessagesCouleurPremierPlan.TabIndex = 0
        Me.cbMessagesCouleurPremierPlan.Titre = ""
        Me.cbMessagesCouleurPremierPlan.UtiliserGDI = True
        Me.cbMessagesCouleurPremierPlan.ValueMember = "Id"
        '
        'gbMessages
        '
        Me.gbMessages.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbMessages.BackColor = System.Drawing.Color.White
        Me.gbMessages.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbMessages.Controls.Add(Me.chkMessageDefilant)
        Me.gbMessages.Controls.Add(Me.cbMessages)
        Me.gbMessages.Controls.Add(Me.btMessagesEnregistrer)
        Me.gbMessages.Controls.Add(Me.btMessagesSupprimer)
        Me.gbMessages.CouleurBordure = System.Drawing.Color.Gray
        Me.gbMessages.DoubleBuffered = False
        Me.gbMessages.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbMessages.Image = My.Resources.Resources.Message24x24
        Me.gbMessages.Location = New System.Drawing.Point(6, 6)
        Me.gbMessages.Name = "gbMessages"
        Me.gbMessages.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbMessages.Rayon = 0
        Me.gbMessages.Size = New System.Drawing.Size(318, 81)
        Me.gbMessages.TabIndex = 0
        Me.gbMessages.Text = "gbMessages"
        Me.gbMessages.TexteSurDeuxLignes = False
        Me.gbMessages.UtiliserGDI = True
        '
        'chkMessageDefilant
        '
        Me.chkMessageDefilant.AutoSize = True
        Me.chkMessageDefilant.Location = New System.Drawing.Point(24, 54)
        Me.chkMessageDefilant.Name = "chkMessageDefilant"
        Me.chkMessageDefilant.Size = New System.Drawing.Size(123, 17)
        Me.chkMessageDefilant.TabIndex = 1
        Me.chkMessageDefilant.Text = "chkMessageDefilant"
        Me.chkMessageDefilant.UseVisualStyleBackColor = True
        '
        'cbMessages
        '
        Me.cbMessages.ActiverTexteInformation = False
        Me.cbMessages.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cbMessages.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbMessages.CouleurTexte = System.Drawing.SystemColors.WindowText
        Me.cbMessages.CouleurTexteInformation = System.Drawing.Color.Gray
        Me.cbMessages.DoubleBuffered = False
        Me.cbMessages.DropDownWidth = 400
        Me.cbMessages.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbMessages.FormattingEnabled = True
        Me.cbMessages.ImageList = Nothing
        Me.cbMessages.Location = New System.Drawing.Point(24, 23)
        Me.cbMessages.Name = "cbMessages"
        Me.cbMessages.Size = New System.Drawing.Size(278, 21)
        Me.cbMessages.Sorted = True
        Me.cbMessages.TabIndex = 0
        Me.cbMessages.UtiliserGDI = True
        '
        'btMessagesEnregistrer
        '
        Me.btMessagesEnregistrer.Image = My.Resources.Resources.Enregistrer16x16
        Me.btMessagesEnregistrer.Location = New System.Drawing.Point(232, 50)
        Me.btMessagesEnregistrer.Name = "btMessagesEnregistrer"
        Me.btMessagesEnregistrer.Size = New System.Drawing.Size(32, 23)
        Me.btMessagesEnregistrer.TabIndex = 2
        Me.btMessagesEnregistrer.UseVisualStyleBackColor = True
        '
        'btMessagesSupprimer
        '
        Me.btMessagesSupprimer.Image = My.Resources.Resources.Supprimer16x16
        Me.btMessagesSupprimer.Location = New System.Drawing.Point(270, 50)
        Me.btMessagesSupprimer.Name = "btMessagesSupprimer"
        Me.btMessagesSupprimer.Size = New System.Drawing.Size(32, 23)
        Me.btMessagesSupprimer.TabIndex = 3
        Me.btMessagesSupprimer.UseVisualStyleBackColor = True
        '
        'gbMessagesPoliceCaracteres
        '
        Me.gbMessagesPoliceCaracteres.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbMessagesPoliceCaracteres.BackColor = System.Drawing.Color.White
        Me.gbMessagesPoliceCaracteres.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbMessagesPoliceCaracteres.Controls.Add(Me.lblMessagesPoliceCaracteresTaille)
        Me.gbMessagesPoliceCaracteres.Controls.Add(Me.btMessagesPoliceCaracteresSouligne)
        Me.gbMessagesPoliceCaracteres.Controls.Add(Me.btMessagesPoliceCaracteresItalique)
        Me.gbMessagesPoliceCaracteres.Controls.Add(Me.btMessagesPoliceCaracteresGras)
        Me.gbMessagesPoliceCaracteres.Controls.Add(Me.cbMessagesPoliceCaracteres)
        Me.gbMessagesPoliceCaracteres.Controls.Add(Me.numMessagesPoliceCaracteresTaille)
        Me.gbMessagesPoliceCaracteres.CouleurBordure = System.Drawing.Color.Gray
        Me.gbMessagesPoliceCaracteres.DoubleBuffered = False
        Me.gbMessagesPoliceCaracteres.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbMessagesPoliceCaracteres.Image = My.Resources.Resources.PoliceCaracteres24x24
        Me.gbMessagesPoliceCaracteres.Location = New System.Drawing.Point(6, 93)
        Me.gbMessagesPoliceCaracteres.Name = "gbMessagesPoliceCaracteres"
        Me.gbMessagesPoliceCaracteres.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbMessagesPoliceCaracteres.Rayon = 0
        Me.gbMessagesPoliceCaracteres.Size = New System.Drawing.Size(318, 83)
        Me.gbMessagesPoliceCaracteres.TabIndex = 1
        Me.gbMessagesPoliceCaracteres.Text = "gbMessagesPoliceCaracteres"
        Me.gbMessagesPoliceCaracteres.TexteSurDeuxLignes = False
        Me.gbMessagesPoliceCaracteres.UtiliserGDI = True
        '
        'lblMessagesPoliceCaracteresTaille
        '
        Me.lblMessagesPoliceCaracteresTaille.Location = New System.Drawing.Point(161, 55)
        Me.lblMessagesPoliceCaracteresTaille.Name = "lblMessagesPoliceCaracteresTaille"
        Me.lblMessagesPoliceCaracteresTaille.Size = New System.Drawing.Size(97, 13)
        Me.lblMessagesPoliceCaracteresTaille.TabIndex = 178
        Me.lblMessagesPoliceCaracteresTaille.Text = "lblMessagesPoliceCaracteresTaille"
        Me.lblMessagesPoliceCaracteresTaille.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btMessagesPoliceCaracteresSouligne
        '
        Me.btMessagesPoliceCaracteresSouligne.BackColor = System.Drawing.SystemColors.Control
        Me.btMessagesPoliceCaracteresSouligne.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMessagesPoliceCaracteresSouligne.Image = My.Resources.Resources.TexteSouligne16x16
        Me.btMessagesPoliceCaracteresSouligne.Location = New System.Drawing.Point(100, 50)
        Me.btMessagesPoliceCaracteresSouligne.Name = "btMessagesPoliceCaracteresSouligne"
        Me.btMessagesPoliceCaracteresSouligne.Size = New System.Drawing.Size(32, 23)
        Me.btMessagesPoliceCaracteresSouligne.TabIndex = 3
        Me.btMessagesPoliceCaracteresSouligne.UseVisualStyleBackColor = False
        '
        'btMessagesPoliceCaracteresItalique
        '
        Me.btMessagesPoliceCaracteresItalique.BackColor = System.Drawing.SystemColors.Control
        Me.btMessagesPoliceCaracteresItalique.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMessagesPoliceCaracteresItalique.Image = My.Resources.Resources.TexteItalique16x16
        Me.btMessagesPoliceCaracteresItalique.Location = New System.Drawing.Point(62, 50)
        Me.btMessagesPoliceCaracteresItalique.Name = "btMessagesPoliceCaracteresItalique"
        Me.btMessagesPoliceCaracteresItalique.Size = New System.Drawing.Size(32, 23)
        Me.btMessagesPoliceCaracteresItalique.TabIndex = 2
        Me.btMessagesPoliceCaracteresItalique.UseVisualStyleBackColor = False
        '
        'btMessagesPoliceCaracteresGras
        '
        Me.btMessagesPoliceCaracteresGras.BackColor = System.Drawing.SystemColors.Control
        Me.btMessagesPoliceCaracteresGras.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btMessagesPoliceCaracteresGras.Image = My.Resources.Resources.TexteGras16x16
        Me.btMessagesPoliceCaracteresGras.Location = New System.Drawing.Point(24, 50)
        Me.btMessagesPoliceCaracteresGras.Name = "btMessagesPoliceCaracteresGras"
        Me.btMessagesPoliceCaracteresGras.Size = New System.Drawing.Size(32, 23)
        Me.btMessagesPoliceCaracteresGras.TabIndex = 1
        Me.btMessagesPoliceCaracteresGras.UseVisualStyleBackColor = False
        '
        'cbMessagesPoliceCaracteres
        '
        Me.cbMessagesPoliceCaracteres.DoubleBuffered = False
        Me.cbMessagesPoliceCaracteres.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbMessagesPoliceCaracteres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMessagesPoliceCaracteres.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cbMessagesPoliceCaracteres.FormattingEnabled = True
        Me.cbMessagesPoliceCaracteres.Items.AddRange(New Object() {"Adobe Caslon Pro", "Adobe Caslon Pro Bold", "Adobe Devanagari", "Adobe Garamond Pro", "Adobe Garamond Pro Bold", "Alef", "Amiri", "Amiri Quran", "Arial", "Arial Black", "Arno Pro", "Arno Pro Caption", "Arno Pro Display", "Arno Pro Light Display", "Arno Pro Smbd", "Arno Pro Smbd Caption", "Arno Pro Smbd Display", "Arno Pro Smbd SmText", "Arno Pro Smbd Subhead", "Arno Pro SmText", "Arno Pro Subhead", "Atlanta", "Bahnschrift", "Bahnschrift Condensed", "Bahnschrift Light", "Bahnschrift Light Condensed", "Bahnschrift Light SemiCondensed", "Bahnschrift SemiBold", "Bahnschrift SemiBold Condensed", "Bahnschrift SemiBold SemiConden", "Bahnschrift SemiCondensed", "Bahnschrift SemiLight", "Bahnschrift SemiLight Condensed", "Bahnschrift SemiLight SemiConde", "BarCode", "Belgium", "Bell Gothic Std Black", "Bell Gothic Std Light", "Bermuda Script", "BerthamW03-Open", "Bickham Script Pro Regular", "Bickham Script Pro Semibold", "Birch Std", "Bitstream Vera Sans Mono", "Blackoak Std", "Bodoni Bd BT", "Bodoni Bk BT", "BR-OCRB", "Brush Script Std", "Brussels", "Brussels Condensed", "Caladea", "Calibri", "Calibri Light", "Cambria", "Cambria Math", "Candara", "Candara Light", "Carlito", "CentSchbkCyrill BT", "Century725 Cn BT", "Century751 BT", "Century751 No2 BT", "Century751 SeBd BT", "Chaparral Pro", "Charlemagne Std", "Clarendon Blk BT", "Clarendon BT", "Clarendon Lt BT", "Comic Sans MS", "Connecticut", "Consolas", "Constantia", "Cooper Std Black", "Corbel", "Corbel Light", "Courier New", "David CLM", "David Libre", "DejaVu Math TeX Gyre", "DejaVu Sans", "DejaVu Sans Condensed", "DejaVu Sans Light", "DejaVu Sans Mono", "DejaVu Serif", "DejaVu Serif Condensed", "DeVinne Txt BT", "DFGothic-EB", "DFKaiSho-SB", "DFMincho-SU", "DFMincho-UB", "DFMincho-W5", "DFPOP1-W9", "Ebrima", "Eccentric Std", "Embassy BT", "EmojiOne Color", "EngraversGothic BT", "Entypo", "Exotc350 Bd BT", "Exotc350 DmBd BT", "Expressa-Heavy", "ExtraGlyphlets", "Font Awesome 5 Brands Regular", "Font Awesome 5 Free Regular", "Font Awesome 5 Free Solid", "Font Awesome 6 Brands Regular", "Font Awesome 6 Duotone Solid", "Font Awesome 6 Free Regular", "Font Awesome 6 Free Solid", "Font Awesome 6 Pro Light", "Font Awesome 6 Pro Regular", "Font Awesome 6 Pro Solid", "Font Awesome 6 Pro Thin", "Font Awesome 6 Sharp Light", "Font Awesome 6 Sharp Regular", "Font Awesome 6 Sharp Solid", "Font Awesome 6 Sharp Thin", "Frank Ruehl CLM", "Frank Ruhl Hofshi", "Franklin Gothic Medium", "Freehand521 BT", "Futura Bk BT", "Futura Md BT", "Gabriola", "Gadugi", "Garamond Premr Pro", "Garamond Premr Pro Smbd", "Gentium Basic", "Gentium Book Basic", "Geometr212 BkCn BT", "Geometr415 Blk BT", "Geometr706 BlkCn BT", "Georgia", "GeoSlab703 Md BT", "GeoSlab703 MdCn BT", "Germany", "Giddyup Std", "Helsinki", "Helsinki Narrow", "Hobo Std", "HoloLens MDL2 Assets", "Humanst521 BT", "Humanst521 Lt BT", "Humnst777 Blk BT", "Humnst777 BlkCn BT", "Humnst777 BT", "Humnst777 Cn BT", "Humnst777 Lt BT", "Impact", "Ink Free", "Istanbul", "Javanese Text", "KacstBook", "KacstOffice", "Kaufmann BT", "Kozuka Gothic Pro B", "Kozuka Gothic Pro EL", "Kozuka Gothic Pro H", "Kozuka Gothic Pro L", "Kozuka Gothic Pro M", "Kozuka Gothic Pro R", "Kozuka Mincho Pro B", "Kozuka Mincho Pro EL", "Kozuka Mincho Pro H", "Kozuka Mincho Pro L", "Kozuka Mincho Pro M", "Kozuka Mincho Pro R", "Leelawadee UI", "Leelawadee UI Semilight", "Letter Gothic", "Letter Gothic Std", "Liberation Mono", "Liberation Sans", "Liberation Sans Narrow", "Liberation Serif", "Linux Biolinum G", "Linux Libertine Display G", "Linux Libertine G", "Lithos Pro Regular", "Lucida Console", "Lucida Sans Unicode", "Malgun Gothic", "Malgun Gothic Semilight", "Marlett", "Mesquite Std", "Microsoft Himalaya", "Microsoft JhengHei", "Microsoft JhengHei Light", "Microsoft JhengHei UI", "Microsoft JhengHei UI Light", "Microsoft New Tai Lue", "Microsoft PhagsPa", "Microsoft Sans Serif", "Microsoft Tai Le", "Microsoft YaHei", "Microsoft YaHei Light", "Microsoft YaHei UI", "Microsoft YaHei UI Light", "Microsoft Yi Baiti", "Mina", "MingLiU-ExtB", "MingLiU_HKSCS-ExtB", "Minion Pro", "Minion Pro Cond", "Minion Pro Med", "Minion Pro SmBd", "Miriam CLM", "Miriam Libre", "Miriam Mono CLM", "Mongolian Baiti", "MS Gothic", "MS PGothic", "MS UI Gothic", "MV Boli", "Myanmar Text", "Myriad Pro", "Myriad Pro Cond", "Myriad Pro Light", "Nachlieli CLM", "News701 BT", "News706 BT", "NewsGoth BT", "NewsGoth Cn BT", "NewsGoth Lt BT", "Nirmala UI", "Nirmala UI Semilight", "Noto Kufi Arabic", "Noto Mono", "Noto Naskh Arabic", "Noto Naskh Arabic UI", "Noto Sans", "Noto Sans Arabic", "Noto Sans Arabic UI", "Noto Sans Armenian", "Noto Sans Cond", "Noto Sans Georgian", "Noto Sans Hebrew", "Noto Sans Lao", "Noto Sans Light", "Noto Sans Lisu", "Noto Serif", "Noto Serif Armenian", "Noto Serif Cond", "Noto Serif Georgian", "Noto Serif Hebrew", "Noto Serif Lao", "Noto Serif Light", "NSimSun", "Nueva Std Cond", "OCR A Std", "OCR-A BT", "OCR-B 10 BT", "Open Sans", "Open Sans ExtraBold", "Open Sans Light", "Open Sans Medium", "Open Sans SemiBold", "OpenSymbol", "Orator Std", "Palatino Linotype", "PMingLiU-ExtB", "Poplar Std", "Prestige Elite Std", "PT Dingbats 1", "PT Dingbats 2", "PT Dingbats 3", "PT Dingbats 4", "PT Symbol 1", "PT Symbol 2", "PT Utah Condensed", "Reem Kufi", "Roboto", "Roboto Black", "Roboto Light", "Roboto Medium", "Roboto Thin", "Rosewood Std Regular", "Rubik", "San Diego", "Schadow BT", "Scheherazade", "Segoe MDL2 Assets", "Segoe Print", "Segoe Script", "Segoe UI", "Segoe UI Black", "Segoe UI Emoji", "Segoe UI Historic", "Segoe UI Light", "Segoe UI Semibold", "Segoe UI Semilight", "Segoe UI Symbol", "SimSun", "SimSun-ExtB", "Sitka Banner", "Sitka Display", "Sitka Heading", "Sitka Small", "Sitka Subheading", "Sitka Text", "Source Code Pro", "Source Code Pro Black", "Source Code Pro ExtraLight", "Source Code Pro Light", "Source Code Pro Medium", "Source Code Pro Semibold", "Source Sans Pro", "Source Sans Pro Black", "Source Sans Pro ExtraLight", "Source Sans Pro Light", "Source Sans Pro Semibold", "Source Serif Pro", "Source Serif Pro Black", "Source Serif Pro ExtraLight", "Source Serif Pro Light", "Source Serif Pro Semibold", "Square721 BT", "Square721 Cn BT", "Stencil Std", "Swis721 Blk BT", "Swis721 BlkCn BT", "Swis721 BT", "Swis721 Cn BT", "Swis721 Hv BT", "Swis721 Lt BT", "Swis721 LtEx BT", "Swis721 WGL4 BT", "Sylfaen", "Symbol", "Tahoma", "Tekton Pro", "Tekton Pro Cond", "Tekton Pro Ext", "Times New Roman", "Trajan Pro", "Trebuchet MS", "TypoUpright BT", "US", "Utah", "Verdana", "Webdings", "Wingdings", "Yu Gothic", "Yu Gothic Light", "Yu Gothic Medium", "Yu Gothic UI", "Yu Gothic UI Light", "Yu Gothic UI Semibold", "Yu Gothic UI Semilight"})
        Me.cbMessagesPoliceCaracteres.Location = New System.Drawing.Point(24, 23)
        Me.cbMessagesPoliceCaracteres.Name = "cbMessagesPoliceCaracteres"
        Me.cbMessagesPoliceCaracteres.Size = New System.Drawing.Size(278, 23)
        Me.cbMessagesPoliceCaracteres.TabIndex = 0
        Me.cbMessagesPoliceCaracteres.UtiliserGDI = True
        Me.cbMessagesPoliceCaracteres.UtiliserPoliceControl = True
        '
        'numMessagesPoliceCaracteresTaille
        '
        Me.numMessagesPoliceCaracteresTaille.Location = New System.Drawing.Point(260, 53)
        Me.numMessagesPoliceCaracteresTaille.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numMessagesPoliceCaracteresTaille.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMessagesPoliceCaracteresTaille.Name = "numMessagesPoliceCaracteresTaille"
        Me.numMessagesPoliceCaracteresTaille.Size = New System.Drawing.Size(42, 20)
        Me.numMessagesPoliceCaracteresTaille.TabIndex = 4
        Me.numMessagesPoliceCaracteresTaille.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'tpImages
        '
        Me.tpImages.Controls.Add(Me.btImagesEffacer)
        Me.tpImages.Controls.Add(Me.btImagesAppliquer)
        Me.tpImages.Controls.Add(Me.gbImages)
        Me.tpImages.Controls.Add(Me.gbImagesEmplacement)
        Me.tpImages.Location = New System.Drawing.Point(4, 22)
        Me.tpImages.Name = "tpImages"
        Me.tpImages.Padding = New System.Windows.Forms.Padding(3)
        Me.tpImages.Size = New System.Drawing.Size(330, 372)
        Me.tpImages.TabIndex = 2
        Me.tpImages.Text = "tpImages"
        Me.tpImages.UseVisualStyleBackColor = True
        '
        'btImagesEffacer
        '
        Me.btImagesEffacer.Location = New System.Drawing.Point(249, 338)
        Me.btImagesEffacer.Name = "btImagesEffacer"
        Me.btImagesEffacer.Size = New System.Drawing.Size(75, 23)
        Me.btImagesEffacer.TabIndex = 3
        Me.btImagesEffacer.Text = "btImagesEffacer"
        Me.btImagesEffacer.UseVisualStyleBackColor = True
        '
        'btImagesAppliquer
        '
        Me.btImagesAppliquer.Location = New System.Drawing.Point(168, 338)
        Me.btImagesAppliquer.Name = "btImagesAppliquer"
        Me.btImagesAppliquer.Size = New System.Drawing.Size(75, 23)
        Me.btImagesAppliquer.TabIndex = 2
        Me.btImagesAppliquer.Text = "btAppliquerImages"
        Me.btImagesAppliquer.UseVisualStyleBackColor = True
        '
        'gbImages
        '
        Me.gbImages.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbImages.BackColor = System.Drawing.Color.White
        Me.gbImages.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbImages.Controls.Add(Me.numImagesDureeAffichage)
        Me.gbImages.Controls.Add(Me.btImagesAjouter)
        Me.gbImages.Controls.Add(Me.lblImagesDureeAffichage)
        Me.gbImages.Controls.Add(Me.btImagesSupprimer)
        Me.gbImages.Controls.Add(Me.lbImages)
        Me.gbImages.CouleurBordure = System.Drawing.Color.Gray
        Me.gbImages.DoubleBuffered = False
        Me.gbImages.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbImages.Image = My.Resources.Resources.Photo24x24
        Me.gbImages.Location = New System.Drawing.Point(6, 6)
        Me.gbImages.Name = "gbImages"
        Me.gbImages.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbImages.Rayon = 0
        Me.gbImages.Size = New System.Drawing.Size(318, 236)
        Me.gbImages.TabIndex = 0
        Me.gbImages.Text = "gbImages"
        Me.gbImages.TexteSurDeuxLignes = False
        Me.gbImages.UtiliserGDI = True
        '
        'numImagesDureeAffichage
        '
        Me.numImagesDureeAffichage.Location = New System.Drawing.Point(260, 208)
        Me.numImagesDureeAffichage.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numImagesDureeAffichage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numImagesDureeAffichage.Name = "numImagesDureeAffichage"
        Me.numImagesDureeAffichage.Size = New System.Drawing.Size(42, 20)
        Me.numImagesDureeAffichage.TabIndex = 3
        Me.numImagesDureeAffichage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btImagesAjouter
        '
        Me.btImagesAjouter.Image = My.Resources.Resources.Ajouter16x16
        Me.btImagesAjouter.Location = New System.Drawing.Point(24, 205)
        Me.btImagesAjouter.Name = "btImagesAjouter"
        Me.btImagesAjouter.Size = New System.Drawing.Size(32, 23)
        Me.btImagesAjouter.TabIndex = 1
        Me.btImagesAjouter.UseVisualStyleBackColor = True
        '
        'lblImagesDureeAffichage
        '
        Me.lblImagesDureeAffichage.Location = New System.Drawing.Point(117, 210)
        Me.lblImagesDureeAffichage.Name = "lblImagesDureeAffichage"
        Me.lblImagesDureeAffichage.Size = New System.Drawing.Size(137, 13)
        Me.lblImagesDureeAffichage.TabIndex = 178
        Me.lblImagesDureeAffichage.Text = "lblImagesDureeAffichage"
        Me.lblImagesDureeAffichage.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btImagesSupprimer
        '
        Me.btImagesSupprimer.Image = My.Resources.Resources.Supprimer16x16
        Me.btImagesSupprimer.Location = New System.Drawing.Point(62, 205)
        Me.btImagesSupprimer.Name = "btImagesSupprimer"
        Me.btImagesSupprimer.Size = New System.Drawing.Size(32, 23)
        Me.btImagesSupprimer.TabIndex = 2
        Me.btImagesSupprimer.UseVisualStyleBackColor = True
        '
        'lbImages
        '
        Me.lbImages.FormattingEnabled = True
        Me.lbImages.HorizontalScrollbar = True
        Me.lbImages.Location = New System.Drawing.Point(24, 23)
        Me.lbImages.Name = "lbImages"
        Me.lbImages.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lbImages.Size = New System.Drawing.Size(278, 173)
        Me.lbImages.TabIndex = 0
        '
        'gbImagesEmplacement
        '
        Me.gbImagesEmplacement.Arrondi = Chronelec.Controles.GroupBox.EnumArrondi.Normal
        Me.gbImagesEmplacement.BackColor = System.Drawing.Color.White
        Me.gbImagesEmplacement.Bordure = Chronelec.Controles.GroupBox.EnumBordure.Petite
        Me.gbImagesEmplacement.Controls.Add(Me.lblImagesEmplacementLargeur)
        Me.gbImagesEmplacement.Controls.Add(Me.numImagesEmplacementHauteur)
        Me.gbImagesEmplacement.Controls.Add(Me.lblImagesEmplacementX)
        Me.gbImagesEmplacement.Controls.Add(Me.numImagesEmplacementLargeur)
        Me.gbImagesEmplacement.Controls.Add(Me.lblImagesEmplacementY)
        Me.gbImagesEmplacement.Controls.Add(Me.lblImagesEmplacementHauteur)
        Me.gbImagesEmplacement.Controls.Add(Me.numImagesEmplacementX)
        Me.gbImagesEmplacement.Controls.Add(Me.numImagesEmplacementY)
        Me.gbImagesEmplacement.CouleurBordure = System.Drawing.Color.Gray
        Me.gbImagesEmplacement.DoubleBuffered = False
        Me.gbImagesEmplacement.EmplacementTexte = Chronelec.Controles.GroupBox.EnumEmplacementTexte.EnTete
        Me.gbImagesEmplacement.Image = My.Resources.Resources.Emplacement24x24
        Me.gbImagesEmplacement.Location = New System.Drawing.Point(6, 248)
        Me.gbImagesEmplacement.Name = "gbImagesEmplacement"
        Me.gbImagesEmplacement.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbImagesEmplacement.Rayon = 0
        Me.gbImagesEmplacement.Size = New System.Drawing.Size(318, 76)
        Me.gbImagesEmplacement.TabIndex = 1
        Me.gbImagesEmplacement.Text = "gbImagesEmplacement"
        Me.gbImagesEmplacement.TexteSurDeuxLignes = False
        Me.gbImagesEmplacement.UtiliserGDI = True
        '
        'lblImagesEmplacementLargeur
        '
        Me.lblImagesEmplacementLargeur.Location = New System.Drawing.Point(174, 26)
        Me.lblImagesEmplacementLargeur.Name = "lblImagesEmplacementLargeur"
        Me.lblImagesEmplacementLargeur.Size = New System.Drawing.Size(80, 13)
        Me.lblImagesEmplacementLargeur.TabIndex = 186
        Me.lblImagesEmplacementLargeur.Text = "lblImagesEmplacementLargeur"
        Me.lblImagesEmplacementLargeur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numImagesEmplacementHauteur
        '
        Me.numImagesEmplacementHauteur.Location = New System.Drawing.Point(260, 49)
        Me.numImagesEmplacementHauteur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numImagesEmplacementHauteur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numImagesEmplacementHauteur.Name = "numImagesEmplacementHauteur"
        Me.numImagesEmplacementHauteur.Size = New System.Drawing.Size(42, 20)
        Me.numImagesEmplacementHauteur.TabIndex = 3
        '
        'lblImagesEmplacementX
        '
        Me.lblImagesEmplacementX.Location = New System.Drawing.Point(21, 25)
        Me.lblImagesEmplacementX.Name = "lblImagesEmplacementX"
        Me.lblImagesEmplacementX.Size = New System.Drawing.Size(80, 13)
        Me.lblImagesEmplacementX.TabIndex = 181
        Me.lblImagesEmplacementX.Text = "lblImagesEmplacementX"
        Me.lblImagesEmplacementX.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numImagesEmplacementLargeur
        '
        Me.numImagesEmplacementLargeur.Location = New System.Drawing.Point(260, 23)
        Me.numImagesEmplacementLargeur.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numImagesEmplacementLargeur.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numImagesEmplacementLargeur.Name = "numImagesEmplacementLargeur"
        Me.numImagesEmplacementLargeur.Size = New System.Drawing.Size(42, 20)
        Me.numImagesEmplacementLargeur.TabIndex = 2
        '
        'lblImagesEmplacementY
        '
        Me.lblImagesEmplacementY.Location = New System.Drawing.Point(21, 52)
        Me.lblImagesEmplacementY.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblImagesEmplacementY.Name = "lblImagesEmplacementY"
        Me.lblImagesEmplacementY.Size = New System.Drawing.Size(80, 13)
        Me.lblImagesEmplacementY.TabIndex = 183
        Me.lblImagesEmplacementY.Text = "lblImagesEmplacementY"
        Me.lblImagesEmplacementY.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblImagesEmplacementHauteur
        '
        Me.lblImagesEmplacementHauteur.Location = New System.Drawing.Point(174, 52)
        Me.lblImagesEmplacementHauteur.Margin = New System.Windows.Forms.Padding(12, 0, 3, 0)
        Me.lblImagesEmplacementHauteur.Name = "lblImagesEmplacementHauteur"
        Me.lblImagesEmplacementHauteur.Size = New System.Drawing.Size(80, 13)
        Me.lblImagesEmplacementHauteur.TabIndex = 187
        Me.lblImagesEmplacementHauteur.Text = "lblImagesEmplacementHauteur"
        Me.lblImagesEmplacementHauteur.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'numImagesEmplacementX
        '
        Me.numImagesEmplacementX.Location = New System.Drawing.Point(107, 23)
        Me.numImagesEmplacementX.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numImagesEmplacementX.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numImagesEmplacementX.Name = "numImagesEmplacementX"
        Me.numImagesEmplacementX.Size = New System.Drawing.Size(42, 20)
        Me.numImagesEmplacementX.TabIndex = 0
        '
        'numImagesEmplacementY
        '
        Me.numImagesEmplacementY.Location = New System.Drawing.Point(107, 49)
        Me.numImagesEmplacementY.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numImagesEmplacementY.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.numImagesEmplacementY.Name = "numImagesEmplacementY"
        Me.numImagesEmplacementY.Size = New System.Drawing.Size(42, 20)
        Me.numImagesEmplacementY.TabIndex = 1
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Multiselect = True
        '
        'FormPanneauCommandes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(359, 415)
        Me.Controls.Add(Me.tcMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormPanneauCommandes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FormPanneauCommande"
        Me.tcMenu.ResumeLayout(False)
        Me.tpMode.ResumeLayout(False)
        Me.gbMode.ResumeLayout(False)
        CType(Me.numModeCompteTour, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbModeCouleurs.ResumeLayout(False)
        Me.gbModePoliceCaracteres.ResumeLayout(False)
        CType(Me.numModePoliceCaracteresTaille, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbModeEmplacement.ResumeLayout(False)
        CType(Me.numModeEmplacementHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numModeEmplacementLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numModeEmplacementX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numModeEmplacementY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpMessages.ResumeLayout(False)
        Me.gbMessagesEmplacement.ResumeLayout(False)
        CType(Me.numMessagesEmplacementHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMessagesEmplacementLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMessagesEmplacementX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMessagesEmplacementY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMessagesCouleurs.ResumeLayout(False)
        Me.gbMessages.ResumeLayout(False)
        Me.gbMessages.PerformLayout()
        Me.gbMessagesPoliceCaracteres.ResumeLayout(False)
        CType(Me.numMessagesPoliceCaracteresTaille, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpImages.ResumeLayout(False)
        Me.gbImages.ResumeLayout(False)
        CType(Me.numImagesDureeAffichage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbImagesEmplacement.ResumeLayout(False)
        CType(Me.numImagesEmplacementHauteur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImagesEmplacementLargeur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImagesEmplacementX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numImagesEmplacementY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbMode As Chronelec.Controles.ComboBox
    Friend WithEvents numModePoliceCaracteresTaille As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbModeCouleurPremierPlan As Chronelec.Controles.ColorComboBox
    Friend WithEvents cbModePoliceCaracteres As Chronelec.Controles.FontComboBox
    Friend WithEvents gbModePoliceCaracteres As Chronelec.Controles.GroupBox
    Friend WithEvents tsModeTemps As Chronelec.Controles.TimeSpanControl
    Friend WithEvents numModeCompteTour As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbMessages As Chronelec.Controles.ComboBox
    Friend WithEvents btMessagesEnregistrer As System.Windows.Forms.Button
    Friend WithEvents btMessagesSupprimer As System.Windows.Forms.Button
    Friend WithEvents gbMode As Chronelec.Controles.GroupBox
    Friend WithEvents gbMessages As Chronelec.Controles.GroupBox
    Friend WithEvents btModeAppliquer As System.Windows.Forms.Button
    Friend WithEvents btMessagesAppliquer As System.Windows.Forms.Button
    Friend WithEvents gbModeCouleurs As Chronelec.Controles.GroupBox
    Friend WithEvents cbModeCouleurArrierePlan As Chronelec.Controles.ColorComboBox
    Friend WithEvents lblModeCouleurArrierePlan As System.Windows.Forms.Label
    Friend WithEvents lblModeCouleurPremierPlan As System.Windows.Forms.Label
    Friend WithEvents btModePoliceCaracteresSouligne As System.Windows.Forms.Button
    Friend WithEvents btModePoliceCaracteresItalique As System.Windows.Forms.Button
    Friend WithEvents btModePoliceCaracteresGras As System.Windows.Forms.Button
    Friend WithEvents lblModePoliceCaracteresTaille As System.Windows.Forms.Label
    Friend WithEvents btMessagesEffacer As System.Windows.Forms.Button
    Friend WithEvents cbModePortSerie As Chronelec.Controles.ComboBox
    Friend WithEvents tcMenu As System.Windows.Forms.TabControl
    Friend WithEvents tpMode As System.Windows.Forms.TabPage
    Friend WithEvents tpMessages As System.Windows.Forms.TabPage
    Friend WithEvents tpImages As System.Windows.Forms.TabPage
    Friend WithEvents gbMessagesCouleurs As Chronelec.Controles.GroupBox
    Friend WithEvents lblMessagesCouleurArrierePlan As System.Windows.Forms.Label
    Friend WithEvents lblMessagesCouleurPremierPlan As System.Windows.Forms.Label
    Friend WithEvents cbMessagesCouleurArrierePlan As Chronelec.Controles.ColorComboBox
    Friend WithEvents cbMessagesCouleurPremierPlan As Chronelec.Controles.ColorComboBox
    Friend WithEvents gbMessagesPoliceCaracteres As Chronelec.Controles.GroupBox
    Friend WithEvents lblMessagesPoliceCaracteresTaille As System.Windows.Forms.Label
    Friend WithEvents btMessagesPoliceCaracteresSouligne As System.Windows.Forms.Button
    Friend WithEvents btMessagesPoliceCaracteresGras As System.Windows.Forms.Button
    Friend WithEvents cbMessagesPoliceCaracteres As Chronelec.Controles.FontComboBox
    Friend WithEvents numMessagesPoliceCaracteresTaille As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbImages As Chronelec.Controles.GroupBox
    Friend WithEvents btImagesAjouter As System.Windows.Forms.Button
    Friend WithEvents btImagesSupprimer As System.Windows.Forms.Button
    Friend WithEvents lbImages As System.Windows.Forms.ListBox
    Friend WithEvents gbImagesEmplacement As Chronelec.Controles.GroupBox
    Friend WithEvents numImagesDureeAffichage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImagesDureeAffichage As System.Windows.Forms.Label
    Friend WithEvents numImagesEmplacementX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImagesEmplacementX As System.Windows.Forms.Label
    Friend WithEvents lblImagesEmplacementY As System.Windows.Forms.Label
    Friend WithEvents numImagesEmplacementY As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImagesEmplacementLargeur As System.Windows.Forms.Label
    Friend WithEvents numImagesEmplacementHauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents numImagesEmplacementLargeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblImagesEmplacementHauteur As System.Windows.Forms.Label
    Friend WithEvents lblMessagesEmplacementLargeur As System.Windows.Forms.Label
    Friend WithEvents numMessagesEmplacementHauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMessagesEmplacementLargeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMessagesEmplacementHauteur As System.Windows.Forms.Label
    Friend WithEvents lblMessagesEmplacementX As System.Windows.Forms.Label
    Friend WithEvents numMessagesEmplacementY As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMessagesEmplacementX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMessagesEmplacementY As System.Windows.Forms.Label
    Friend WithEvents gbModeEmplacement As Chronelec.Controles.GroupBox
    Friend WithEvents lblModeEmplacementLargeur As System.Windows.Forms.Label
    Friend WithEvents lblModeEmplacementX As System.Windows.Forms.Label
    Friend WithEvents numModeEmplacementHauteur As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblModeEmplacementY As System.Windows.Forms.Label
    Friend WithEvents numModeEmplacementLargeur As System.Windows.Forms.NumericUpDown
    Friend WithEvents numModeEmplacementX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblModeEmplacementHauteur As System.Windows.Forms.Label
    Friend WithEvents numModeEmplacementY As System.Windows.Forms.NumericUpDown
    Friend WithEvents gbMessagesEmplacement As Chronelec.Controles.GroupBox
    Friend WithEvents btImagesAppliquer As System.Windows.Forms.Button
    Friend WithEvents btImagesEffacer As System.Windows.Forms.Button
    Friend WithEvents btMessagesPoliceCaracteresItalique As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkMessageDefilant As System.Windows.Forms.CheckBox
End Class
