' Stand-in for the maker's Syvivex libraries: where Chronelec.* already has the class, the
' Syvivex name inherits it.
Imports System.Net

Namespace Syvivex.Controles

    ''' <summary>Edits an IPv4 address shown as "000 . 000 . 000 . 000".</summary>
    Public Class IpAddressControl
        Inherits TextBox
        Public Property InterceptArrowKeys As Boolean
        Public Shadows Property DoubleBuffered As Boolean
            Get
                Return MyBase.DoubleBuffered
            End Get
            Set(Valeur As Boolean)
                MyBase.DoubleBuffered = Valeur
            End Set
        End Property

        <ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)>
        Public Property Value As IPAddress
            Get
                ' Always an address, as the control's own fields give: a part over 255 is kept to 255,
                ' a part that is missing or not a number is 0.
                Dim Parties() As String = Text.Replace(" ", "").Split("."c)
                Return New IPAddress(Enumerable.Range(0, 4).Select(Function(i)
                                                                       Dim Octet As Integer = 0
                                                                       If i < Parties.Length Then Integer.TryParse(Parties(i), Octet)
                                                                       Return CByte(Math.Min(255, Math.Max(0, Octet)))
                                                                   End Function).ToArray())
            End Get
            Set(Valeur As IPAddress)
                Text = String.Join(" . ", Valeur.GetAddressBytes().Select(Function(Octet) Octet.ToString("000")))
            End Set
        End Property
    End Class

    Public Class ComboBox
        Inherits Chronelec.Controles.ComboBox
    End Class

    Public Class GroupBox
        Inherits Chronelec.Controles.GroupBox
    End Class

End Namespace

Namespace Syvivex.MyControls

    Public Class IpAddressControl
        Inherits Syvivex.Controles.IpAddressControl
    End Class

    Public Class GroupBox
        Inherits Chronelec.Controles.GroupBox
        Public Property TextColor As Color
        Public Property TextFont As Font
    End Class

    Public Class BoxItem
        Public Class IntItem
            Inherits Chronelec.Controles.IntItem
            Public Sub New()
            End Sub
            Public Sub New(Id As Integer, Valeur As String)
                MyBase.New(Id, Valeur)
            End Sub
        End Class

        ''' <summary>An item shown with the image at IndexImage of the list's ImageList.</summary>
        Public Class ImageItem
            Inherits IntItem
            Public Property IndexImage As Integer = -1
        End Class
    End Class

    ''' <summary>Owner-drawn from its ImageList: each ImageItem shows its image and its Valeur.</summary>
    Public Class ListBox
        Inherits System.Windows.Forms.ListBox
        Public Property ImageList As ImageList
        Public Shadows Property DoubleBuffered As Boolean
            Get
                Return MyBase.DoubleBuffered
            End Get
            Set(Valeur As Boolean)
                MyBase.DoubleBuffered = Valeur
            End Set
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 AndAlso e.Index < Items.Count Then
                Dim Gauche As Integer = e.Bounds.X + 2
                Dim Item As BoxItem.ImageItem = TryCast(Items(e.Index), BoxItem.ImageItem)
                If Item IsNot Nothing AndAlso ImageList IsNot Nothing AndAlso Item.IndexImage >= 0 AndAlso Item.IndexImage < ImageList.Images.Count Then
                    ImageList.Draw(e.Graphics, Gauche, e.Bounds.Y + (e.Bounds.Height - ImageList.ImageSize.Height) \ 2, Item.IndexImage)
                    Gauche += ImageList.ImageSize.Width + 4
                End If
                TextRenderer.DrawText(e.Graphics, Items(e.Index).ToString, Font, New Rectangle(Gauche, e.Bounds.Y, e.Bounds.Right - Gauche, e.Bounds.Height), e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            e.DrawFocusRectangle()
        End Sub
    End Class

End Namespace

Namespace Syvivex.MyFunctions

    Public Class Fichier
        Inherits Chronelec.Fonctions.Fichier
    End Class

    Public Class SerialiserXml
        Inherits Chronelec.Fonctions.SerialiserXml
    End Class

    Public Class Image
        Inherits Chronelec.Fonctions.Image
        Public Sub New()
        End Sub
        Public Sub New(Fichier As String)
            MyBase.New(Fichier)
        End Sub
    End Class

    Public Class Langue
        Inherits Chronelec.Fonctions.Langue
        ''' <summary>The name of the language's flag resource, for example Langue_en16x16.</summary>
        Public Shared Function ObtenirNomFichierDrapeau(Code As String) As String
            Return "Langue_" & Code & "16x16"
        End Function
    End Class

End Namespace

Namespace Syvivex.MyTrace
    Public Class TraceApp
        Inherits Chronelec.TraceApp
    End Class
End Namespace
