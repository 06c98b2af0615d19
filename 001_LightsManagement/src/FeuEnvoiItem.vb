''' <summary>
''' Holds one queued light order: the light number, the colour to send, whether a state request
''' frame should follow it, and how many sends remain before the order is dropped.
''' </summary>
Public Class FeuEnvoiItem
  Public Numero As Byte
  Public CouleurFeu As ControleFeu.EnumCouleurFeu
  Public DemandeEtat As Boolean
  Public CompteurEnvoi As Integer
  Public Sub New(Numero As Byte, CouleurFeu As ControleFeu.EnumCouleurFeu, DemandeEtat As Boolean, CompteurEnvoi As Integer)
    Me.Numero = Numero
    Me.CouleurFeu = CouleurFeu
    Me.DemandeEtat = DemandeEtat
    Me.CompteurEnvoi = CompteurEnvoi
  End Sub
  Public Overrides Function ToString() As String
    Return Numero & " " & [Enum].GetName(GetType(ControleFeu.EnumCouleurFeu), CouleurFeu) & " " & DemandeEtat & " (" & CompteurEnvoi & ")"
  End Function
End Class
