Imports System.Threading

''' <summary>
''' Runs every test body on one long-lived UI thread (Mono's Windows Forms wants one thread) and
''' answers the modal message boxes and dialogs that the code under test opens, so no run hangs.
''' </summary>
Public Module UI
    Private ReadOnly Arbeit As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private Faden As Thread
    Private Uhr As System.Windows.Forms.Timer
    ''' <summary>Answers for the next message boxes, in order; OK when the queue is empty.</summary>
    Public ReadOnly Antworten As New Queue(Of DialogResult)
    ''' <summary>Texts of the message boxes closed so far.</summary>
    Public ReadOnly Meldungen As New List(Of String)
    ''' <summary>What to do with a modal form of a given type (fill it, then close it).</summary>
    Public ReadOnly Dialoge As New Dictionary(Of Type, Action(Of Form))
    ' Dialogs whose action is running: the action runs outside the timer tick, so message boxes
    ' that it opens are answered too.
    Private ReadOnly InArbeit As New HashSet(Of Form)

    Public Sub Lauf(ByVal a As Action)
        SyncLock Arbeit
            If Faden Is Nothing Then
                Faden = New Thread(Sub()
                                       Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
                                       Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")
                                       Uhr = New System.Windows.Forms.Timer With {.Interval = 100}
                                       AddHandler Uhr.Tick, AddressOf Schliessen
                                       Uhr.Start()
                                       For Each w In Arbeit.GetConsumingEnumerable()
                                           w()
                                       Next
                                   End Sub)
                Faden.SetApartmentState(ApartmentState.STA)
                Faden.IsBackground = True
                Faden.Start()
            End If
        End SyncLock
        Dim fehler As Exception = Nothing
        Using fertig As New ManualResetEventSlim(False)
            Arbeit.Add(Sub()
                           Try
                               a()
                           Catch ex As Exception
                               fehler = ex
                           Finally
                               Antworten.Clear()
                               Dialoge.Clear()
                               fertig.Set()
                           End Try
                       End Sub)
            fertig.Wait()
        End Using
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message, fehler)
    End Sub

    Private Sub Schliessen(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            If InArbeit.Contains(f) Then Continue For
            If Dialoge.ContainsKey(f.GetType()) Then
                Dim a = Dialoge(f.GetType())
                InArbeit.Add(f)
                f.BeginInvoke(New Action(Sub()
                                             a(f)
                                             If f.Visible Then f.Close()
                                             InArbeit.Remove(f)
                                         End Sub))
            ElseIf f.GetType().Name = "MessageBoxForm" Then
                Dim t = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Meldungen.Add(If(t Is Nothing, f.Text, CStr(t.GetValue(f))))
                f.DialogResult = If(Antworten.Count > 0, Antworten.Dequeue(), DialogResult.OK)
            Else
                f.DialogResult = DialogResult.Cancel
            End If
        Next
    End Sub
End Module
