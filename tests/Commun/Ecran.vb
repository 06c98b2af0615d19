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
    Private ReadOnly _Reponses As New List(Of Windows.Forms.Timer)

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
            If Not Fini.Wait(120000) Then Throw New TimeoutException("The window did not answer in two minutes.")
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

    ''' <summary>Hands the next modal window that opens to Reponse, once it has settled for a quarter of a second.</summary>
    Public Sub Repondre(Reponse As Action(Of Form))
        Dim Ouvertes As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(F) F.Visible).ToList
        Dim Minuterie As New Windows.Forms.Timer With {.Interval = 50}
        Dim Vue As Integer = 0
        _Reponses.Add(Minuterie)
        AddHandler Minuterie.Tick, Sub()
                                       For Each F As Form In Application.OpenForms
                                           If Not Ouvertes.Contains(F) AndAlso F.Modal AndAlso F.Visible Then
                                               Vue += 1
                                               If Vue < 5 Then Return
                                               Minuterie.Stop()
                                               Minuterie.Dispose()
                                               Reponse(F)
                                               Return
                                           End If
                                       Next
                                   End Sub
        Minuterie.Start()
    End Sub

    ''' <summary>Drops the answers that no window took.</summary>
    Public Sub AnnulerReponses()
        For Each Minuterie As Windows.Forms.Timer In _Reponses
            Minuterie.Dispose()
        Next
        _Reponses.Clear()
    End Sub

    ''' <summary>Disposes every window still open, then lets their messages pass.</summary>
    Public Sub FermerFenetresRestantes()
        For Each Restante As Form In Application.OpenForms.Cast(Of Form).ToList
            Restante.Dispose()
        Next
        Pomper(50)
    End Sub

    ''' <summary>Every control of a window, its children included.</summary>
    Public Function Controles(Parent As Control) As IEnumerable(Of Control)
        Return Parent.Controls.Cast(Of Control).SelectMany(Function(C) {C}.Concat(Controles(C)))
    End Function
End Module
