Imports System.IO
Imports RemoteDisplay

''' <summary>
''' Starts FormMain as the program does, as the default instance of My.Forms, each test on an
''' empty data folder.
''' </summary>
Public MustInherit Class Programme
    Public Shared ReadOnly RepertoireData As String = Syvivex.MyFunctions.Fichier.ObtenirRepertoireData()
    Private Shared _Ouverte As FormMain

    Protected Sub New()
        SurInterface(Sub()
                         Fermer()
                         For Each Fichier As String In Directory.GetFiles(RepertoireData)
                             File.Delete(Fichier)
                         Next
                     End Sub)
    End Sub

    Protected Shared Function Demarrer(Optional Reglages As Action(Of Parametres) = Nothing) As FormMain
        If Reglages IsNot Nothing Then
            Dim P As Parametres = Parametres.Lire()
            Reglages(P)
            Parametres.Ecrire(P)
        End If
        _Ouverte = Global.RemoteDisplay.My.MyProject.Forms.FormMain
        _Ouverte.Show()
        Attendre(Function() _Ouverte.Visible)
        Pomper(100)
        Return _Ouverte
    End Function

    ''' <summary>Closes the settings window as its user does, answering Yes, then every window left open.</summary>
    Protected Shared Sub Fermer()
        If _Ouverte IsNot Nothing AndAlso Not _Ouverte.IsDisposed Then
            Repondre(Sub(Question) Question.DialogResult = DialogResult.Yes)
            _Ouverte.Close()
        End If
        AnnulerReponses()
        _Ouverte = Nothing
        FermerFenetresRestantes()
    End Sub
End Class
