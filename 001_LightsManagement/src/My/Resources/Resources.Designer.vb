Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module for the images of Resources.resx.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LightsManagement.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Ajouter16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ajouter16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Configuration24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Configuration24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Couleurs24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Couleurs24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Dossier16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Dossier16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Emplacement24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Emplacement24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Enregistrer16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Enregistrer16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Feu24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Feu24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuBlancPluie() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuBlancPluie", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuBlancPluie2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuBlancPluie2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuBleu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuBleu", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuBleu2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuBleu2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuChangementAdherence() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuChangementAdherence", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuChangementAdherence2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuChangementAdherence2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuDamier() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuDamier", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuDamier2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuDamier2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuJaune() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuJaune", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuJaune2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuJaune2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuNoir() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuNoir", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuNoir2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuNoir2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuRouge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuRouge", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuRouge2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuRouge2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuVert() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuVert", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FeuVert2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FeuVert2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Langue_en16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Langue_en16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Langue_fr16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Langue_fr16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Message24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Message24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Modem16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modem16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Modem24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Modem24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Options16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Options16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Options24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Options24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Panneau16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Panneau16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Panneau24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Panneau24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Photo24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Photo24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PoliceCaracteres24x24() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PoliceCaracteres24x24", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProcedureDepart16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProcedureDepart16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SafetyCar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SafetyCar", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SafetyCar2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SafetyCar2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Supprimer16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Supprimer16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TexteGras16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TexteGras16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TexteItalique16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TexteItalique16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TexteSouligne16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TexteSouligne16x16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
