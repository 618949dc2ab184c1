<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal windows that a click opens. Each step names a window, by its caption or its
''' class, and what to do with it. A timer started before the click hands the window on top to the
''' next step once that window is the one the step names.
''' </summary>
Friend Class Dialogs
    Private ReadOnly Steps As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private ReadOnly Busy As New HashSet(Of Form)
    Private ReadOnly Closed As New HashSet(Of Form)
    ''' <summary>Caption and message of each window answered, in order.</summary>
    Friend ReadOnly Seen As New List(Of String)

    Friend Function Answer(ByVal window As String, ByVal action As Action(Of Form)) As Dialogs
        Steps.Enqueue(New KeyValuePair(Of String, Action(Of Form))(window, action))
        Return Me
    End Function

    Friend Function Click(ByVal window As String, Optional ByVal button As String = "OK") As Dialogs
        Return Answer(window, Sub(f) ButtonOf(f, button).PerformClick())
    End Function

    ''' <summary>Runs the click; every step must have met its window, and no other window opened.</summary>
    Friend Sub Run(ByVal click As Action)
        Dim before As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim started As Date = Date.Now
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub() Tick(before, started)
        timer.Start()
        Try
            click()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Assert.True(Steps.Count = 0, "Never shown: " & String.Join(", ", Steps.Select(Function(s) s.Key)) & " after " & String.Join(" | ", Seen))
        Assert.DoesNotContain(Seen, Function(s) s.StartsWith("Unexpected "))
    End Sub

    Private Sub Tick(ByVal before As HashSet(Of Form), ByVal started As Date)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso Not before.Contains(f) AndAlso Not Closed.Contains(f))
        If top Is Nothing OrElse Busy.Contains(top) Then Return
        If Steps.Count = 0 OrElse (Steps.Peek().Key <> top.Text AndAlso Steps.Peek().Key <> top.GetType().Name) Then
            If Date.Now - started > TimeSpan.FromSeconds(20) Then
                Seen.Add("Unexpected " & Describe(top))
                Closed.Add(top)
                top.Close()
            End If
            Return
        End If
        Seen.Add(Describe(top))
        Busy.Add(top)
        Dim act As Action(Of Form) = Steps.Dequeue().Value
        ' Mono does not raise a timer's Tick again while a handler runs, so a step that opens
        ' another modal window runs from the window's message queue instead.
        top.BeginInvoke(Sub()
                            Try
                                act(top)
                            Finally
                                Busy.Remove(top)
                                If top.IsDisposed OrElse Not top.Visible Then Closed.Add(top)
                            End Try
                        End Sub)
    End Sub

    ''' <summary>The caption, and for a message box its text.</summary>
    Private Shared Function Describe(ByVal window As Form) As String
        Dim message = window.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return window.Text & If(message Is Nothing, "", ": " & CStr(message.GetValue(window)))
    End Function

    Friend Shared Function ButtonOf(ByVal window As Control, ByVal text As String) As Button
        For Each child As Control In window.Controls
            If TypeOf child Is Button AndAlso child.Text = text Then Return DirectCast(child, Button)
            Dim inner As Button = ButtonOf(child, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Class
