Imports System
Imports System.Xml.XPath
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Windows.Forms

Public Class FormPanneauEcran

#Region "Variables"

    Private _ModeApercu As Boolean

#End Region

    Public Sub New(ByVal ModeApercu As Boolean)

        ' Cet appel est requis par le concepteur Windows Form.
        InitializeComponent()

        ' Style double buffer pour limiter le scintillement
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        ' Opaque skips the background erase, so OnPaint does all the painting.
        SetStyle(ControlStyles.Opaque, True)

        ' Mémorisation du mode d'affichage
        _ModeApercu = ModeApercu

        ' Ajustement du cadre suivant le type d'affichage FP ou aperçu
        If _ModeApercu Then
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            TopMost = False
        Else
            FormBorderStyle = FormBorderStyle.None
            TopMost = True
        End If

        ' Affichage du texte
        AfficherTexteCulture()

    End Sub

#Region "Affichage"

    ''' <summary>
    ''' Reads the resource at each call, so calling it again after a culture change refreshes the
    ''' title.
    ''' </summary>
    Public Sub AfficherTexteCulture()

        If _ModeApercu Then
            Text = My.Resources.lang.ApercuPanneauAffichage
        Else
            Text = My.Resources.lang.PanneauAffichage
        End If

    End Sub

#End Region

    Private Sub FormPanneauEcran_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Si fermeture du panneau par l'utilisateur en mode active
        ' et que la fermeture provient du formulaire du panneau
        ' On annule la fermeture
        If e.CloseReason = CloseReason.UserClosing _
            AndAlso (Not _ModeApercu) _
            AndAlso FormMain.Panneau.Activer = True Then

            ' Only a close by the user is cancelled; closes from code or a system shutdown still
            ' go through.
            e.Cancel = True

        End If

    End Sub

    Private Sub FormPanneauEcran_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseEnter
        ' Pas de curseur sur le panneau
        If Not _ModeApercu Then
            ' Cursor.Hide and Cursor.Show keep a count, so every hide on entry must be matched by
            ' the show on leaving, or the cursor stays hidden.
            Cursor.Hide()
        End If
    End Sub

    Private Sub FormPanneauEcran_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MouseLeave
        ' Curseur rétabli en sortie du panneau
        If Not _ModeApercu Then
            Cursor.Show()
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        ' Opaque skips the background erase, so what the image does not cover is cleared here.
        e.Graphics.Clear(BackColor)
        Try
            ' Affichage: ImageGraphic gives a copy, drawn once and released.
            Dim ImagePanneau As Bitmap = FormMain.Panneau.ImageGraphic
            If ImagePanneau IsNot Nothing Then
                ' The image is drawn at its own size from the top-left corner; any part beyond the
                ' client area is clipped.
                e.Graphics.DrawImageUnscaled(ImagePanneau, 0, 0)
                ImagePanneau.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
