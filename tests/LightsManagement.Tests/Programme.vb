Imports System.IO
Imports LightsManagement

''' <summary>
''' Starts FormMain as the program does, as the default instance of My.Forms, each test on an
''' empty data folder.
''' </summary>
Public MustInherit Class Programme
    Public Shared ReadOnly RepertoireData As String = Chronelec.Fonctions.Fichier.ObtenirRepertoireData()
    Private Shared _Ouverte As FormMain

    Protected Sub New()
        SurInterface(Sub()
                         Fermer()
                         For Each Fichier As String In Directory.GetFiles(RepertoireData)
                             File.Delete(Fichier)
                         Next
                     End Sub)
    End Sub

    Protected Shared Function Demarrer() As FormMain
        _Ouverte = Global.LightsManagement.My.MyProject.Forms.FormMain
        _Ouverte.Show()
        Attendre(Function() _Ouverte.Visible)
        Pomper(100)
        Return _Ouverte
    End Function

    ''' <summary>Closes the main window as its user does, then every window left open.</summary>
    Protected Shared Sub Fermer()
        AnnulerReponses()
        If _Ouverte IsNot Nothing AndAlso Not _Ouverte.IsDisposed Then _Ouverte.Close()
        _Ouverte = Nothing
        FermerFenetresRestantes()
    End Sub
End Class
