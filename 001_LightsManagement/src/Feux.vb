'Classes de types Binary Serializable

<Serializable()> Public Class Feux
    Public ListeFeux As New List(Of Feu)

    ''' <summary>
    ''' Returns the lowest number from 1 to 90 that no light in ListeFeux uses, scanning the whole
    ''' list for each candidate; for example, used numbers 1, 2 and 4 give 3. If all 90 are used,
    ''' the function returns the Byte default, 0.
    ''' </summary>
    Function ObtenirNumeroDisponible() As Byte
        For IDAVerifier As Integer = 1 To 90
            Dim Trouve As Boolean = False
            For i As Integer = 0 To ListeFeux.Count - 1
                If ListeFeux.Item(i).Numero = IDAVerifier Then
                    Trouve = True
                    Exit For
                End If
            Next
            If Not Trouve Then Return CByte(IDAVerifier)
        Next
    End Function

    ''' <summary>
    ''' Starts at (50,50) and steps diagonally until no light lies within 5 units on both axes,
    ''' bounds included; for example, a light at (52,48) gives (60,60).
    ''' </summary>
    Function ObtenirCoordonneeDisponible() As Point
        Dim CoordonneeDisponible As New Point(50, 50)
        Dim EmplacementLibre As Boolean
        Dim RayonVerification As Integer = 5
        Do
            EmplacementLibre = True
            For i As Integer = 0 To ListeFeux.Count - 1
                If CoordonneeDisponible.X - RayonVerification <= ListeFeux.Item(i).Coordonnees.X AndAlso ListeFeux.Item(i).Coordonnees.X <= CoordonneeDisponible.X + RayonVerification AndAlso CoordonneeDisponible.Y - RayonVerification <= ListeFeux.Item(i).Coordonnees.Y AndAlso ListeFeux.Item(i).Coordonnees.Y <= CoordonneeDisponible.Y + RayonVerification Then
                    EmplacementLibre = False
                    ' After each step, the scan restarts over every light, so a move can't land on
                    ' a light that was already checked.
                    CoordonneeDisponible.Offset(10, 10)
                    Exit For
                End If

            Next
        Loop Until EmplacementLibre
        Return CoordonneeDisponible
    End Function
End Class

<Serializable()> Public Class Feu
    Public Numero As Byte = 1
    Public Stand As Boolean = False
    Public Coordonnees As New Point(10, 30)
    Public Groupe As Byte = 0
    Public Texte As String = ""
End Class
