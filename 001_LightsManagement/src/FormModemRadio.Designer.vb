<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormModemRadio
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
        Me.rbUtilserReseau = New System.Windows.Forms.RadioButton()
        Me.rbUtiliserPortCom = New System.Windows.Forms.RadioButton()
        Me.cbPortCom = New Syvivex.Controles.ComboBox()
        Me.lblPortCom = New System.Windows.Forms.Label()
        Me.lblAdresseDistante = New System.Windows.Forms.Label()
        Me.numPortDistant = New System.Windows.Forms.NumericUpDown()
        Me.lblPortDistant = New System.Windows.Forms.Label()
        Me.ipAdresseDistante = New Syvivex.Controles.IpAddressControl()
        Me.chkModeLecture = New System.Windows.Forms.CheckBox()
        Me.numPortLocal = New System.Windows.Forms.NumericUpDown()
        Me.lblPortLocal = New System.Windows.Forms.Label()
        Me.gbModemRadio = New Syvivex.Controles.GroupBox()
        CType(Me.numPortDistant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPortLocal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbModemRadio.SuspendLayout()
        Me.SuspendLayout()
        '
        'btAnnuler
        '
        Me.btAnnuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btAnnuler.Location = New System.Drawing.Point(357, 265)
        Me.btAnnuler.Name = "btAnnuler"
        Me.btAnnuler.Size = New System.Drawing.Size(75, 23)
        Me.btAnnuler.TabIndex = 2
        Me.btAnnuler.Text = "btAnnuler"
        Me.btAnnuler.UseVisualStyleBackColor = True
        '
        'btOK
        '
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btOK.Location = New System.Drawing.Point(276, 265)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(75, 23)
        Me.btOK.TabIndex = 1
        Me.btOK.Text = "btOK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'rbUtilserReseau
        '
        Me.rbUtilserReseau.AutoSize = True
        Me.rbUtilserReseau.Location = New System.Drawing.Point(24, 78)
        Me.rbUtilserReseau.Name = "rbUtilserReseau"
        Me.rbUtilserReseau.Size = New System.Drawing.Size(100, 17)
        Me.rbUtilserReseau.TabIndex = 2
        Me.rbUtilserReseau.Text = "rbUtilserReseau"
        Me.rbUtilserReseau.UseVisualStyleBackColor = True
        '
        'rbUtiliserPortCom
        '
        Me.rbUtiliserPortCom.AutoSize = True
        Me.rbUtiliserPortCom.Location = New System.Drawing.Point(24, 23)
        Me.rbUtiliserPortCom.Name = "rbUtiliserPortCom"
        Me.rbUtiliserPortCom.Size = New System.Drawing.Size(105, 17)
        Me.rbUtiliserPortCom.TabIndex = 0
        Me.rbUtiliserPortCom.Text = "rbUtiliserPortCom"
        Me.rbUtiliserPortCom.UseVisualStyleBackColor = True
        '
        'cbPortCom
        '
        Me.cbPortCom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbPortCom.FormattingEnabled = True
        Me.cbPortCom.Location = New System.Drawing.Point(205, 51)
        Me.cbPortCom.Name = "cbPortCom"
        Me.cbPortCom.Size = New System.Drawing.Size(71, 21)
        Me.cbPortCom.TabIndex = 0
        '
        'lblPortCom
        '
        Me.lblPortCom.Location = New System.Drawing.Point(43, 54)
        Me.lblPortCom.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPortCom.Name = "lblPortCom"
        Me.lblPortCom.Size = New System.Drawing.Size(156, 26)
        Me.lblPortCom.TabIndex = 154
        Me.lblPortCom.Text = "lblPortCom"
        '
        'lblAdresseDistante
        '
        Me.lblAdresseDistante.Location = New System.Drawing.Point(43, 109)
        Me.lblAdresseDistante.Margin = New System.Windows.Forms.Padding(3)
        Me.lblAdresseDistante.Name = "lblAdresseDistante"
        Me.lblAdresseDistante.Size = New System.Drawing.Size(156, 26)
        Me.lblAdresseDistante.TabIndex = 155
        Me.lblAdresseDistante.Text = "lblAdresseDistante"
        '
        'numPortDistant
        '
        Me.numPortDistant.Location = New System.Drawing.Point(205, 171)
        Me.numPortDistant.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPortDistant.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPortDistant.Name = "numPortDistant"
        Me.numPortDistant.Size = New System.Drawing.Size(71, 20)
        Me.numPortDistant.TabIndex = 3
        Me.numPortDistant.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPortDistant
        '
        Me.lblPortDistant.Location = New System.Drawing.Point(43, 173)
        Me.lblPortDistant.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPortDistant.Name = "lblPortDistant"
        Me.lblPortDistant.Size = New System.Drawing.Size(156, 26)
        Me.lblPortDistant.TabIndex = 155
        Me.lblPortDistant.Text = "lblPortDistant"
        '
        'ipAdresseDistante
        '
        Me.ipAdresseDistante.DoubleBuffered = False
        Me.ipAdresseDistante.InterceptArrowKeys = False
        Me.ipAdresseDistante.Location = New System.Drawing.Point(205, 107)
        Me.ipAdresseDistante.Name = "ipAdresseDistante"
        Me.ipAdresseDistante.Size = New System.Drawing.Size(128, 20)
        Me.ipAdresseDistante.TabIndex = 1
        Me.ipAdresseDistante.Text = "000 . 000 . 000 . 000"
        '
        'chkModeLecture
        '
        Me.chkModeLecture.AutoSize = True
        Me.chkModeLecture.Location = New System.Drawing.Point(24, 206)
        Me.chkModeLecture.Name = "chkModeLecture"
        Me.chkModeLecture.Size = New System.Drawing.Size(107, 17)
        Me.chkModeLecture.TabIndex = 4
        Me.chkModeLecture.Text = "chkModeLecture"
        Me.chkModeLecture.UseVisualStyleBackColor = True
        '
        'numPortLocal
        '
        Me.numPortLocal.Location = New System.Drawing.Point(205, 139)
        Me.numPortLocal.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPortLocal.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPortLocal.Name = "numPortLocal"
        Me.numPortLocal.Size = New System.Drawing.Size(71, 20)
        Me.numPortLocal.TabIndex = 2
        Me.numPortLocal.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPortLocal
        '
        Me.lblPortLocal.Location = New System.Drawing.Point(43, 141)
        Me.lblPortLocal.Margin = New System.Windows.Forms.Padding(3)
        Me.lblPortLocal.Name = "lblPortLocal"
        Me.lblPortLocal.Size = New System.Drawing.Size(156, 26)
        Me.lblPortLocal.TabIndex = 159
        Me.lblPortLocal.Text = "lblPortLocal"
        '
        'gbModemRadio
        '
        Me.gbModemRadio.Controls.Add(Me.numPortLocal)
        Me.gbModemRadio.Controls.Add(Me.rbUtiliserPortCom)
        Me.gbModemRadio.Controls.Add(Me.lblPortLocal)
        Me.gbModemRadio.Controls.Add(Me.rbUtilserReseau)
        Me.gbModemRadio.Controls.Add(Me.chkModeLecture)
        Me.gbModemRadio.Controls.Add(Me.lblPortCom)
        Me.gbModemRadio.Controls.Add(Me.ipAdresseDistante)
        Me.gbModemRadio.Controls.Add(Me.cbPortCom)
        Me.gbModemRadio.Controls.Add(Me.numPortDistant)
        Me.gbModemRadio.Controls.Add(Me.lblAdresseDistante)
        Me.gbModemRadio.Controls.Add(Me.lblPortDistant)
        Me.gbModemRadio.DoubleBuffered = False
        Me.gbModemRadio.Image = My.Resources.Resources.Modem24x24
        Me.gbModemRadio.Location = New System.Drawing.Point(12, 12)
        Me.gbModemRadio.Name = "gbModemRadio"
        Me.gbModemRadio.Padding = New System.Windows.Forms.Padding(21, 20, 13, 0)
        Me.gbModemRadio.Size = New System.Drawing.Size(421, 244)
        Me.gbModemRadio.TabIndex = 0
        Me.gbModemRadio.Text = "gbModemRadio"
        Me.gbModemRadio.UtiliserGDI = True
        '
        'FormModemRadio
        '
        Me.AcceptButton = Me.btOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btAnnuler
        Me.ClientSize = New System.Drawing.Size(445, 297)
        Me.Controls.Add(Me.btAnnuler)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.gbModemRadio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormModemRadio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FormModemRadio"
        CType(Me.numPortDistant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPortLocal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbModemRadio.ResumeLayout(False)
        Me.gbModemRadio.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btAnnuler As System.Windows.Forms.Button
    Friend WithEvents btOK As System.Windows.Forms.Button
    Friend WithEvents rbUtilserReseau As System.Windows.Forms.RadioButton
    Friend WithEvents rbUtiliserPortCom As System.Windows.Forms.RadioButton
    Friend WithEvents cbPortCom As Syvivex.Controles.ComboBox
    Friend WithEvents lblPortCom As System.Windows.Forms.Label
    Friend WithEvents lblAdresseDistante As System.Windows.Forms.Label
    Friend WithEvents numPortDistant As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPortDistant As System.Windows.Forms.Label
    Friend WithEvents ipAdresseDistante As Syvivex.Controles.IpAddressControl
    Friend WithEvents chkModeLecture As System.Windows.Forms.CheckBox
    Friend WithEvents numPortLocal As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblPortLocal As System.Windows.Forms.Label
    Friend WithEvents gbModemRadio As Syvivex.Controles.GroupBox
End Class
