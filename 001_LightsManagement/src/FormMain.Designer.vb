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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiFeu = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAjouterFeuPiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAjouterFeuStand = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAffichage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProcedureDepart = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAffichageSeparateur1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiCommandePanneauAffichage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiApercuPanneauAffichage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOutils = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiModemRadio = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPanneauAffichage = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSeparateur1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiLangue = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSeparateur2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerFeux = New System.Windows.Forms.Timer(Me.components)
        Me.pbImageFond = New System.Windows.Forms.PictureBox()
        Me.cmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiModifierNumero = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiModifierGroupe = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiModifierTexte = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiFeuPiste = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFeuStand = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSupprimer = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.pbImageFond, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFeu, Me.tsmiAffichage, Me.tsmiOutils})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1019, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmiFeu
        '
        Me.tsmiFeu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAjouterFeuPiste, Me.tsmiAjouterFeuStand})
        Me.tsmiFeu.Name = "tsmiFeu"
        Me.tsmiFeu.Size = New System.Drawing.Size(61, 20)
        Me.tsmiFeu.Text = "tsmiFeu"
        '
        'tsmiAjouterFeuPiste
        '
        Me.tsmiAjouterFeuPiste.Name = "tsmiAjouterFeuPiste"
        Me.tsmiAjouterFeuPiste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.tsmiAjouterFeuPiste.Size = New System.Drawing.Size(225, 22)
        Me.tsmiAjouterFeuPiste.Text = "tsmiAjouterFeuPiste"
        '
        'tsmiAjouterFeuStand
        '
        Me.tsmiAjouterFeuStand.Name = "tsmiAjouterFeuStand"
        Me.tsmiAjouterFeuStand.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.tsmiAjouterFeuStand.Size = New System.Drawing.Size(225, 22)
        Me.tsmiAjouterFeuStand.Text = "tsmiAjouterFeuStand"
        '
        'tsmiAffichage
        '
        Me.tsmiAffichage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiProcedureDepart, Me.tsmiAffichageSeparateur1, Me.tsmiCommandePanneauAffichage, Me.tsmiApercuPanneauAffichage})
        Me.tsmiAffichage.Name = "tsmiAffichage"
        Me.tsmiAffichage.Size = New System.Drawing.Size(93, 20)
        Me.tsmiAffichage.Text = "tsmiAffichage"
        '
        'tsmiProcedureDepart
        '
        Me.tsmiProcedureDepart.Image = My.Resources.Resources.ProcedureDepart16x16
        Me.tsmiProcedureDepart.Name = "tsmiProcedureDepart"
        Me.tsmiProcedureDepart.Size = New System.Drawing.Size(257, 22)
        Me.tsmiProcedureDepart.Text = "tsmiProcedureDepart"
        '
        'tsmiAffichageSeparateur1
        '
        Me.tsmiAffichageSeparateur1.Name = "tsmiAffichageSeparateur1"
        Me.tsmiAffichageSeparateur1.Size = New System.Drawing.Size(254, 6)
        '
        'tsmiCommandePanneauAffichage
        '
        Me.tsmiCommandePanneauAffichage.Name = "tsmiCommandePanneauAffichage"
        Me.tsmiCommandePanneauAffichage.Size = New System.Drawing.Size(257, 22)
        Me.tsmiCommandePanneauAffichage.Text = "tsmiCommandePanneauAffichage"
        '
        'tsmiApercuPanneauAffichage
        '
        Me.tsmiApercuPanneauAffichage.Name = "tsmiApercuPanneauAffichage"
        Me.tsmiApercuPanneauAffichage.Size = New System.Drawing.Size(257, 22)
        Me.tsmiApercuPanneauAffichage.Text = "tsmiApercuPanneauAffichage"
        '
        'tsmiOutils
        '
        Me.tsmiOutils.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiModemRadio, Me.tsmiPanneauAffichage, Me.tsmiSeparateur1, Me.tsmiLangue, Me.tsmiSeparateur2, Me.tsmiOptions})
        Me.tsmiOutils.Name = "tsmiOutils"
        Me.tsmiOutils.Size = New System.Drawing.Size(73, 20)
        Me.tsmiOutils.Text = "tsmiOutils"
        '
        'tsmiModemRadio
        '
        Me.tsmiModemRadio.Image = My.Resources.Resources.Modem16x16
        Me.tsmiModemRadio.Name = "tsmiModemRadio"
        Me.tsmiModemRadio.Size = New System.Drawing.Size(194, 22)
        Me.tsmiModemRadio.Text = "tsmiModemRadio"
        '
        'tsmiPanneauAffichage
        '
        Me.tsmiPanneauAffichage.Image = My.Resources.Resources.Panneau16x16
        Me.tsmiPanneauAffichage.Name = "tsmiPanneauAffichage"
        Me.tsmiPanneauAffichage.Size = New System.Drawing.Size(194, 22)
        Me.tsmiPanneauAffichage.Text = "tsmiPanneauAffichage"
        '
        'tsmiSeparateur1
        '
        Me.tsmiSeparateur1.Name = "tsmiSeparateur1"
        Me.tsmiSeparateur1.Size = New System.Drawing.Size(191, 6)
        '
        'tsmiLangue
        '
        Me.tsmiLangue.Name = "tsmiLangue"
        Me.tsmiLangue.Size = New System.Drawing.Size(194, 22)
        Me.tsmiLangue.Text = "tsmiLangue"
        '
        'tsmiSeparateur2
        '
        Me.tsmiSeparateur2.Name = "tsmiSeparateur2"
        Me.tsmiSeparateur2.Size = New System.Drawing.Size(191, 6)
        '
        'tsmiOptions
        '
        Me.tsmiOptions.Image = My.Resources.Resources.Options16x16
        Me.tsmiOptions.Name = "tsmiOptions"
        Me.tsmiOptions.Size = New System.Drawing.Size(194, 22)
        Me.tsmiOptions.Text = "tsmiOptions"
        '
        'TimerFeux
        '
        Me.TimerFeux.Enabled = True
        Me.TimerFeux.Interval = 500
        '
        'pbImageFond
        '
        Me.pbImageFond.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbImageFond.Location = New System.Drawing.Point(0, 24)
        Me.pbImageFond.Name = "pbImageFond"
        Me.pbImageFond.Size = New System.Drawing.Size(1019, 562)
        Me.pbImageFond.TabIndex = 2
        Me.pbImageFond.TabStop = False
        '
        'cmsMenu
        '
        Me.cmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiModifierNumero, Me.tsmiModifierGroupe, Me.ToolStripMenuItem1, Me.tsmiModifierTexte, Me.ToolStripMenuItem3, Me.tsmiFeuPiste, Me.tsmiFeuStand, Me.ToolStripSeparator1, Me.tsmiSupprimer})
        Me.cmsMenu.Name = "cmsMenu"
        Me.cmsMenu.Size = New System.Drawing.Size(187, 176)
        '
        'tsmiModifierNumero
        '
        Me.tsmiModifierNumero.Name = "tsmiModifierNumero"
        Me.tsmiModifierNumero.Size = New System.Drawing.Size(186, 22)
        Me.tsmiModifierNumero.Text = "tsmiModifierNumero"
        '
        'tsmiModifierGroupe
        '
        Me.tsmiModifierGroupe.Name = "tsmiModifierGroupe"
        Me.tsmiModifierGroupe.Size = New System.Drawing.Size(186, 22)
        Me.tsmiModifierGroupe.Text = "tsmiModifierGroupe"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(183, 6)
        '
        'tsmiModifierTexte
        '
        Me.tsmiModifierTexte.Name = "tsmiModifierTexte"
        Me.tsmiModifierTexte.Size = New System.Drawing.Size(186, 22)
        Me.tsmiModifierTexte.Text = "tsmiModifierTexte"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(183, 6)
        '
        'tsmiFeuPiste
        '
        Me.tsmiFeuPiste.Name = "tsmiFeuPiste"
        Me.tsmiFeuPiste.Size = New System.Drawing.Size(186, 22)
        Me.tsmiFeuPiste.Text = "tsmiFeuPiste"
        '
        'tsmiFeuStand
        '
        Me.tsmiFeuStand.Name = "tsmiFeuStand"
        Me.tsmiFeuStand.Size = New System.Drawing.Size(186, 22)
        Me.tsmiFeuStand.Text = "tsmiFeuStand"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(183, 6)
        '
        'tsmiSupprimer
        '
        Me.tsmiSupprimer.Name = "tsmiSupprimer"
        Me.tsmiSupprimer.Size = New System.Drawing.Size(186, 22)
        Me.tsmiSupprimer.Text = "tsmiSupprimer"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1019, 586)
        Me.Controls.Add(Me.pbImageFond)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormMain"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.pbImageFond, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiOutils As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiModemRadio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSeparateur1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TimerFeux As System.Windows.Forms.Timer
    Friend WithEvents tsmiOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbImageFond As System.Windows.Forms.PictureBox
    Friend WithEvents tsmiSeparateur2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFeu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLangue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiModifierNumero As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiModifierGroupe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiModifierTexte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiFeuPiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiFeuStand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiSupprimer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPanneauAffichage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAjouterFeuPiste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAjouterFeuStand As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAffichage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProcedureDepart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAffichageSeparateur1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiCommandePanneauAffichage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiApercuPanneauAffichage As System.Windows.Forms.ToolStripMenuItem

End Class
