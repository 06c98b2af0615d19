<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormProcedureDepart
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
        Me.pbFeu1 = New System.Windows.Forms.PictureBox()
        Me.btDemarrer = New System.Windows.Forms.Button()
        Me.btEteindre = New System.Windows.Forms.Button()
        Me.pbFeu2 = New System.Windows.Forms.PictureBox()
        Me.pbFeu3 = New System.Windows.Forms.PictureBox()
        Me.pbFeu4 = New System.Windows.Forms.PictureBox()
        Me.pbFeu5 = New System.Windows.Forms.PictureBox()
        Me.pbFeu6 = New System.Windows.Forms.PictureBox()
        Me.pbFeu7 = New System.Windows.Forms.PictureBox()
        Me.pbFeu8 = New System.Windows.Forms.PictureBox()
        Me.pbFeu9 = New System.Windows.Forms.PictureBox()
        Me.pbFeu10 = New System.Windows.Forms.PictureBox()
        Me.pbFeu11 = New System.Windows.Forms.PictureBox()
        Me.pbFeu12 = New System.Windows.Forms.PictureBox()
        Me.pbFeu13 = New System.Windows.Forms.PictureBox()
        Me.pbFeu14 = New System.Windows.Forms.PictureBox()
        Me.pbFeu15 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbFeu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFeu15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbFeu1
        '
        Me.pbFeu1.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu1.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu1.Location = New System.Drawing.Point(12, 12)
        Me.pbFeu1.Name = "pbFeu1"
        Me.pbFeu1.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu1.TabIndex = 3
        Me.pbFeu1.TabStop = False
        '
        'btDemarrer
        '
        Me.btDemarrer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btDemarrer.Location = New System.Drawing.Point(69, 196)
        Me.btDemarrer.Name = "btDemarrer"
        Me.btDemarrer.Size = New System.Drawing.Size(75, 23)
        Me.btDemarrer.TabIndex = 4
        Me.btDemarrer.Text = "btDemarrer"
        Me.btDemarrer.UseVisualStyleBackColor = True
        '
        'btEteindre
        '
        Me.btEteindre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btEteindre.Location = New System.Drawing.Point(152, 196)
        Me.btEteindre.Name = "btEteindre"
        Me.btEteindre.Size = New System.Drawing.Size(75, 23)
        Me.btEteindre.TabIndex = 4
        Me.btEteindre.Text = "btEteindre"
        Me.btEteindre.UseVisualStyleBackColor = True
        '
        'pbFeu2
        '
        Me.pbFeu2.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu2.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu2.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu2.Location = New System.Drawing.Point(68, 12)
        Me.pbFeu2.Name = "pbFeu2"
        Me.pbFeu2.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu2.TabIndex = 3
        Me.pbFeu2.TabStop = False
        '
        'pbFeu3
        '
        Me.pbFeu3.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu3.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu3.Location = New System.Drawing.Point(124, 12)
        Me.pbFeu3.Name = "pbFeu3"
        Me.pbFeu3.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu3.TabIndex = 3
        Me.pbFeu3.TabStop = False
        '
        'pbFeu4
        '
        Me.pbFeu4.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu4.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu4.Location = New System.Drawing.Point(180, 12)
        Me.pbFeu4.Name = "pbFeu4"
        Me.pbFeu4.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu4.TabIndex = 3
        Me.pbFeu4.TabStop = False
        '
        'pbFeu5
        '
        Me.pbFeu5.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu5.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu5.Location = New System.Drawing.Point(236, 12)
        Me.pbFeu5.Name = "pbFeu5"
        Me.pbFeu5.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu5.TabIndex = 3
        Me.pbFeu5.TabStop = False
        '
        'pbFeu6
        '
        Me.pbFeu6.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu6.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu6.Location = New System.Drawing.Point(12, 68)
        Me.pbFeu6.Name = "pbFeu6"
        Me.pbFeu6.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu6.TabIndex = 3
        Me.pbFeu6.TabStop = False
        '
        'pbFeu7
        '
        Me.pbFeu7.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu7.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu7.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu7.Location = New System.Drawing.Point(68, 68)
        Me.pbFeu7.Name = "pbFeu7"
        Me.pbFeu7.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu7.TabIndex = 3
        Me.pbFeu7.TabStop = False
        '
        'pbFeu8
        '
        Me.pbFeu8.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu8.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu8.Location = New System.Drawing.Point(124, 68)
        Me.pbFeu8.Name = "pbFeu8"
        Me.pbFeu8.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu8.TabIndex = 3
        Me.pbFeu8.TabStop = False
        '
        'pbFeu9
        '
        Me.pbFeu9.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu9.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu9.Location = New System.Drawing.Point(180, 68)
        Me.pbFeu9.Name = "pbFeu9"
        Me.pbFeu9.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu9.TabIndex = 3
        Me.pbFeu9.TabStop = False
        '
        'pbFeu10
        '
        Me.pbFeu10.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu10.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu10.Location = New System.Drawing.Point(236, 68)
        Me.pbFeu10.Name = "pbFeu10"
        Me.pbFeu10.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu10.TabIndex = 3
        Me.pbFeu10.TabStop = False
        '
        'pbFeu11
        '
        Me.pbFeu11.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu11.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu11.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu11.Location = New System.Drawing.Point(12, 124)
        Me.pbFeu11.Name = "pbFeu11"
        Me.pbFeu11.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu11.TabIndex = 3
        Me.pbFeu11.TabStop = False
        '
        'pbFeu12
        '
        Me.pbFeu12.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu12.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu12.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu12.Location = New System.Drawing.Point(68, 124)
        Me.pbFeu12.Name = "pbFeu12"
        Me.pbFeu12.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu12.TabIndex = 3
        Me.pbFeu12.TabStop = False
        '
        'pbFeu13
        '
        Me.pbFeu13.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu13.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu13.Location = New System.Drawing.Point(124, 124)
        Me.pbFeu13.Name = "pbFeu13"
        Me.pbFeu13.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu13.TabIndex = 3
        Me.pbFeu13.TabStop = False
        '
        'pbFeu14
        '
        Me.pbFeu14.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu14.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu14.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu14.Location = New System.Drawing.Point(180, 124)
        Me.pbFeu14.Name = "pbFeu14"
        Me.pbFeu14.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu14.TabIndex = 3
        Me.pbFeu14.TabStop = False
        '
        'pbFeu15
        '
        Me.pbFeu15.BackColor = System.Drawing.Color.Transparent
        Me.pbFeu15.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.pbFeu15.Image = My.Resources.Resources.FeuNoir2
        Me.pbFeu15.Location = New System.Drawing.Point(236, 124)
        Me.pbFeu15.Name = "pbFeu15"
        Me.pbFeu15.Size = New System.Drawing.Size(50, 50)
        Me.pbFeu15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbFeu15.TabIndex = 3
        Me.pbFeu15.TabStop = False
        '
        'Timer1
        '
        '
        'FormProcedureDepart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(297, 226)
        Me.Controls.Add(Me.btEteindre)
        Me.Controls.Add(Me.btDemarrer)
        Me.Controls.Add(Me.pbFeu15)
        Me.Controls.Add(Me.pbFeu10)
        Me.Controls.Add(Me.pbFeu5)
        Me.Controls.Add(Me.pbFeu14)
        Me.Controls.Add(Me.pbFeu9)
        Me.Controls.Add(Me.pbFeu4)
        Me.Controls.Add(Me.pbFeu13)
        Me.Controls.Add(Me.pbFeu8)
        Me.Controls.Add(Me.pbFeu3)
        Me.Controls.Add(Me.pbFeu12)
        Me.Controls.Add(Me.pbFeu7)
        Me.Controls.Add(Me.pbFeu2)
        Me.Controls.Add(Me.pbFeu11)
        Me.Controls.Add(Me.pbFeu6)
        Me.Controls.Add(Me.pbFeu1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormProcedureDepart"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "FormProcedureDepart"
        CType(Me.pbFeu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFeu15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbFeu1 As PictureBox
    Friend WithEvents btDemarrer As Button
    Friend WithEvents btEteindre As Button
    Friend WithEvents pbFeu2 As PictureBox
    Friend WithEvents pbFeu3 As PictureBox
    Friend WithEvents pbFeu4 As PictureBox
    Friend WithEvents pbFeu5 As PictureBox
    Friend WithEvents pbFeu6 As PictureBox
    Friend WithEvents pbFeu7 As PictureBox
    Friend WithEvents pbFeu8 As PictureBox
    Friend WithEvents pbFeu9 As PictureBox
    Friend WithEvents pbFeu10 As PictureBox
    Friend WithEvents pbFeu11 As PictureBox
    Friend WithEvents pbFeu12 As PictureBox
    Friend WithEvents pbFeu13 As PictureBox
    Friend WithEvents pbFeu14 As PictureBox
    Friend WithEvents pbFeu15 As PictureBox
    Friend WithEvents Timer1 As Timer
End Class
