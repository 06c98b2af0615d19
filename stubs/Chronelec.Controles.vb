' Stand-in for the maker's Chronelec.Controles library: WinForms controls with the properties
' that the designers set and the code reads.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Namespace Chronelec.Controles

    ''' <summary>An item of a bound list: Id is the value, Valeur the text shown.</summary>
    Public Class IntItem
        Public Property Id As Integer
        Public Property Valeur As String

        Public Sub New()
        End Sub

        Public Sub New(Id As Integer, Valeur As String)
            Me.Id = Id
            Me.Valeur = Valeur
        End Sub

        Public Overrides Function ToString() As String
            Return Valeur
        End Function
    End Class

    Public Class GroupBox
        Inherits System.Windows.Forms.GroupBox
        Public Enum EnumArrondi
            Aucun
            Normal
        End Enum
        Public Enum EnumBordure
            Aucune
            Petite
        End Enum
        Public Enum EnumEmplacementTexte
            Bordure
            EnTete
        End Enum
        Public Property Arrondi As EnumArrondi
        Public Property Bordure As EnumBordure
        Public Property EmplacementTexte As EnumEmplacementTexte
        Public Property Image As Drawing.Image
        Public Property CouleurBordure As Color
        Public Property Rayon As Integer
        Public Property TexteSurDeuxLignes As Boolean
        Public Property UtiliserGDI As Boolean
        Public Shadows Property DoubleBuffered As Boolean
            Get
                Return MyBase.DoubleBuffered
            End Get
            Set(Valeur As Boolean)
                MyBase.DoubleBuffered = Valeur
            End Set
        End Property
    End Class

    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox
        Public Property ActiverTexteInformation As Boolean
        Public Property CouleurTexte As Color = SystemColors.WindowText
        Public Property CouleurTexteInformation As Color
        Public Property ImageList As ImageList
        Public Property UtiliserGDI As Boolean
        Public Shadows Property DoubleBuffered As Boolean
            Get
                Return MyBase.DoubleBuffered
            End Get
            Set(Valeur As Boolean)
                MyBase.DoubleBuffered = Valeur
            End Set
        End Property

        ''' <summary>Owner-drawn lists show each item's text.</summary>
        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, CouleurTexte), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            MyBase.OnDrawItem(e)
        End Sub
    End Class

    ''' <summary>Lists the colours that CouleursAfficher asks for; SelectedValue is the colour's ARGB integer.</summary>
    Public Class ColorComboBox
        Inherits ComboBox
        Public Enum EnumCouleursCharger
            Standards
        End Enum
        Private _CouleursAfficher As EnumCouleursCharger
        Public Property AfficherCouleurTransparente As Boolean
        Public Property Couleur As Color
        Public Property Titre As String

        Public Property CouleursAfficher As EnumCouleursCharger
            Get
                Return _CouleursAfficher
            End Get
            Set(Valeur As EnumCouleursCharger)
                _CouleursAfficher = Valeur
                Dim Couleurs As New List(Of IntItem)
                For Each Connue As KnownColor In [Enum].GetValues(GetType(KnownColor))
                    Dim C As Color = Color.FromKnownColor(Connue)
                    If Not C.IsSystemColor AndAlso (C.A = 255 OrElse AfficherCouleurTransparente) Then Couleurs.Add(New IntItem(C.ToArgb, C.Name))
                Next
                ValueMember = "Id"
                DisplayMember = "Valeur"
                DataSource = Couleurs
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Dim Item As IntItem = CType(Items(e.Index), IntItem)
                Dim Carre As New Rectangle(e.Bounds.X + 2, e.Bounds.Y + 2, e.Bounds.Height - 4, e.Bounds.Height - 4)
                Using Brosse As New SolidBrush(Color.FromArgb(Item.Id))
                    e.Graphics.FillRectangle(Brosse, Carre)
                End Using
                e.Graphics.DrawRectangle(Pens.Gray, Carre)
                TextRenderer.DrawText(e.Graphics, Item.Valeur, Font, New Rectangle(Carre.Right + 4, e.Bounds.Y, e.Bounds.Width - Carre.Right - 4, e.Bounds.Height), If((e.State And DrawItemState.Selected) <> 0, SystemColors.HighlightText, CouleurTexte), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
        End Sub
    End Class

    Public Class FontComboBox
        Inherits ComboBox
        Public Property UtiliserPoliceControl As Boolean
    End Class

    ''' <summary>Edits a TimeSpan Value shown in Format, where hh, mm and ss stand for the hours, minutes and seconds.</summary>
    Public Class TimeSpanControl
        Inherits TextBox
        Public Property Format As String = "hh:mm:ss"
        Public Property AutoriserValeurNegatif As Boolean
        Public Property InterceptArrowKeys As Boolean
        Public Shadows Property DoubleBuffered As Boolean
            Get
                Return MyBase.DoubleBuffered
            End Get
            Set(Valeur As Boolean)
                MyBase.DoubleBuffered = Valeur
            End Set
        End Property

        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property Value As TimeSpan
            Get
                Dim Nombres As MatchCollection = Regex.Matches(Text, "\d+")
                Dim Parties(2) As Integer
                For i As Integer = 0 To Math.Min(2, Nombres.Count - 1)
                    Parties(i) = CInt(Nombres(i).Value)
                Next
                Return New TimeSpan(Parties(0), Parties(1), Parties(2))
            End Get
            Set(Valeur As TimeSpan)
                Text = Fonctions.Conversion.TimeSpanToString(Valeur, Format)
            End Set
        End Property
    End Class

End Namespace
