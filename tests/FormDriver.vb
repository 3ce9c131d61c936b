''' <summary>
''' Answers the program's modal forms in turn: each step waits for a form of its type to be the
''' one shown, then fills it and clicks its button, as a user would.
''' </summary>
Public Class FormDriver
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of Type, System.Action(Of Form)))
    Private WithEvents clock As New Timer With {.Interval = 150}
    Private lastAnswered As Form
    Private lastProgress As Date = Now
    Public Seen As New List(Of String)

    Public Sub Add(Of T As Form)(ByVal answer As System.Action(Of T))
        steps.Enqueue(New KeyValuePair(Of Type, System.Action(Of Form))(GetType(T), Sub(f) answer(CType(f, T))))
    End Sub

    ''' <summary>
    ''' A message box is expected next: its title is kept in Seen and it is closed, or answered
    ''' with the button of that text.
    ''' </summary>
    Public Sub AddMessageBox(Optional ByVal button As String = Nothing)
        steps.Enqueue(New KeyValuePair(Of Type, System.Action(Of Form))(GetType(MessageBox), Sub(f)
            Seen.Add(f.Text)
            If button Is Nothing Then
                f.Close()
            Else
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
            End If
        End Sub))
    End Sub

    ''' <summary>
    ''' A file dialog is expected next (Mono shows it as a form of type name "DialogForm"): the
    ''' file is typed in its name box and Open (or Save) is clicked; Nothing cancels it.
    ''' </summary>
    Public Sub AddFileDialog(ByVal file As String)
        steps.Enqueue(New KeyValuePair(Of Type, System.Action(Of Form))(GetType(FileDialog), Sub(f)
            If file Is Nothing Then
                f.CancelButton.PerformClick()
            Else
                f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                f.AcceptButton.PerformClick()
            End If
        End Sub))
    End Sub

    ''' <summary>
    ''' Runs the program's part with the clock going; fails when steps are left.
    ''' </summary>
    Public Sub Run(ByVal part As System.Action)
        lastProgress = Now
        clock.Start()
        Try
            part()
        Finally
            clock.Stop()
            clock = Nothing
        End Try
        Assert.True(steps.Count = 0, "forms not shown: " & String.Join(", ", steps.Select(Function(s) s.Key.Name)) & "; seen: " & String.Join(", ", Seen))
    End Sub

    Private Sub FormHidden(ByVal sender As Object, ByVal e As EventArgs)
        If Not CType(sender, Form).Visible Then
            RemoveHandler CType(sender, Form).VisibleChanged, AddressOf FormHidden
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
        ' The clock goes on while a step runs, so that a form or message box it opens is answered
        ' too.
        If top IsNot Nothing AndAlso top IsNot lastAnswered AndAlso (top.GetType() Is steps.Peek().Key Or
                top.GetType().Name = "MessageBoxForm" And steps.Peek().Key Is GetType(MessageBox) Or
                top.GetType().Name = "DialogForm" And steps.Peek().Key Is GetType(FileDialog)) Then
            Seen.Add(top.GetType().Name)
            Dim answer As System.Action(Of Form) = steps.Dequeue().Value
            lastAnswered = top
            lastProgress = Now
            AddHandler top.VisibleChanged, AddressOf FormHidden
            ' A new clock, since a timer does not tick again while its own handler runs.
            Dim running As Timer = clock
            clock = New Timer With {.Interval = running.Interval}
            clock.Start()
            running.Stop()
            answer(top)
        ElseIf (Now - lastProgress).TotalSeconds > 120 Then
            ' A form that no step answers is closed after two minutes, so the test fails instead
            ' of waiting for ever.
            For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                If f.Visible Then
                    Seen.Add("closed " & f.GetType().Name)
                    f.Close()
                End If
            Next
            lastProgress = Now
        End If
    End Sub
End Class
