<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ControleFeu
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.lblTexte = New System.Windows.Forms.Label()
        Me.flpChoixFeu = New System.Windows.Forms.FlowLayoutPanel()
        Me.pbFeuNoir = New System.Windows.Forms.PictureBox()
        Me.pbFeuVert = New System.Windows.Forms.PictureBox()
        Me.pbFeuJaune = New System.Windows.Forms.PictureBox()
        Me.pbFeuSafetyCar = New System.Windows.Forms.PictureBox()
        Me.pbFeuRouge = New System.Windows.Forms.PictureBox()
        Me.pbFeuDamier = New System.Windows.Forms.PictureBox()
        Me.pbFeuBleu = New System.Windows.Forms.PictureBox()
        Me.pbFeuChangementAdherence = New System.Windows.Forms.PictureBox()
        Me.pbFeuBlancPluie = New System.Windows.Forms.PictureBox()
        Me.pbFeu = New System.Windows.Forms.PictureBox()
        Me.flpChoixFeu.SuspendLayout()
        CType(Me.pbFeuNoir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuVert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuJaune, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuSafetyCar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuRouge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuDamier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuBleu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuChangementAdherence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeuBlancPluie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTexte
        '
        Me.lblTexte.BackColor = System.Drawing.Color.DarkBlue
        Me.lblTexte.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.lblTexte.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTexte.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTexte.ForeColor = System.Drawing.Color.White
        Me.lblTexte.Location = New System.Drawing.Point(0, 0)
        Me.lblTexte.Name = "lblTexte"
        Me.lblTexte.Size = New System.Drawing.Size(111, 19)
        Me.lblTexte.TabIndex = 1
        Me.lblTexte.Text = "N°1"
        Me.lblTexte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flpChoixFeu
        '
        Me.flpChoixFeu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.flpChoixFeu.Controls.Add(Me.pbFeuNoir)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuVert)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuJaune)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuSafetyCar)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuRouge)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuDamier)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuBleu)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuChangementAdherence)
        Me.flpChoixFeu.Controls.Add(Me.pbFeuBlancPluie)
        Me.flpChoixFeu.Location = New System.Drawing.Point(0, 78)
        Me.flpChoixFeu.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.flpChoixFeu.Name = "flpChoixFeu"
        Me.flpChoixFeu.Size = New System.Drawing.Size(111, 42)
        Me.flpChoixFeu.TabIndex = 3
        '
        'pbFeuNoir
        '
        Me.pbFeuNoir.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuNoir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuNoir.Image = Global.LightsManagement.My.Resources.Resources.FeuNoir
        Me.pbFeuNoir.Location = New System.Drawing.Point(2, 2)
        Me.pbFeuNoir.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuNoir.Name = "pbFeuNoir"
        Me.pbFeuNoir.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuNoir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuNoir.TabIndex = 0
        Me.pbFeuNoir.TabStop = False
        '
        'pbFeuVert
        '
        Me.pbFeuVert.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuVert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuVert.Image = Global.LightsManagement.My.Resources.Resources.FeuVert
        Me.pbFeuVert.Location = New System.Drawing.Point(24, 2)
        Me.pbFeuVert.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuVert.Name = "pbFeuVert"
        Me.pbFeuVert.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuVert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuVert.TabIndex = 0
        Me.pbFeuVert.TabStop = False
        '
        'pbFeuJaune
        '
        Me.pbFeuJaune.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuJaune.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuJaune.Image = Global.LightsManagement.My.Resources.Resources.FeuJaune
        Me.pbFeuJaune.Location = New System.Drawing.Point(46, 2)
        Me.pbFeuJaune.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuJaune.Name = "pbFeuJaune"
        Me.pbFeuJaune.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuJaune.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuJaune.TabIndex = 0
        Me.pbFeuJaune.TabStop = False
        '
        'pbFeuSafetyCar
        '
        Me.pbFeuSafetyCar.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuSafetyCar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuSafetyCar.Image = Global.LightsManagement.My.Resources.Resources.SafetyCar
        Me.pbFeuSafetyCar.Location = New System.Drawing.Point(68, 2)
        Me.pbFeuSafetyCar.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuSafetyCar.Name = "pbFeuSafetyCar"
        Me.pbFeuSafetyCar.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuSafetyCar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuSafetyCar.TabIndex = 3
        Me.pbFeuSafetyCar.TabStop = False
        '
        'pbFeuRouge
        '
        Me.pbFeuRouge.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuRouge.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuRouge.Image = Global.LightsManagement.My.Resources.Resources.FeuRouge
        Me.pbFeuRouge.Location = New System.Drawing.Point(90, 2)
        Me.pbFeuRouge.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuRouge.Name = "pbFeuRouge"
        Me.pbFeuRouge.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuRouge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuRouge.TabIndex = 0
        Me.pbFeuRouge.TabStop = False
        '
        'pbFeuDamier
        '
        Me.pbFeuDamier.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuDamier.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuDamier.Image = Global.LightsManagement.My.Resources.Resources.FeuDamier
        Me.pbFeuDamier.Location = New System.Drawing.Point(2, 24)
        Me.pbFeuDamier.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuDamier.Name = "pbFeuDamier"
        Me.pbFeuDamier.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuDamier.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuDamier.TabIndex = 2
        Me.pbFeuDamier.TabStop = False
        '
        'pbFeuBleu
        '
        Me.pbFeuBleu.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuBleu.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuBleu.Image = Global.LightsManagement.My.Resources.Resources.FeuBleu
        Me.pbFeuBleu.Location = New System.Drawing.Point(24, 24)
        Me.pbFeuBleu.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuBleu.Name = "pbFeuBleu"
        Me.pbFeuBleu.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuBleu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuBleu.TabIndex = 0
        Me.pbFeuBleu.TabStop = False
        '
        'pbFeuChangementAdherence
        '
        Me.pbFeuChangementAdherence.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuChangementAdherence.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuChangementAdherence.Image = Global.LightsManagement.My.Resources.Resources.FeuChangementAdherence
        Me.pbFeuChangementAdherence.Location = New System.Drawing.Point(46, 24)
        Me.pbFeuChangementAdherence.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuChangementAdherence.Name = "pbFeuChangementAdherence"
        Me.pbFeuChangementAdherence.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuChangementAdherence.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuChangementAdherence.TabIndex = 1
        Me.pbFeuChangementAdherence.TabStop = False
        '
        'pbFeuBlancPluie
        '
        Me.pbFeuBlancPluie.BackColor = System.Drawing.Color.Transparent
        Me.pbFeuBlancPluie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pbFeuBlancPluie.Image = Global.LightsManagement.My.Resources.Resources.FeuBlancPluie
        Me.pbFeuBlancPluie.Location = New System.Drawing.Point(68, 24)
        Me.pbFeuBlancPluie.Margin = New System.Windows.Forms.Padding(2)
        Me.pbFeuBlancPluie.Name = "pbFeuBlancPluie"
        Me.pbFeuBlancPluie.Size = New System.Drawing.Size(18, 18)
        Me.pbFeuBlancPluie.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeuBlancPluie.TabIndex = 4
        Me.pbFeuBlancPluie.TabStop = False
        '
        'pbFeu
        '
        Me.pbFeu.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu.Image = Global.LightsManagement.My.Resources.Resources.FeuVert2
        Me.pbFeu.Location = New System.Drawing.Point(30, 22)
        Me.pbFeu.Name = "pbFeu"
        Me.pbFeu.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu.TabIndex = 2
        Me.pbFeu.TabStop = False
        '
        'ControleFeu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.LightGray
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lblTexte)
        Me.Controls.Add(Me.flpChoixFeu)
        Me.Controls.Add(Me.pbFeu)
        Me.Name = "ControleFeu"
        Me.Size = New System.Drawing.Size(111, 121)
        Me.flpChoixFeu.ResumeLayout(False)
        Me.flpChoixFeu.PerformLayout()
        CType(Me.pbFeuNoir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuVert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuJaune, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuSafetyCar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuRouge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuDamier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuBleu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuChangementAdherence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeuBlancPluie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbFeuVert As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuJaune As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuRouge As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuBleu As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuNoir As System.Windows.Forms.PictureBox
    Friend WithEvents lblTexte As System.Windows.Forms.Label
    Friend WithEvents pbFeu As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuChangementAdherence As System.Windows.Forms.PictureBox
    Friend WithEvents flpChoixFeu As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents pbFeuDamier As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuSafetyCar As System.Windows.Forms.PictureBox
    Friend WithEvents pbFeuBlancPluie As System.Windows.Forms.PictureBox

End Class
