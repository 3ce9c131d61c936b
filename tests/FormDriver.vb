''' <summary>
''' Answers the program's modal forms in turn: each step waits for a form of its type to be the
''' one shown, then fills it and clicks its button, as a user would.
''' </summary>
Public Class FormDriver
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of Type, System.Action(Of Form)))
    Private WithEvents clock As New Timer With {.Interval = 150}
    Private lastAnswered As Form
    Public Seen As New List(Of String)

    Public Sub Add(Of T As Form)(ByVal answer As System.Action(Of T))
        steps.Enqueue(New KeyValuePair(Of Type, System.Action(Of Form))(GetType(T), Sub(f) answer(CType(f, T))))
    End Sub

    ''' <summary>
    ''' Runs the program's part with the clock going; fails when steps are left.
    ''' </summary>
    Public Sub Run(ByVal part As System.Action)
        clock.Start()
        Try
            part()
        Finally
            clock.Stop()
        End Try
        Assert.True(steps.Count = 0, "forms not shown: " & String.Join(", ", steps.Select(Function(s) s.Key.Name)) & "; seen: " & String.Join(", ", Seen))
    End Sub

    Private Sub Closed(ByVal sender As Object, ByVal e As EventArgs)
        If Not CType(sender, Form).Visible Then
            RemoveHandler CType(sender, Form).VisibleChanged, AddressOf Closed
            If sender Is lastAnswered Then lastAnswered = Nothing
        End If
    End Sub

    Private Sub clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles clock.Tick
        If steps.Count = 0 Then Exit Sub
        Dim top As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Visible Then top = f
        Next
        ' A form answered a moment ago may still be on screen: it is answered again only once it
        ' was closed and shown anew.
        If top Is Nothing OrElse top Is lastAnswered Then Exit Sub
        ' An error window that no step waits for is closed, so the test fails instead of waiting.
        If TypeOf top Is ErrorMsg And steps.Peek().Key IsNot GetType(ErrorMsg) Then
            Seen.Add("ErrorMsg: " & CType(top, ErrorMsg).logfile.Text)
            top.Close()
        End If
        If top.GetType() IsNot steps.Peek().Key Then Exit Sub
        clock.Stop()
        Seen.Add(top.GetType().Name)
        Dim answer As System.Action(Of Form) = steps.Dequeue().Value
        lastAnswered = top
        AddHandler top.VisibleChanged, AddressOf Closed
        answer(top)
        clock.Start()
    End Sub
End Class
