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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RemoteDisplay.lang", GetType(lang).Assembly)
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
        
        Friend Shared ReadOnly Property ActiverEcran() As String
            Get
                Return ResourceManager.GetString("ActiverEcran", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AdresseIP() As String
            Get
                Return ResourceManager.GetString("AdresseIP", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AffichageEcranImpossible() As String
            Get
                Return ResourceManager.GetString("AffichageEcranImpossible", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Appliquer() As String
            Get
                Return ResourceManager.GetString("Appliquer", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AutresOptions() As String
            Get
                Return ResourceManager.GetString("AutresOptions", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Canal() As String
            Get
                Return ResourceManager.GetString("Canal", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CheminImage() As String
            Get
                Return ResourceManager.GetString("CheminImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConfigurationEcran() As String
            Get
                Return ResourceManager.GetString("ConfigurationEcran", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConfigurationImages() As String
            Get
                Return ResourceManager.GetString("ConfigurationImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConnexionEtablie() As String
            Get
                Return ResourceManager.GetString("ConnexionEtablie", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConnexionPerdue() As String
            Get
                Return ResourceManager.GetString("ConnexionPerdue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConnexionReseau() As String
            Get
                Return ResourceManager.GetString("ConnexionReseau", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DrapeauDamier() As String
            Get
                Return ResourceManager.GetString("DrapeauDamier", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DrapeauJaune() As String
            Get
                Return ResourceManager.GetString("DrapeauJaune", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DrapeauRouge() As String
            Get
                Return ResourceManager.GetString("DrapeauRouge", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DrapeauVert() As String
            Get
                Return ResourceManager.GetString("DrapeauVert", resourceCulture)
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
        
        Friend Shared ReadOnly Property Erreur() As String
            Get
                Return ResourceManager.GetString("Erreur", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FichiersImages() As String
            Get
                Return ResourceManager.GetString("FichiersImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property General() As String
            Get
                Return ResourceManager.GetString("General", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImageAccueil() As String
            Get
                Return ResourceManager.GetString("ImageAccueil", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Langue() As String
            Get
                Return ResourceManager.GetString("Langue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MargeBas() As String
            Get
                Return ResourceManager.GetString("MargeBas", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MargeDroite() As String
            Get
                Return ResourceManager.GetString("MargeDroite", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MargeGauche() As String
            Get
                Return ResourceManager.GetString("MargeGauche", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MargeHaut() As String
            Get
                Return ResourceManager.GetString("MargeHaut", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErreurSurvenue() As String
            Get
                Return ResourceManager.GetString("MsgErreurSurvenue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgErreurSurvenue2() As String
            Get
                Return ResourceManager.GetString("MsgErreurSurvenue2", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NumeroCanal() As String
            Get
                Return ResourceManager.GetString("NumeroCanal", resourceCulture)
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
        
        Friend Shared ReadOnly Property Port() As String
            Get
                Return ResourceManager.GetString("Port", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Question() As String
            Get
                Return ResourceManager.GetString("Question", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property QuitterLogiciel() As String
            Get
                Return ResourceManager.GetString("QuitterLogiciel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RepertoireImages() As String
            Get
                Return ResourceManager.GetString("RepertoireImages", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SafetyCar() As String
            Get
                Return ResourceManager.GetString("SafetyCar", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SelectionnerImage() As String
            Get
                Return ResourceManager.GetString("SelectionnerImage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SlowZone() As String
            Get
                Return ResourceManager.GetString("SlowZone", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StopCourse() As String
            Get
                Return ResourceManager.GetString("StopCourse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TexteAccueil() As String
            Get
                Return ResourceManager.GetString("TexteAccueil", resourceCulture)
            End Get
        End Property
        
    End Class
End Namespace
