Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class lang
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LightsManagement.lang", GetType(lang).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property ActiverPanneauAffichage() As String
            Get
                Return ResourceManager.GetString("ActiverPanneauAffichage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Adresse() As String
            Get
                Return ResourceManager.GetString("Adresse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AdresseDistante() As String
            Get
                Return ResourceManager.GetString("AdresseDistante", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AdresseGenerale() As String
            Get
                Return ResourceManager.GetString("AdresseGenerale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Affichage() As String
            Get
                Return ResourceManager.GetString("Affichage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AfficherFeuGeneral() As String
            Get
                Return ResourceManager.GetString("AfficherFeuGeneral", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AfficherProcedureDepart() As String
            Get
                Return ResourceManager.GetString("AfficherProcedureDepart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AjouterFeuPiste() As String
            Get
                Return ResourceManager.GetString("AjouterFeuPiste", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AjouterFeuStand() As String
            Get
                Return ResourceManager.GetString("AjouterFeuStand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Alignement() As String
            Get
                Return ResourceManager.GetString("Alignement", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Annuler() As String
            Get
                Return ResourceManager.GetString("Annuler", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ApercuPanneauAffichage() As String
            Get
                Return ResourceManager.GetString("ApercuPanneauAffichage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Appliquer() As String
            Get
                Return ResourceManager.GetString("Appliquer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Blanc() As String
            Get
                Return ResourceManager.GetString("Blanc", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Bleu() As String
            Get
                Return ResourceManager.GetString("Bleu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Centrer() As String
            Get
                Return ResourceManager.GetString("Centrer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChangementAdherence() As String
            Get
                Return ResourceManager.GetString("ChangementAdherence", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChoisirImageFond() As String
            Get
                Return ResourceManager.GetString("ChoisirImageFond", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ChoixCouleurs() As String
            Get
                Return ResourceManager.GetString("ChoixCouleurs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CommandesPanneauAffichage() As String
            Get
                Return ResourceManager.GetString("CommandesPanneauAffichage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CompteTour() As String
            Get
                Return ResourceManager.GetString("CompteTour", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CouleurArrierePlan() As String
            Get
                Return ResourceManager.GetString("CouleurArrierePlan", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CouleurPremierPlan() As String
            Get
                Return ResourceManager.GetString("CouleurPremierPlan", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Couleurs() As String
            Get
                Return ResourceManager.GetString("Couleurs", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Damier() As String
            Get
                Return ResourceManager.GetString("Damier", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Demarrer() As String
            Get
                Return ResourceManager.GetString("Demarrer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Droite() As String
            Get
                Return ResourceManager.GetString("Droite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DureeAffichage() As String
            Get
                Return ResourceManager.GetString("DureeAffichage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ecran() As String
            Get
                Return ResourceManager.GetString("Ecran", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Effacer() As String
            Get
                Return ResourceManager.GetString("Effacer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Emplacement() As String
            Get
                Return ResourceManager.GetString("Emplacement", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Erreur() As String
            Get
                Return ResourceManager.GetString("Erreur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Eteindre() As String
            Get
                Return ResourceManager.GetString("Eteindre", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Etirer() As String
            Get
                Return ResourceManager.GetString("Etirer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ExtinctionFeux() As String
            Get
                Return ResourceManager.GetString("ExtinctionFeux", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Feu() As String
            Get
                Return ResourceManager.GetString("Feu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FeuPiste() As String
            Get
                Return ResourceManager.GetString("FeuPiste", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FeuStand() As String
            Get
                Return ResourceManager.GetString("FeuStand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FichiersImages() As String
            Get
                Return ResourceManager.GetString("FichiersImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Gauche() As String
            Get
                Return ResourceManager.GetString("Gauche", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property General() As String
            Get
                Return ResourceManager.GetString("General", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GestionFeux() As String
            Get
                Return ResourceManager.GetString("GestionFeux", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Gras() As String
            Get
                Return ResourceManager.GetString("Gras", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Groupe() As String
            Get
                Return ResourceManager.GetString("Groupe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GroupeFeu() As String
            Get
                Return ResourceManager.GetString("GroupeFeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Hauteur() As String
            Get
                Return ResourceManager.GetString("Hauteur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property HeureJour() As String
            Get
                Return ResourceManager.GetString("HeureJour", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageFond() As String
            Get
                Return ResourceManager.GetString("ImageFond", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Images() As String
            Get
                Return ResourceManager.GetString("Images", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Information() As String
            Get
                Return ResourceManager.GetString("Information", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Italique() As String
            Get
                Return ResourceManager.GetString("Italique", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Jaune() As String
            Get
                Return ResourceManager.GetString("Jaune", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property JauneClignotant() As String
            Get
                Return ResourceManager.GetString("JauneClignotant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property JauneFixe() As String
            Get
                Return ResourceManager.GetString("JauneFixe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Langue() As String
            Get
                Return ResourceManager.GetString("Langue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Largeur() As String
            Get
                Return ResourceManager.GetString("Largeur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageDefilant() As String
            Get
                Return ResourceManager.GetString("MessageDefilant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageErreurConnexion() As String
            Get
                Return ResourceManager.GetString("MessageErreurConnexion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageErreurImageFond() As String
            Get
                Return ResourceManager.GetString("MessageErreurImageFond", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageErreurSurvenue() As String
            Get
                Return ResourceManager.GetString("MessageErreurSurvenue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageErreurSurvenue2() As String
            Get
                Return ResourceManager.GetString("MessageErreurSurvenue2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageGroupeFeu() As String
            Get
                Return ResourceManager.GetString("MessageGroupeFeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageGroupeFeu2() As String
            Get
                Return ResourceManager.GetString("MessageGroupeFeu2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageModeLecture() As String
            Get
                Return ResourceManager.GetString("MessageModeLecture", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageNumeroFeu() As String
            Get
                Return ResourceManager.GetString("MessageNumeroFeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Messages() As String
            Get
                Return ResourceManager.GetString("Messages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageSupprimerFeu() As String
            Get
                Return ResourceManager.GetString("MessageSupprimerFeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MessageTexteFeu() As String
            Get
                Return ResourceManager.GetString("MessageTexteFeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Mode() As String
            Get
                Return ResourceManager.GetString("Mode", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ModeImage() As String
            Get
                Return ResourceManager.GetString("ModeImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ModeLectureUniquement() As String
            Get
                Return ResourceManager.GetString("ModeLectureUniquement", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ModemRadio() As String
            Get
                Return ResourceManager.GetString("ModemRadio", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ModifierGroupe() As String
            Get
                Return ResourceManager.GetString("ModifierGroupe", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ModifierNumero() As String
            Get
                Return ResourceManager.GetString("ModifierNumero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ModifierTexte() As String
            Get
                Return ResourceManager.GetString("ModifierTexte", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Noir() As String
            Get
                Return ResourceManager.GetString("Noir", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NombreEnvoiMax() As String
            Get
                Return ResourceManager.GetString("NombreEnvoiMax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NombreFeuxDepart() As String
            Get
                Return ResourceManager.GetString("NombreFeuxDepart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Normal() As String
            Get
                Return ResourceManager.GetString("Normal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Numero() As String
            Get
                Return ResourceManager.GetString("Numero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NumeroFeu() As String
            Get
                Return ResourceManager.GetString("NumeroFeu", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NumeroFeuUtiliser() As String
            Get
                Return ResourceManager.GetString("NumeroFeuUtiliser", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Offset() As String
            Get
                Return ResourceManager.GetString("Offset", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property OK() As String
            Get
                Return ResourceManager.GetString("OK", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Options() As String
            Get
                Return ResourceManager.GetString("Options", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Outils() As String
            Get
                Return ResourceManager.GetString("Outils", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PanneauAffichage() As String
            Get
                Return ResourceManager.GetString("PanneauAffichage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ParametresFeux() As String
            Get
                Return ResourceManager.GetString("ParametresFeux", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Piste() As String
            Get
                Return ResourceManager.GetString("Piste", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pluie() As String
            Get
                Return ResourceManager.GetString("Pluie", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PoliceCaracteres() As String
            Get
                Return ResourceManager.GetString("PoliceCaracteres", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PortCom() As String
            Get
                Return ResourceManager.GetString("PortCom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PortDistant() As String
            Get
                Return ResourceManager.GetString("PortDistant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PortLocal() As String
            Get
                Return ResourceManager.GetString("PortLocal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProcedureDepart() As String
            Get
                Return ResourceManager.GetString("ProcedureDepart", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Question() As String
            Get
                Return ResourceManager.GetString("Question", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Rouge() As String
            Get
                Return ResourceManager.GetString("Rouge", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SafetyCar() As String
            Get
                Return ResourceManager.GetString("SafetyCar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectionnerImageFond() As String
            Get
                Return ResourceManager.GetString("SelectionnerImageFond", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Souligne() As String
            Get
                Return ResourceManager.GetString("Souligne", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Stand() As String
            Get
                Return ResourceManager.GetString("Stand", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Supprimer() As String
            Get
                Return ResourceManager.GetString("Supprimer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Taille() As String
            Get
                Return ResourceManager.GetString("Taille", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TempsEcoule() As String
            Get
                Return ResourceManager.GetString("TempsEcoule", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TempsRestant() As String
            Get
                Return ResourceManager.GetString("TempsRestant", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property UtiliserConnexionPortSerie() As String
            Get
                Return ResourceManager.GetString("UtiliserConnexionPortSerie", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property UtiliserConnexionReseau() As String
            Get
                Return ResourceManager.GetString("UtiliserConnexionReseau", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Vert() As String
            Get
                Return ResourceManager.GetString("Vert", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Zoom() As String
            Get
                Return ResourceManager.GetString("Zoom", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
