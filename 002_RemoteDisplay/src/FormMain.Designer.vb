<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.btAppliquer = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tpGeneral = New System.Windows.Forms.TabPage()
        Me.gbConfigurationEcran = New Syvivex.MyControls.GroupBox()
        Me.lbEcran = New Syvivex.MyControls.ListBox()
        Me.chkActiverEcran = New System.Windows.Forms.CheckBox()
        Me.pCanaux = New System.Windows.Forms.Panel()
        Me.lblNumeroCanal = New System.Windows.Forms.Label()
        Me.lblMargeBas = New System.Windows.Forms.Label()
        Me.numMargeBas = New System.Windows.Forms.NumericUpDown()
        Me.lblMargeHaut = New System.Windows.Forms.Label()
        Me.numMargeHaut = New System.Windows.Forms.NumericUpDown()
        Me.lblMargeGauche = New System.Windows.Forms.Label()
        Me.lblMargeDroite = New System.Windows.Forms.Label()
        Me.numMargeGauche = New System.Windows.Forms.NumericUpDown()
        Me.cbNumeroCanal = New System.Windows.Forms.ComboBox()
        Me.numMargeDroite = New System.Windows.Forms.NumericUpDown()
        Me.gbConnexionReseau = New Syvivex.MyControls.GroupBox()
        Me.cipAdresseIp = New Syvivex.MyControls.IpAddressControl()
        Me.lblAdresseIP = New System.Windows.Forms.Label()
        Me.numPort = New System.Windows.Forms.NumericUpDown()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.tpOptions = New System.Windows.Forms.TabPage()
        Me.gbAutresOptions = New Syvivex.MyControls.GroupBox()
        Me.lblRepertoireImages = New System.Windows.Forms.Label()
        Me.lblTexteAccueil = New System.Windows.Forms.Label()
        Me.txtRepertoireImages = New System.Windows.Forms.TextBox()
        Me.txtTexteAccueil = New System.Windows.Forms.TextBox()
        Me.RepertoireImagesSupprimer = New System.Windows.Forms.Button()
        Me.btRepertoireImages = New System.Windows.Forms.Button()
        Me.gbConfigurationImages = New Syvivex.MyControls.GroupBox()
        Me.lblSelectionnerImage = New System.Windows.Forms.Label()
        Me.btSelectionImageDrapeau = New System.Windows.Forms.Button()
        Me.btSelectionImageSupprimer = New System.Windows.Forms.Button()
        Me.txtSelectionnerImage = New System.Windows.Forms.TextBox()
        Me.numDureeAffichage = New System.Windows.Forms.NumericUpDown()
        Me.lblDureeAffichage = New System.Windows.Forms.Label()
        Me.lblCheminImage = New System.Windows.Forms.Label()
        Me.cbSelectionnerImage = New System.Windows.Forms.ComboBox()
        Me.lblDureeAffichageUnite = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiOutils = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiLangue = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssInformations = New System.Windows.Forms.StatusStrip()
        Me.tsslConnexionReseau = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslConnexionReseauValeur = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.gbConfigurationEcran.SuspendLayout()
        Me.pCanaux.SuspendLayout()
        CType(Me.numMargeBas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargeHaut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargeGauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargeDroite, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbConnexionReseau.SuspendLayout()
        CType(Me.numPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpOptions.SuspendLayout()
        Me.gbAutresOptions.SuspendLayout()
        Me.gbConfigurationImages.SuspendLayout()
        CType(Me.numDureeAffichage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ssInformations.SuspendLayout()
        Me.SuspendLayout()
        '
        'btAppliquer
        '
        Me.btAppliquer.Location = New System.Drawing.Point(477, 442)
        Me.btAppliquer.Name = "btAppliquer"
        Me.btAppliquer.Size = New System.Drawing.Size(75, 23)
        Me.btAppliquer.TabIndex = 2
        Me.btAppliquer.Text = "btAppliquer"
        Me.btAppliquer.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpGeneral)
        Me.TabControl1.Controls.Add(Me.tpOptions)
        Me.TabControl1.Location = New System.Drawing.Point(12, 36)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(544, 390)
        Me.TabControl1.TabIndex = 162
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.gbConfigurationEcran)
        Me.tpGeneral.Controls.Add(Me.gbConnexionReseau)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(536, 364)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "tpGeneral"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'gbConfigurationEcran
        '
        Me.gbConfigurationEcran.Controls.Add(Me.lbEcran)
        Me.gbConfigurationEcran.Controls.Add(Me.chkActiverEcran)
        Me.gbConfigurationEcran.Controls.Add(Me.pCanaux)
        Me.gbConfigurationEcran.DoubleBuffered = False
        Me.gbConfigurationEcran.Image = My.Resources.Resources.Ecran24x24
        Me.gbConfigurationEcran.Location = New System.Drawing.Point(6, 106)
        Me.gbConfigurationEcran.Name = "gbConfigurationEcran"
        Me.gbConfigurationEcran.Padding = New System.Windows.Forms.Padding(21, 21, 13, 0)
        Me.gbConfigurationEcran.Size = New System.Drawing.Size(524, 252)
        Me.gbConfigurationEcran.TabIndex = 183
        Me.gbConfigurationEcran.Text = "gbConfigurationEcran"
        Me.gbConfigurationEcran.TextColor = System.Drawing.Color.Black
        Me.gbConfigurationEcran.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lbEcran
        '
        Me.lbEcran.DoubleBuffered = False
        Me.lbEcran.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lbEcran.FormattingEnabled = True
        Me.lbEcran.ImageList = Nothing
        Me.lbEcran.ItemHeight = 16
        Me.lbEcran.Location = New System.Drawing.Point(27, 24)
        Me.lbEcran.Name = "lbEcran"
        Me.lbEcran.Size = New System.Drawing.Size(152, 212)
        Me.lbEcran.TabIndex = 159
        '
        'chkActiverEcran
        '
        Me.chkActiverEcran.AutoSize = True
        Me.chkActiverEcran.Location = New System.Drawing.Point(196, 23)
        Me.chkActiverEcran.Name = "chkActiverEcran"
        Me.chkActiverEcran.Size = New System.Drawing.Size(105, 17)
        Me.chkActiverEcran.TabIndex = 160
        Me.chkActiverEcran.Text = "chkActiverEcran"
        Me.chkActiverEcran.UseVisualStyleBackColor = True
        '
        'pCanaux
        '
        Me.pCanaux.Controls.Add(Me.lblNumeroCanal)
        Me.pCanaux.Controls.Add(Me.lblMargeBas)
        Me.pCanaux.Controls.Add(Me.numMargeBas)
        Me.pCanaux.Controls.Add(Me.lblMargeHaut)
        Me.pCanaux.Controls.Add(Me.numMargeHaut)
        Me.pCanaux.Controls.Add(Me.lblMargeGauche)
        Me.pCanaux.Controls.Add(Me.lblMargeDroite)
        Me.pCanaux.Controls.Add(Me.numMargeGauche)
        Me.pCanaux.Controls.Add(Me.cbNumeroCanal)
        Me.pCanaux.Controls.Add(Me.numMargeDroite)
        Me.pCanaux.Location = New System.Drawing.Point(196, 47)
        Me.pCanaux.Name = "pCanaux"
        Me.pCanaux.Size = New System.Drawing.Size(298, 163)
        Me.pCanaux.TabIndex = 161
        '
        'lblNumeroCanal
        '
        Me.lblNumeroCanal.Location = New System.Drawing.Point(0, 3)
        Me.lblNumeroCanal.Margin = New System.Windows.Forms.Padding(3)
        Me.lblNumeroCanal.Name = "lblNumeroCanal"
        Me.lblNumeroCanal.Size = New System.Drawing.Size(128, 26)
        Me.lblNumeroCanal.TabIndex = 157
        Me.lblNumeroCanal.Text = "lblNumeroCanal"
        '
        'lblMargeBas
        '
        Me.lblMargeBas.Location = New System.Drawing.Point(0, 131)
        Me.lblMargeBas.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMargeBas.Name = "lblMargeBas"
        Me.lblMargeBas.Size = New System.Drawing.Size(128, 26)
        Me.lblMargeBas.TabIndex = 155
        Me.lblMargeBas.Text = "lblMargeBas"
        '
        'numMargeBas
        '
        Me.numMargeBas.Location = New System.Drawing.Point(134, 129)
        Me.numMargeBas.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numMargeBas.Name = "numMargeBas"
        Me.numMargeBas.Size = New System.Drawing.Size(75, 20)
        Me.numMargeBas.TabIndex = 156
        Me.numMargeBas.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMargeHaut
        '
        Me.lblMargeHaut.Location = New System.Drawing.Point(0, 67)
        Me.lblMargeHaut.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMargeHaut.Name = "lblMargeHaut"
        Me.lblMargeHaut.Size = New System.Drawing.Size(128, 26)
        Me.lblMargeHaut.TabIndex = 155
        Me.lblMargeHaut.Text = "lblMargeHaut"
        '
        'numMargeHaut
        '
        Me.numMargeHaut.Location = New System.Drawing.Point(134, 65)
        Me.numMargeHaut.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numMargeHaut.Name = "numMargeHaut"
        Me.numMargeHaut.Size = New System.Drawing.Size(75, 20)
        Me.numMargeHaut.TabIndex = 156
        Me.numMargeHaut.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblMargeGauche
        '
        Me.lblMargeGauche.Location = New System.Drawing.Point(0, 35)
        Me.lblMargeGauche.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMargeGauche.Name = "lblMargeGauche"
        Me.lblMargeGauche.Size = New System.Drawing.Size(128, 26)
        Me.lblMargeGauche.TabIndex = 155
        Me.lblMargeGauche.Text = "lblMargeGauche"
        '
        'lblMargeDroite
        '
        Me.lblMargeDroite.Location = New System.Drawing.Point(0, 99)
        Me.lblMargeDroite.Margin = New System.Windows.Forms.Padding(3)
        Me.lblMargeDroite.Name = "lblMargeDroite"
        Me.lblMargeDroite.Size = New System.Drawing.Size(128, 26)
        Me.lblMargeDroite.TabIndex = 155
        Me.lblMargeDroite.Text = "lblMargeDroite"
        '
        'numMargeGauche
        '
        Me.numMargeGauche.Location = New System.Drawing.Point(134, 33)
        Me.numMargeGauche.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numMargeGauche.Name = "numMargeGauche"
        Me.numMargeGauche.Size = New System.Drawing.Size(75, 20)
        Me.numMargeGauche.TabIndex = 156
        Me.numMargeGauche.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbNumeroCanal
        '
        Me.cbNumeroCanal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNumeroCanal.FormattingEnabled = True
        Me.cbNumeroCanal.Location = New System.Drawing.Point(131, 0)
        Me.cbNumeroCanal.Name = "cbNumeroCanal"
        Me.cbNumeroCanal.Size = New System.Drawing.Size(126, 21)
        Me.cbNumeroCanal.TabIndex = 158
        '
        'numMargeDroite
        '
        Me.numMargeDroite.Location = New System.Drawing.Point(134, 97)
        Me.numMargeDroite.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numMargeDroite.Name = "numMargeDroite"
        Me.numMargeDroite.Size = New System.Drawing.Size(75, 20)
        Me.numMargeDroite.TabIndex = 156
        Me.numMargeDroite.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbConnexionReseau
        '
        Me.gbConnexionReseau.Controls.Add(Me.cipAdresseIp)
        Me.gbConnexionReseau.Controls.Add(Me.lblAdresseIP)
        Me.gbConnexionReseau.Controls.Add(Me.numPort)
        Me.gbConnexionReseau.Controls.Add(Me.lblPort)
        Me.gbConnexionReseau.DoubleBuffered = False
        Me.gbConnexionReseau.Image = My.Resources.Resources.ServeurClient24x24
        Me.gbConnexionReseau.Location = New System.Drawing.Point(6, 6)
        Me.gbConnexionReseau.Name = "gbConnexionReseau"
        Me.gbConnexionReseau.Padding = New System.Windows.Forms.Padding(21, 21, 13, 0)
        Me.gbConnexionReseau.Size = New System.Drawing.Size(524, 94)
        Me.gbConnexionReseau.TabIndex = 182
        Me.gbConnexionReseau.Text = "gbConnexionReseau"
        Me.gbConnexionReseau.TextColor = System.Drawing.Color.Black
        Me.gbConnexionReseau.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'cipAdresseIp
        '
        Me.cipAdresseIp.DoubleBuffered = False
        Me.cipAdresseIp.InterceptArrowKeys = False
        Me.cipAdresseIp.Location = New System.Drawing.Point(158, 29)
        Me.cipAdresseIp.Name = "cipAdresseIp"
        Me.cipAdresseIp.Size = New System.Drawing.Size(126, 20)
        Me.cipAdresseIp.TabIndex = 159
        Me.cipAdresseIp.Text = "000 . 000 . 000 . 000"
        '
        'lblAdresseIP
        '
        Me.lblAdresseIP.Location = New System.Drawing.Point(24, 31)
        Me.lblAdresseIP.Margin = New System.Windows.Forms.Padding(3)
        Me.lblAdresseIP.Name = "lblAdresseIP"
        Me.lblAdresseIP.Size = New System.Drawing.Size(128, 26)
        Me.lblAdresseIP.TabIndex = 151
        Me.lblAdresseIP.Text = "lblAdresseIP"
        '
        'numPort
        '
        Me.numPort.Location = New System.Drawing.Point(158, 61)
        Me.numPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPort.Name = "numPort"
        Me.numPort.Size = New System.Drawing.Size(75, 20)
        Me.numPort.TabIndex = 153
        Me.numPort.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPort
        '
        Me.lblPort.Location = New System.Drawing.Point(24, 63)
        Me.lblPort.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(128, 26)
        Me.lblPort.TabIndex = 151
        Me.lblPort.Text = "lblPort"
        '
        'tpOptions
        '
        Me.tpOptions.Controls.Add(Me.gbAutresOptions)
        Me.tpOptions.Controls.Add(Me.gbConfigurationImages)
        Me.tpOptions.Location = New System.Drawing.Point(4, 22)
        Me.tpOptions.Name = "tpOptions"
        Me.tpOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.tpOptions.Size = New System.Drawing.Size(536, 364)
        Me.tpOptions.TabIndex = 3
        Me.tpOptions.Text = "tpOptions"
        Me.tpOptions.UseVisualStyleBackColor = True
        '
        'gbAutresOptions
        '
        Me.gbAutresOptions.Controls.Add(Me.lblRepertoireImages)
        Me.gbAutresOptions.Controls.Add(Me.lblTexteAccueil)
        Me.gbAutresOptions.Controls.Add(Me.txtRepertoireImages)
        Me.gbAutresOptions.Controls.Add(Me.txtTexteAccueil)
        Me.gbAutresOptions.Controls.Add(Me.RepertoireImagesSupprimer)
        Me.gbAutresOptions.Controls.Add(Me.btRepertoireImages)
        Me.gbAutresOptions.DoubleBuffered = False
        Me.gbAutresOptions.Image = My.Resources.Resources.Options24x24
        Me.gbAutresOptions.Location = New System.Drawing.Point(6, 179)
        Me.gbAutresOptions.Name = "gbAutresOptions"
        Me.gbAutresOptions.Padding = New System.Windows.Forms.Padding(21, 21, 13, 0)
        Me.gbAutresOptions.Size = New System.Drawing.Size(524, 121)
        Me.gbAutresOptions.TabIndex = 185
        Me.gbAutresOptions.Text = "gbAutresOptions"
        Me.gbAutresOptions.TextColor = System.Drawing.Color.Black
        Me.gbAutresOptions.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lblRepertoireImages
        '
        Me.lblRepertoireImages.Location = New System.Drawing.Point(24, 63)
        Me.lblRepertoireImages.Margin = New System.Windows.Forms.Padding(3)
        Me.lblRepertoireImages.Name = "lblRepertoireImages"
        Me.lblRepertoireImages.Size = New System.Drawing.Size(128, 26)
        Me.lblRepertoireImages.TabIndex = 189
        Me.lblRepertoireImages.Text = "lblRepertoireImages"
        '
        'lblTexteAccueil
        '
        Me.lblTexteAccueil.Location = New System.Drawing.Point(24, 31)
        Me.lblTexteAccueil.Margin = New System.Windows.Forms.Padding(3)
        Me.lblTexteAccueil.Name = "lblTexteAccueil"
        Me.lblTexteAccueil.Size = New System.Drawing.Size(128, 26)
        Me.lblTexteAccueil.TabIndex = 176
        Me.lblTexteAccueil.Text = "lblTexteAccueil"
        '
        'txtRepertoireImages
        '
        Me.txtRepertoireImages.Location = New System.Drawing.Point(158, 60)
        Me.txtRepertoireImages.Name = "txtRepertoireImages"
        Me.txtRepertoireImages.Size = New System.Drawing.Size(267, 20)
        Me.txtRepertoireImages.TabIndex = 186
        '
        'txtTexteAccueil
        '
        Me.txtTexteAccueil.Location = New System.Drawing.Point(158, 28)
        Me.txtTexteAccueil.Name = "txtTexteAccueil"
        Me.txtTexteAccueil.Size = New System.Drawing.Size(267, 20)
        Me.txtTexteAccueil.TabIndex = 177
        '
        'RepertoireImagesSupprimer
        '
        Me.RepertoireImagesSupprimer.Image = My.Resources.Resources.Supprimer16x16
        Me.RepertoireImagesSupprimer.Location = New System.Drawing.Point(475, 58)
        Me.RepertoireImagesSupprimer.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.RepertoireImagesSupprimer.Name = "RepertoireImagesSupprimer"
        Me.RepertoireImagesSupprimer.Size = New System.Drawing.Size(32, 24)
        Me.RepertoireImagesSupprimer.TabIndex = 188
        Me.RepertoireImagesSupprimer.UseVisualStyleBackColor = True
        '
        'btRepertoireImages
        '
        Me.btRepertoireImages.Image = My.Resources.Resources.Dossier16x16
        Me.btRepertoireImages.Location = New System.Drawing.Point(439, 58)
        Me.btRepertoireImages.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btRepertoireImages.Name = "btRepertoireImages"
        Me.btRepertoireImages.Size = New System.Drawing.Size(32, 24)
        Me.btRepertoireImages.TabIndex = 187
        Me.btRepertoireImages.UseVisualStyleBackColor = True
        '
        'gbConfigurationImages
        '
        Me.gbConfigurationImages.Controls.Add(Me.lblSelectionnerImage)
        Me.gbConfigurationImages.Controls.Add(Me.btSelectionImageDrapeau)
        Me.gbConfigurationImages.Controls.Add(Me.btSelectionImageSupprimer)
        Me.gbConfigurationImages.Controls.Add(Me.txtSelectionnerImage)
        Me.gbConfigurationImages.Controls.Add(Me.numDureeAffichage)
        Me.gbConfigurationImages.Controls.Add(Me.lblDureeAffichage)
        Me.gbConfigurationImages.Controls.Add(Me.lblCheminImage)
        Me.gbConfigurationImages.Controls.Add(Me.cbSelectionnerImage)
        Me.gbConfigurationImages.Controls.Add(Me.lblDureeAffichageUnite)
        Me.gbConfigurationImages.DoubleBuffered = False
        Me.gbConfigurationImages.Image = My.Resources.Resources.Images24x24
        Me.gbConfigurationImages.Location = New System.Drawing.Point(6, 6)
        Me.gbConfigurationImages.Name = "gbConfigurationImages"
        Me.gbConfigurationImages.Padding = New System.Windows.Forms.Padding(21, 21, 13, 0)
        Me.gbConfigurationImages.Size = New System.Drawing.Size(524, 167)
        Me.gbConfigurationImages.TabIndex = 183
        Me.gbConfigurationImages.Text = "gbConfigurationImages"
        Me.gbConfigurationImages.TextColor = System.Drawing.Color.Black
        Me.gbConfigurationImages.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'lblSelectionnerImage
        '
        Me.lblSelectionnerImage.Location = New System.Drawing.Point(24, 31)
        Me.lblSelectionnerImage.Margin = New System.Windows.Forms.Padding(3)
        Me.lblSelectionnerImage.Name = "lblSelectionnerImage"
        Me.lblSelectionnerImage.Size = New System.Drawing.Size(128, 26)
        Me.lblSelectionnerImage.TabIndex = 166
        Me.lblSelectionnerImage.Text = "lblSelectionnerImage"
        '
        'btSelectionImageDrapeau
        '
        Me.btSelectionImageDrapeau.Image = My.Resources.Resources.Dossier16x16
        Me.btSelectionImageDrapeau.Location = New System.Drawing.Point(439, 61)
        Me.btSelectionImageDrapeau.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btSelectionImageDrapeau.Name = "btSelectionImageDrapeau"
        Me.btSelectionImageDrapeau.Size = New System.Drawing.Size(32, 24)
        Me.btSelectionImageDrapeau.TabIndex = 168
        Me.btSelectionImageDrapeau.UseVisualStyleBackColor = True
        '
        'btSelectionImageSupprimer
        '
        Me.btSelectionImageSupprimer.Image = My.Resources.Resources.Supprimer16x16
        Me.btSelectionImageSupprimer.Location = New System.Drawing.Point(475, 61)
        Me.btSelectionImageSupprimer.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.btSelectionImageSupprimer.Name = "btSelectionImageSupprimer"
        Me.btSelectionImageSupprimer.Size = New System.Drawing.Size(32, 24)
        Me.btSelectionImageSupprimer.TabIndex = 171
        Me.btSelectionImageSupprimer.UseVisualStyleBackColor = True
        '
        'txtSelectionnerImage
        '
        Me.txtSelectionnerImage.Location = New System.Drawing.Point(158, 63)
        Me.txtSelectionnerImage.Name = "txtSelectionnerImage"
        Me.txtSelectionnerImage.Size = New System.Drawing.Size(267, 20)
        Me.txtSelectionnerImage.TabIndex = 167
        '
        'numDureeAffichage
        '
        Me.numDureeAffichage.Location = New System.Drawing.Point(158, 96)
        Me.numDureeAffichage.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numDureeAffichage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numDureeAffichage.Name = "numDureeAffichage"
        Me.numDureeAffichage.Size = New System.Drawing.Size(75, 20)
        Me.numDureeAffichage.TabIndex = 170
        Me.numDureeAffichage.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDureeAffichage
        '
        Me.lblDureeAffichage.Location = New System.Drawing.Point(24, 98)
        Me.lblDureeAffichage.Margin = New System.Windows.Forms.Padding(3)
        Me.lblDureeAffichage.Name = "lblDureeAffichage"
        Me.lblDureeAffichage.Size = New System.Drawing.Size(128, 26)
        Me.lblDureeAffichage.TabIndex = 169
        Me.lblDureeAffichage.Text = "lblDureeAffichage"
        '
        'lblCheminImage
        '
        Me.lblCheminImage.Location = New System.Drawing.Point(24, 66)
        Me.lblCheminImage.Margin = New System.Windows.Forms.Padding(3)
        Me.lblCheminImage.Name = "lblCheminImage"
        Me.lblCheminImage.Size = New System.Drawing.Size(128, 26)
        Me.lblCheminImage.TabIndex = 184
        Me.lblCheminImage.Text = "lblCheminImage"
        '
        'cbSelectionnerImage
        '
        Me.cbSelectionnerImage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelectionnerImage.FormattingEnabled = True
        Me.cbSelectionnerImage.Location = New System.Drawing.Point(158, 28)
        Me.cbSelectionnerImage.Name = "cbSelectionnerImage"
        Me.cbSelectionnerImage.Size = New System.Drawing.Size(151, 21)
        Me.cbSelectionnerImage.TabIndex = 173
        '
        'lblDureeAffichageUnite
        '
        Me.lblDureeAffichageUnite.AutoSize = True
        Me.lblDureeAffichageUnite.Location = New System.Drawing.Point(239, 98)
        Me.lblDureeAffichageUnite.Name = "lblDureeAffichageUnite"
        Me.lblDureeAffichageUnite.Size = New System.Drawing.Size(12, 13)
        Me.lblDureeAffichageUnite.TabIndex = 175
        Me.lblDureeAffichageUnite.Text = "s"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOutils})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(567, 24)
        Me.MenuStrip1.TabIndex = 163
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmiOutils
        '
        Me.tsmiOutils.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiLangue})
        Me.tsmiOutils.Name = "tsmiOutils"
        Me.tsmiOutils.Size = New System.Drawing.Size(73, 20)
        Me.tsmiOutils.Text = "tsmiOutils"
        '
        'tsmiLangue
        '
        Me.tsmiLangue.Name = "tsmiLangue"
        Me.tsmiLangue.Size = New System.Drawing.Size(136, 22)
        Me.tsmiLangue.Text = "tsmiLangue"
        '
        'ssInformations
        '
        Me.ssInformations.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslConnexionReseau, Me.tsslConnexionReseauValeur})
        Me.ssInformations.Location = New System.Drawing.Point(0, 476)
        Me.ssInformations.Name = "ssInformations"
        Me.ssInformations.Size = New System.Drawing.Size(567, 22)
        Me.ssInformations.SizingGrip = False
        Me.ssInformations.TabIndex = 164
        Me.ssInformations.Text = "StatusStrip1"
        '
        'tsslConnexionReseau
        '
        Me.tsslConnexionReseau.Name = "tsslConnexionReseau"
        Me.tsslConnexionReseau.Size = New System.Drawing.Size(118, 17)
        Me.tsslConnexionReseau.Text = "tsslConnexionReseau"
        '
        'tsslConnexionReseauValeur
        '
        Me.tsslConnexionReseauValeur.Name = "tsslConnexionReseauValeur"
        Me.tsslConnexionReseauValeur.Size = New System.Drawing.Size(0, 17)
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(157, 432)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 165
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 498)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ssInformations)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btAppliquer)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormParametres"
        Me.TabControl1.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.gbConfigurationEcran.ResumeLayout(False)
        Me.gbConfigurationEcran.PerformLayout()
        Me.pCanaux.ResumeLayout(False)
        CType(Me.numMargeBas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargeHaut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargeGauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargeDroite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbConnexionReseau.ResumeLayout(False)
        CType(Me.numPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpOptions.ResumeLayout(False)
        Me.gbAutresOptions.ResumeLayout(False)
        Me.gbAutresOptions.PerformLayout()
        Me.gbConfigurationImages.ResumeLayout(False)
        Me.gbConfigurationImages.PerformLayout()
        CType(Me.numDureeAffichage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ssInformations.ResumeLayout(False)
        Me.ssInformations.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btAppliquer As System.Windows.Forms.Button
    Friend WithEvents lblAdresseIP As System.Windows.Forms.Label
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents numPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMargeBas As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMargeDroite As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMargeHaut As System.Windows.Forms.NumericUpDown
    Friend WithEvents numMargeGauche As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblMargeBas As System.Windows.Forms.Label
    Friend WithEvents lblMargeDroite As System.Windows.Forms.Label
    Friend WithEvents lblMargeHaut As System.Windows.Forms.Label
    Friend WithEvents lblMargeGauche As System.Windows.Forms.Label
    Friend WithEvents lblNumeroCanal As System.Windows.Forms.Label
    Friend WithEvents cbNumeroCanal As System.Windows.Forms.ComboBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpOptions As System.Windows.Forms.TabPage
    Friend WithEvents btSelectionImageSupprimer As System.Windows.Forms.Button
    Friend WithEvents lblDureeAffichage As System.Windows.Forms.Label
    Friend WithEvents numDureeAffichage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSelectionnerImage As System.Windows.Forms.Label
    Friend WithEvents btSelectionImageDrapeau As System.Windows.Forms.Button
    Friend WithEvents txtSelectionnerImage As System.Windows.Forms.TextBox
    Friend WithEvents cbSelectionnerImage As System.Windows.Forms.ComboBox
    Friend WithEvents lblDureeAffichageUnite As System.Windows.Forms.Label
    Friend WithEvents txtTexteAccueil As System.Windows.Forms.TextBox
    Friend WithEvents lblTexteAccueil As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents cipAdresseIp As Syvivex.MyControls.IpAddressControl
    Friend WithEvents gbConfigurationEcran As Syvivex.MyControls.GroupBox
    Friend WithEvents gbConnexionReseau As Syvivex.MyControls.GroupBox
    Friend WithEvents gbConfigurationImages As Syvivex.MyControls.GroupBox
    Friend WithEvents lblCheminImage As System.Windows.Forms.Label
    Friend WithEvents gbAutresOptions As Syvivex.MyControls.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiOutils As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLangue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ssInformations As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslConnexionReseau As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslConnexionReseauValeur As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblRepertoireImages As System.Windows.Forms.Label
    Friend WithEvents txtRepertoireImages As System.Windows.Forms.TextBox
    Friend WithEvents RepertoireImagesSupprimer As System.Windows.Forms.Button
    Friend WithEvents btRepertoireImages As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbEcran As Syvivex.MyControls.ListBox
    Friend WithEvents chkActiverEcran As System.Windows.Forms.CheckBox
    Friend WithEvents pCanaux As System.Windows.Forms.Panel
End Class
