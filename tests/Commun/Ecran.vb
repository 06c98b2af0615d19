Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one UI thread, pumps its messages, and answers the modal windows that
''' a job opens.
''' </summary>
Public Module Ecran
    Private ReadOnly _Travaux As New BlockingCollection(Of Action)
    Private _Fil As Thread

    Public Sub SurInterface(Travail As Action)
        If _Fil Is Nothing Then
            _Fil = New Thread(Sub()
                                  For Each T As Action In _Travaux.GetConsumingEnumerable()
                                      T()
                                  Next
                              End Sub) With {.IsBackground = True}
            _Fil.SetApartmentState(ApartmentState.STA)
            _Fil.Start()
        End If
        Dim Erreur As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using Fini As New ManualResetEventSlim
            _Travaux.Add(Sub()
                             Try
                                 Travail()
                             Catch ex As Exception
                                 Erreur = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                             End Try
                             Fini.Set()
                         End Sub)
            Fini.Wait()
        End Using
        If Erreur IsNot Nothing Then Erreur.Throw()
    End Sub

    ''' <summary>Pumps messages until Condition holds or Delai ms have passed.</summary>
    Public Function Attendre(Condition As Func(Of Boolean), Optional Delai As Integer = 5000) As Boolean
        Dim Chrono As Stopwatch = Stopwatch.StartNew
        Do
            Application.DoEvents()
            If Condition() Then Return True
            Thread.Sleep(10)
        Loop While Chrono.ElapsedMilliseconds < Delai
        Return Condition()
    End Function

    Public Sub Pomper(Delai As Integer)
        Attendre(Function() False, Delai)
    End Sub

    ''' <summary>Hands the next modal window that opens to Reponse.</summary>
    Public Sub Repondre(Reponse As Action(Of Form))
        Dim Ouvertes As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList
        Dim Minuterie As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler Minuterie.Tick, Sub()
                                       For Each F As Form In Application.OpenForms
                                           If Not Ouvertes.Contains(F) AndAlso F.Visible AndAlso F.Modal Then
                                               Minuterie.Stop()
                                               Minuterie.Dispose()
                                               Reponse(F)
                                               Return
                                           End If
                                       Next
                                   End Sub
        Minuterie.Start()
    End Sub

    ''' <summary>Every control of a window, its children included.</summary>
    Public Function Controles(Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(Controles(C)))
    End Function
End Module
