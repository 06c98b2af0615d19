Imports System.Reflection
Imports LightsManagement

''' <summary>
''' Runs the start procedure window against a ModemEssai that acknowledges frames. The test compares
''' the lights the window draws red with the colours the modem records for radio numbers 31 to 45.
''' </summary>
Public Class ProcedureDepartTests
    Inherits Programme

    Private Shared Function Ouvrir(Nombre As Integer, Optional ModeLecture As Boolean = False) As FormProcedureDepart
        ' Sets a delay range of 1 to 1.5 s and fifteen radio numbers, 31 to 45, so picture i maps
        ' to number 30 + i. It also adds three general command numbers, then opens the window and
        ' waits until it is visible.
        Dim P As New Parametres With {.NombreFeuxDepart = Nombre, .TempoMinFeuxDepart = 1, .TempoMaxFeuxDepart = 1.5}
        P.ModemRadio.ModeLecture = ModeLecture
        For i As Byte = 1 To 15
            P.NumeroFeuxDepart.Add(CByte(30 + i))
        Next
        P.NumeroFeuxDepartCommandeGenerale.AddRange(New Byte() {0, 0, 0})
        Parametres.Ecrire(P)
        Dim F As FormMain = Demarrer()
        F.tsmiProcedureDepart.PerformClick()
        Attendre(Function() F.frmProcedureDepart IsNot Nothing AndAlso F.frmProcedureDepart.Visible)
        Return F.frmProcedureDepart
    End Function

    Private Shared Sub Tic(Procedure As FormProcedureDepart)
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Procedure.Timer1, {EventArgs.Empty})
    End Sub

    Private Shared Function Rouges(Procedure As FormProcedureDepart) As Integer()
        ' Returns the indexes of the visible pbFeu pictures whose pixel (10, 10) is red; hidden
        ' pictures never count.
        Return Enumerable.Range(1, 15).Where(Function(i) CType(Procedure.Controls("pbFeu" & i), PictureBox).Visible AndAlso CType(CType(Procedure.Controls("pbFeu" & i), PictureBox).Image, Bitmap).GetPixel(10, 10).ToArgb = Color.Red.ToArgb).ToArray
    End Function

    Private Shared Function Allumes(Modem As ModemEssai) As Integer()
        ' Maps the modem's recorded colour for numbers 31 to 45 back to picture indexes 1 to 15,
        ' keeping those it last acknowledged as red.
        Return Enumerable.Range(31, 15).Where(Function(n) Modem.Couleurs(n) = ControleFeu.EnumCouleurFeu.Rouge).Select(Function(n) n - 30).ToArray
    End Function

    <Fact>
    Public Sub L8_DemarrerAllumeUneColonneParSecondePuisToutSEteint()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim Procedure As FormProcedureDepart = Ouvrir(5)
                             Procedure.btDemarrer.PerformClick()
                             Assert.Equal({1}, Rouges(Procedure))
                             ' The first step waits exactly 1000 ms; later steps, checked below,
                             ' fall between the 1 and 1.5 s set in Ouvrir.
                             Assert.Equal(1000, Procedure.Timer1.Interval)
                             Assert.True(Attendre(Function() Allumes(Modem).SequenceEqual({1})))
                             ' The second column must reach the modem within 2.5 s, which allows
                             ' for a step delay of up to 1.5 s.
                             Assert.True(Attendre(Function() Allumes(Modem).SequenceEqual({1, 2}), 2500))
                             Assert.Equal({1, 2}, Rouges(Procedure))
                             Assert.True(Attendre(Function() Allumes(Modem).Length = 5, 5000))
                             Assert.InRange(Procedure.Timer1.Interval, 1000, 1500)
                             ' After the fifth column, everything turns off on both sides and the
                             ' button reads Start again.
                             Assert.True(Attendre(Function() Allumes(Modem).Length = 0 AndAlso Rouges(Procedure).Length = 0, 3000))
                             Assert.Equal("Start", Procedure.btDemarrer.Text)
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L8_AnnulerPuisEteindre()
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim Procedure As FormProcedureDepart = Ouvrir(10)
                             Procedure.btDemarrer.PerformClick()
                             ' With the timer stopped, the sequence stays on its first column, and
                             ' the second click on the same button cancels it.
                             Procedure.Timer1.Stop()
                             Assert.Equal("Cancel", Procedure.btDemarrer.Text)
                             Procedure.btDemarrer.PerformClick()
                             ' Cancelling switches the timer to 500 ms and leaves row two, lights
                             ' 6 to 10, red on the window.
                             Assert.Equal(500, Procedure.Timer1.Interval)
                             Assert.Equal({6, 7, 8, 9, 10}, Rouges(Procedure))
                             ' Row one is sent the blinking yellow, the other rows red.
                             Assert.True(Attendre(Function() Allumes(Modem).SequenceEqual({6, 7, 8, 9, 10}) AndAlso Enumerable.Range(31, 5).All(Function(n) Modem.Couleurs(n) = ControleFeu.EnumCouleurFeu.Jaune)))
                             ' One tick shows pbFeu1 yellow, the blinking colour of row one.
                             Tic(Procedure)
                             Assert.Equal(Color.Yellow.ToArgb, CType(Procedure.pbFeu1.Image, Bitmap).GetPixel(10, 10).ToArgb)
                             Procedure.btEteindre.PerformClick()
                             Assert.Empty(Rouges(Procedure))
                             ' Eteindre clears the window and stops the timer; the modem then
                             ' records every light as turned off.
                             Assert.False(Procedure.Timer1.Enabled)
                             Assert.True(Attendre(Function() Allumes(Modem).Length = 0))
                         End Using
                     End Sub)
    End Sub

    <Fact>
    Public Sub L8_EnModeLectureLesBoutonsSontInactifs()
        SurInterface(Sub()
                         ' In ModeLecture, both buttons are disabled as soon as the window opens.
                         Dim Procedure As FormProcedureDepart = Ouvrir(5, True)
                         Assert.False(Procedure.btDemarrer.Enabled)
                         Assert.False(Procedure.btEteindre.Enabled)
                     End Sub)
    End Sub

    <Theory>
    <InlineData(5, New Integer() {1, 2, 3, 4, 5})>
    <InlineData(10, New Integer() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10})>
    <InlineData(15, New Integer() {6, 7, 8, 9, 10, 11, 12, 13, 14, 15})>
    Public Sub LesColonnesRougesSelonLeNombreDeFeux(Nombre As Integer, Attendus As Integer())
        SurInterface(Sub()
                         Using Modem As New ModemEssai(True)
                             Dim Procedure As FormProcedureDepart = Ouvrir(Nombre)
                             ' Exactly as many pictures are visible as there are lights.
                             Assert.Equal(Nombre, Enumerable.Range(1, 15).Count(Function(i) Procedure.Controls("pbFeu" & i).Visible))
                             Procedure.btDemarrer.PerformClick()
                             Procedure.Timer1.Stop()
                             ' Four manual ticks reach column 5. With 15 lights, the top row,
                             ' lights 1 to 5, stays dark.
                             For Colonne As Integer = 2 To 5
                                 Tic(Procedure)
                             Next
                             Assert.Equal(Attendus, Rouges(Procedure))
                             Assert.True(Attendre(Function() Allumes(Modem).SequenceEqual(Attendus)))
                             ' Cancelling sends yellow to row one and red to the other rows.
                             Procedure.btDemarrer.PerformClick()
                             ' After cancelling, only numbers above 5 may read red, since row one
                             ' is switched to yellow.
                             Assert.True(Attendre(Function() Allumes(Modem).SequenceEqual(Attendus.Where(Function(n) n > 5))))
                         End Using
                     End Sub)
    End Sub
End Class
