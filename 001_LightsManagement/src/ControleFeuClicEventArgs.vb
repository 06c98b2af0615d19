' Event data for a click on a light control, carrying the light's colour and a flag; the
' one-argument constructor leaves the flag False.
Imports LightsManagement.ControleFeu
Public Class ControleFeuClicEventArgs
    Inherits System.EventArgs

    Public CouleurFeu As EnumCouleurFeu
    Public DemanderEtatUniquement As Boolean
    Public Sub New(ByVal CouleurFeu As EnumCouleurFeu)
        Me.CouleurFeu = CouleurFeu
        DemanderEtatUniquement = False
    End Sub
    Public Sub New(ByVal CouleurFeu As EnumCouleurFeu, ByVal DemanderEtatUniquement As Boolean)
        Me.CouleurFeu = CouleurFeu
        Me.DemanderEtatUniquement = DemanderEtatUniquement
    End Sub


End Class
