' Stand-in for the maker's Chronelec.Fonctions library: only the members the programs call.
Imports System.IO
Imports System.Globalization
Imports System.Xml.Serialization
Imports System.Drawing.Drawing2D

Namespace Chronelec.Fonctions

    Public Class Fichier
        ''' <summary>The program's own folder under the user's application data, created when missing.</summary>
        Public Shared Function ObtenirRepertoireData() As String
            Dim Programme As Reflection.Assembly = If(Reflection.Assembly.GetEntryAssembly(), Reflection.Assembly.GetCallingAssembly())
            Dim Repertoire As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), Programme.GetName().Name)
            Directory.CreateDirectory(Repertoire)
            Return Repertoire
        End Function
    End Class

    Public Class SerialiserXml
        ''' <summary>Nothing for a missing or unreadable file.</summary>
        Public Shared Function Lire(Fichier As String, Type As Type) As Object
            Try
                If Not File.Exists(Fichier) Then Return Nothing
                Using Flux As New FileStream(Fichier, FileMode.Open, FileAccess.Read)
                    Return New XmlSerializer(Type).Deserialize(Flux)
                End Using
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Sub Ecrire(Fichier As String, Objet As Object)
            Using Flux As New FileStream(Fichier, FileMode.Create, FileAccess.Write)
                Dim Serialiseur As New XmlSerializer(Objet.GetType())
                Serialiseur.Serialize(Flux, Objet)
            End Using
        End Sub
    End Class

    Public Class Langue
        ''' <summary>The neutral language, English, then each culture folder of the calling program's satellite resources.</summary>
        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Public Shared Function ObtenirLangues() As String()
            Return Langues(Reflection.Assembly.GetCallingAssembly())
        End Function

        ''' <summary>The names of ObtenirLangues, in the same order, each in its own language.</summary>
        <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
        Public Shared Function ObtenirNomLangues() As String()
            Return Langues(Reflection.Assembly.GetCallingAssembly()).Select(Function(Code) CultureInfo.GetCultureInfo(Code).TextInfo.ToTitleCase(CultureInfo.GetCultureInfo(Code).NativeName)).ToArray()
        End Function

        Private Shared Function Langues(Programme As Reflection.Assembly) As String()
            Dim Resultat As New List(Of String) From {"en"}
            Dim Satellite As String = Programme.GetName().Name & ".resources.dll"
            For Each Dossier As String In Directory.GetDirectories(Path.GetDirectoryName(Programme.Location))
                If File.Exists(Path.Combine(Dossier, Satellite)) Then Resultat.Add(Path.GetFileName(Dossier))
            Next
            Return Resultat.ToArray()
        End Function
    End Class

    ''' <summary>A font and its colours; the ARGB integers are what is saved.</summary>
    Public Class PoliceCaracteres
        Public Nom As String = "Microsoft Sans Serif"
        Public Taille As Single = 10
        Public Style As FontStyle = FontStyle.Regular
        Public CouleurPremierPlanArgb As Integer = Color.White.ToArgb
        Public CouleurArrierePlanArgb As Integer = Color.Transparent.ToArgb

        Public Sub New()
        End Sub

        Public Sub New(Nom As String, Taille As Single, Style As FontStyle, CouleurPremierPlan As Color, CouleurArrierePlan As Color)
            Me.Nom = Nom
            Me.Taille = Taille
            Me.Style = Style
            Me.CouleurPremierPlan = CouleurPremierPlan
            Me.CouleurArrierePlan = CouleurArrierePlan
        End Sub

        <XmlIgnore>
        Public Property CouleurPremierPlan As Color
            Get
                Return Color.FromArgb(CouleurPremierPlanArgb)
            End Get
            Set(Valeur As Color)
                CouleurPremierPlanArgb = Valeur.ToArgb
            End Set
        End Property

        <XmlIgnore>
        Public Property CouleurArrierePlan As Color
            Get
                Return Color.FromArgb(CouleurArrierePlanArgb)
            End Get
            Set(Valeur As Color)
                CouleurArrierePlanArgb = Valeur.ToArgb
            End Set
        End Property
    End Class

    ''' <summary>An image file; Chemin is saved, the bitmap is loaded from it when first read.</summary>
    Public Class Image
        Public Chemin As String = ""
        Private _Bitmap As Bitmap

        Public Sub New()
        End Sub

        Public Sub New(Fichier As String)
            Chemin = Fichier
        End Sub

        <XmlIgnore>
        Public Property Bitmap As Bitmap
            Get
                If _Bitmap Is Nothing AndAlso Chemin <> "" Then
                    Using Original As New Bitmap(Chemin)
                        _Bitmap = New Bitmap(Original)
                    End Using
                End If
                Return _Bitmap
            End Get
            Set(Valeur As Bitmap)
                _Bitmap = Valeur
            End Set
        End Property

        Public Sub LibererRessource()
            If _Bitmap IsNot Nothing Then _Bitmap.Dispose()
            _Bitmap = Nothing
        End Sub

        ''' <summary>A new bitmap within Taille, keeping the ratio when asked.</summary>
        Public Shared Function Redimensionner(Source As Bitmap, Taille As Size, GarderProportions As Boolean, Interpolation As InterpolationMode) As Bitmap
            Dim Largeur As Integer = Taille.Width, Hauteur As Integer = Taille.Height
            If GarderProportions Then
                Dim Rapport As Double = Math.Min(Taille.Width / Source.Width, Taille.Height / Source.Height)
                Largeur = Math.Max(1, CInt(Source.Width * Rapport))
                Hauteur = Math.Max(1, CInt(Source.Height * Rapport))
            End If
            Dim Resultat As New Bitmap(Largeur, Hauteur)
            Using G As Graphics = Graphics.FromImage(Resultat)
                G.InterpolationMode = Interpolation
                G.DrawImage(Source, 0, 0, Largeur, Hauteur)
            End Using
            Return Resultat
        End Function
    End Class

    Public Class Conversion
        ''' <summary>hh counts every whole hour, mm and ss the minutes and seconds left.</summary>
        Public Shared Function TimeSpanToString(Temps As TimeSpan, Format As String) As String
            Return Format.Replace("hh", CLng(Math.Floor(Temps.TotalHours)).ToString("00")).Replace("mm", Temps.Minutes.ToString("00")).Replace("ss", Temps.Seconds.ToString("00"))
        End Function
    End Class

    Public Class Ecran
        ''' <summary>Moves the form back inside the screen's bounds.</summary>
        Public Shared Sub FormInterieurEcran(Ecran As Screen, Formulaire As Form)
            Dim Limites As Rectangle = Ecran.Bounds
            Dim X As Integer = Math.Max(Limites.Left, Math.Min(Formulaire.Left, Limites.Right - Formulaire.Width))
            Dim Y As Integer = Math.Max(Limites.Top, Math.Min(Formulaire.Top, Limites.Bottom - Formulaire.Height))
            If X <> Formulaire.Left OrElse Y <> Formulaire.Top Then Formulaire.Location = New Point(X, Y)
        End Sub
    End Class

    Public Class CRC
        ''' <summary>Reflected CRC-16 of Octets(Debut) to Octets(Fin), final XOR &amp;HFFFF.</summary>
        Public Shared Function CalculerCrcInverser(Octets() As Byte, Polynome As UInteger, Initial As UInteger, Debut As Integer, Fin As Integer) As UInteger
            Dim Crc As UInteger = Initial
            For i As Integer = Debut To Fin
                Crc = Crc Xor Octets(i)
                For Bit As Integer = 1 To 8
                    If (Crc And 1UI) <> 0 Then Crc = (Crc >> 1) Xor Polynome Else Crc >>= 1
                Next
            Next
            Return Crc Xor &HFFFFUI
        End Function
    End Class

End Namespace

Namespace Chronelec
    ''' <summary>Appends exceptions and messages to Trace.log in the data folder.</summary>
    Public Class TraceApp
        Private Shared _Verrou As New Object

        Public Shared Sub Ecrire(ex As Exception)
            Ecrire(TraceLevel.Error, ex.ToString())
        End Sub

        Public Shared Sub Ecrire(Niveau As TraceLevel, Texte As String)
            SyncLock _Verrou
                File.AppendAllText(Path.Combine(Fonctions.Fichier.ObtenirRepertoireData(), "Trace.log"), Date.Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & Niveau.ToString() & " " & Texte & Environment.NewLine)
            End SyncLock
        End Sub
    End Class
End Namespace
