' Collects the list of sample sizes n that the rest of the program will use and writes it back to
' Problem when Ok is clicked. On first load, nbox offers values read from the Previous.NValues
' file or a fixed set of defaults, and any earlier list is restored from Problem.NList. Single
' values come in through NValidate, which appends them to GivenN and re-sorts it, and UpdateNList
' then redraws the visible list and the drop list. The sequence panel generates several values
' from any three of From, To, By and Len, feeding each value through NValidate in turn.
Option Explicit On 
Public Class nvalues

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the accepted sample sizes, kept sorted, in slots 0 to nGivenN; it is sized to max.nlen
    ''' on first load.
    ''' </summary>
    Private GivenN() As Integer
    ''' <summary>
    ''' Lets the setup in nvalues_Load run only the first time the form loads, so that later
    ''' showings keep the list already built.
    ''' </summary>
    Private FirstLoad As Boolean = True
    ''' <summary>
    ''' Index of the last used slot in GivenN, so it is the count minus one and -1 when the list is
    ''' empty; with three values it is 2.
    ''' </summary>
    Public nGivenN As Integer = -1

    Private Sub nbox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbox.TextChanged
        ' Typed text is only committed when acceptnewnvalue is clicked, and NValidate hides that
        ' button again.
        acceptnewnvalue.Visible = True
    End Sub

    Private Sub nbox_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nbox.SelectedValueChanged
        ' Picking an item from the list commits it straight away, with no need to click accept.
        Call NValidate()
    End Sub

    Private Sub nvalues_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim n As Double
        Dim N1 As Integer = -1
        Dim i As Integer
        ' Holds the values read from Previous.NValues; N1 ends as the index of the last value
        ' read, or -1 if nothing follows the header.
        Dim MyN(max.nlen) As Integer
        Dim m As String
        Dim NL() As String
        Dim RFlag As New Flag

        If ReviewingParms Then
            Ok.Text = "Back to problem description reviewal >>"
        End If

        If FirstLoad Then
            FirstLoad = False
            ReDim GivenN(max.nlen)
            'set look up table for sample sizes sequence entry fields
            tb(0) = tbFrom
            tb(1) = tbTo
            tb(2) = tbBy
            tb(3) = tbLen
            ' Starts with the full capacity, and is reduced below once an earlier list is
            ' restored.
            NAvailableSSizes = max.nlen
            ' Places the note panel over Panel1, so that the two can be swapped by toggling their
            ' visibility.
            panelNote.Location = New Point(Panel1.Location.X, Panel1.Location.Y)

            'check for the Previous.NValues file. This will contain results from the
            'last run of the sample size estimation or validation of the posterior 
            'approximation and will be used if the file exists.  
            If System.IO.File.Exists(Previous.NValues) Then
                FileOpen(1, Previous.NValues, OpenMode.Input)
                ' Skip header line in input; do not care about delimiters
                LineInput(1)
                Do While (Not EOF(1))
                    N1 += 1
                    ' Each call reads one number, which is then truncated to Integer and stored at
                    ' the next MyN slot.
                    Input(1, n) '  Input returns a single number
                    MyN(N1) = CInt(n)
                Loop
                FileClose(1)

                'order n values from smallest to largest
                Call MySort(MyN, N1, False)

                'now set nbox values for last run available
                For i = 0 To N1
                    nbox.Items.Add(MyN(i))
                Next i

            Else

                'if the NValues file is not found, set nbox to a few reference values
                nbox.Items.Add(50)
                nbox.Items.Add(100)
                nbox.Items.Add(250)
                nbox.Items.Add(500)
                nbox.Items.Add(1000)
                nbox.Items.Add(2000)
                nbox.Items.Add(5000)

            End If
            'end editing of nbox

            'list sample sizes already entered
            If (RevisitingProblem Or Len(Problem.NList)) Then
                nlist.Text = MySeparatedList(Problem.NList)
                ' Problem.NList holds values separated by spaces, so five tokens give nGivenN = 4.
                nGivenN = nTokens(Problem.NList) - 1
                ReDim NL(nGivenN - 1)
                NL = Split(Problem.NList.Trim, " ")
                For i = 0 To nGivenN
                    GivenN(i) = NL(i)
                Next

                nvalues2drop.Items.Clear()
                Call MySort(GivenN, nGivenN, False)
                For i = 0 To nGivenN
                    nvalues2drop.Items.Add(GivenN(i).ToString)
                Next i
                drop.Visible = True
                ' Each restored value uses up one slot; with four values, nGivenN is 3 and
                ' max.nlen - 4 slots remain.
                NAvailableSSizes = max.nlen - nGivenN - 1
                If NAvailableSSizes = 0 Then reachedmaxnn.Visible = True : nboxlbl.Visible = False : nbox.Visible = False

            End If

            If userSelection = PgmOption.ValidatePosteriorApproximation Then
                Label1.Text = "Series of sample sizes for which the Normal Approximation is to be validated:"
                panelNote.Visible = True
                Panel1.Visible = False
                ' When the previous option was MySSizes, the note is shown first and the
                ' sample-size panels stay hidden until noteButton is clicked.
                ViewNote.Visible = Not previousUserSelection = PgmOption.MySSizes
                Ok.Visible = False
                panelSeq.Visible = False

                If previousUserSelection = PgmOption.MySSizes Then
                    m = "The Normal Approximation to the posterior distribution for " & theMonitoredParm() & " will be validated "
                    m &= "for each sample size used in original outcome computations, unless you modify the sample sizes list presented next."
                    noteButton.Text = "Close note [view/modify sample sizes list]"

                ElseIf InStr(Problem.OptSSize, ">") Then
                    m = "No sample size smaller than " & Replace(Problem.OptSSize, ">", "") & " met the criterion for this problem."
                    m &= vbCrLf & "You can still validate the Normal Approximation to the posterior distribution for " & theMonitoredParm()
                    m &= " for a series of sample sizes of your choice."
                ElseIf IsNumeric(Problem.OptSSize) Then
                    n = CInt(Problem.OptSSize)
                    If n = 0 Then
                        m = "Prior knowledge was found to be sufficient to meet the criterion."
                        m &= vbCrLf & "You can still select sample sizes > 0 for which to validate the Normal Approximation"
                        m &= " to the posterior distribution for " & theMonitoredParm() & ", shall you nonetheless plan to do some sampling."
                    Else
                        ' A nonzero optimal size is put into the list in advance, so that the user
                        ' only needs to add further sizes.
                        Call NValidate(Problem.OptSSize)
                        m = "Sample size n = " & Problem.OptSSize & " was found to be optimal for this problem."
                        m &= "You can add more sample sizes to the list of sample sizes for which to validate the Normal Approximation"
                        m &= " to the posterior distribution for " & theMonitoredParm() & "."
                    End If
                Else
                    If Problem.OptSSizeRangeMidpoint > 0 Then
                        ' When OptSSize is not numeric, the midpoint of the optimal range is put
                        ' into the list in advance if it is positive.
                        Call NValidate(Problem.OptSSizeRangeMidpoint)
                        m = "Sample size n = " & Problem.OptSSizeRangeMidpoint & " is in the middle of the interval for optimal sample size for this problem."
                        m &= "You can add more sample sizes to the list of sample sizes for which to validate the Normal Approximation"
                        m &= " to the posterior distribution for " & theMonitoredParm() & "."
                    Else
                        m = "Optimal sample size for this problem was not found."
                        m &= vbCrLf & "You can still validate the Normal Approximation to the posterior distribution for " & theMonitoredParm()
                        m &= " for a series of sample sizes of your choice."
                    End If
                End If

                OptSSizeNote.Text = m
            End If

            panelSeq.SendToBack()
            lblMaxLen.Text = "Max: " & NAvailableSSizes

        Else
            ' On later loads only the drop controls are refreshed, since they depend on whether
            ' any value is still in the list.
            drop.Visible = nGivenN >= 0
        End If

    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click

        ' An empty list is refused, and the form stays open.
        If nGivenN < 0 Then
            MsgBox("Warning: no value was entered for n", MsgBoxStyle.Exclamation, "Ooops")
            Exit Sub
        End If

        Problem.NList = NoSep(nlist.Text)
        Problem.nGivenN = nGivenN
        ' Setting DialogResult on a modal form closes it and returns OK to the code that showed
        ' it.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub acceptnewnvalue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles acceptnewnvalue.Click
        Call NValidate()
    End Sub

    Private Sub ndrop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ndrop.Click
        If nvalues2drop.SelectedIndex < 0 Then
            Exit Sub
        End If

        Call DropN(GivenN, CInt(nvalues2drop.SelectedItem))

        Call UpdateNList()
        nboxlbl.Visible = True
        nbox.Visible = True
        reachedmaxnn.Visible = False
    End Sub

    ''' <summary>
    ''' Removes the first element equal to n2drop by shifting every later element down one slot,
    ''' which keeps GivenN sorted; the list then has one entry fewer.
    ''' </summary>
    Private Sub DropN(ByRef n As Array, ByVal n2drop As Integer)
        Dim i As Integer
        Dim j As Integer

        For i = 0 To nGivenN
            If n(i) = n2drop Then
                For j = i To nGivenN - 1
                    n(j) = n(j + 1)
                Next j
                Exit For
            End If
        Next i
        nGivenN -= 1
        If nGivenN < 0 Then
            drop.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Adds one sample size given as a string, or taken from nbox.Text when none is passed. Values
    ''' with a forbidden decimal character, values that are not integers and values that are not
    ''' numbers are each rejected with their own message. A value already in the list is added
    ''' again. The caller has to check capacity first, because GivenN is written at nGivenN + 1
    ''' without any bound check here.
    ''' </summary>
    Private Sub NValidate(Optional ByVal ssize As String = "")
        If Len(ssize) = 0 Then ssize = nbox.Text
        If IsNumeric(ssize) Then
            If ForbiddenDecimalCharacter(ssize, "") Then
                MsgBox(AnyCommaInNumericEntryMsg, MsgBoxStyle.Exclamation, "Ambiguous values")
            ElseIf IsIntegerStr(ssize) Then
                nGivenN += 1
                GivenN(nGivenN) = CInt(ssize)
                Call MySort(GivenN, nGivenN, False)
                Call UpdateNList()
                ' The list is full at max.nlen entries, so the controls for entering more values
                ' are hidden.
                If nGivenN = max.nlen - 1 Then
                    reachedmaxnn.Visible = True
                    nboxlbl.Visible = False
                    nbox.Visible = False
                End If
                ' The list has just gone from empty to one entry, so the drop controls are shown.
                If nGivenN = 0 Then
                    drop.Visible = True
                End If
            Else
                MsgBox("Only integer values can be entered for n.", MsgBoxStyle.Critical, "Invalid value")
            End If
        Else
            MsgBox("Not a number!", MsgBoxStyle.Critical, "Invalid value")
        End If
        acceptnewnvalue.Visible = False
    End Sub

    '%UpdateNList update list of previously entered values for sample size
    Private Sub UpdateNList()
        Dim i As Integer
        nvalues2drop.Items.Clear()
        If nGivenN < 0 Then
            nlist.Text = System.String.Empty
        Else
            nlist.Text = GivenN(0)
            nvalues2drop.Items.Add(GivenN(0).ToString)
            For i = 1 To nGivenN
                nlist.Text = nlist.Text & ValuesSeparator & " " & GivenN(i)
                nvalues2drop.Items.Add(GivenN(i).ToString)
            Next i
        End If
        NAvailableSSizes = max.nlen - nGivenN - 1
        lblMaxLen.Text = "Max: " & NAvailableSSizes
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        OpenDocument(InstructionsManual)
    End Sub

    Private Sub noteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles noteButton.Click
        panelNote.Visible = False
        Panel1.Visible = True
        Ok.Visible = True
        panelSeq.Visible = True
    End Sub

    Private Sub ViewNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewNote.Click
        panelNote.Visible = True
        Panel1.Visible = False
        panelSeq.Visible = False

    End Sub

    ''' <summary>
    ''' Checks whether the text is numeric with no fractional part: "12" and "12.0" give True, and
    ''' "12.5" gives False.
    ''' </summary>
    Public Function IsIntegerStr(ByVal xtxt As String) As Boolean
        IsIntegerStr = False
        If IsNumeric(xtxt) Then
            IsIntegerStr = (CDbl(xtxt) Mod 1) = 0
        End If
    End Function

    Private Sub lnk2PanelSeq_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnk2PanelSeq.LinkClicked
        If lnk2PanelSeq.Text = "Hide" Then
            lnk2PanelSeq.Text = "Add Sample Sizes Sequence"
            ' The sequence panel is shown or hidden by changing its z-order against the other
            ' panels, and its visibility is left unchanged.
            panelSeq.SendToBack()
        Else
            lnk2PanelSeq.Text = "Hide"
            panelSeq.BringToFront()
        End If

    End Sub

    Private Sub lnkClearAllEntries_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkClearAllEntries.LinkClicked
        Dim i As Integer
        For i = 0 To 3
            tb(i).Clear()
        Next i
    End Sub

    ''' <summary>
    ''' Lets the sequence boxes be handled by index: 0 is From, 1 is To, 2 is By and 3 is Len.
    ''' </summary>
    Private tb(3) As TextBox
    ''' <summary>
    ''' Index in tb of the box that is disabled because it will be computed from the other three, or
    ''' -1 when none is.
    ''' </summary>
    Private wLocked As Integer = -1
    Private NAvailableSSizes As Integer

    '%AnyTextBox_TextChanged application of btnOKSeq.enabled
    ' based on tbxn: if three are set, the remaining one is locked

    Private Sub AnyTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFrom.TextChanged, tbTo.TextChanged, tbBy.TextChanged, tbLen.TextChanged
        Dim i As Integer
        Dim nset As Integer = 0
        Dim newXn As Integer
        cbEquallySpaced.Enabled = tb(2).Text.Trim.Length = 0

        For i = 0 To 3
            If tb(i).Text.Trim.Length > 0 Then
                nset += 1
            Else
                newXn = i
            End If
        Next i
        If nset = 3 Then
            wLocked = newXn
            tb(wLocked).Enabled = False
        Else
            If wLocked >= 0 Then
                tb(wLocked).Enabled = True
                wLocked = -1
            End If
        End If
        ' Allows the sequence to be generated only when exactly three boxes are filled.
        btnOKSeq.Enabled = (nset = 3)
    End Sub

    Private Sub btnOKSeq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOKSeq.Click

        Dim inputOK As Boolean = True
        Dim msg As String = String.Empty
        Dim vfrom As Integer, vto As Integer, vlen As Integer
        Dim vby As Double, x As Double, ix As Integer
        Dim NN, NOK As Integer
        NOK = 0 : NN = 0


        ' Every box except the locked one is checked in order. After the first failure, inputOK
        ' stays False, so the later checks are skipped and msg keeps the first error.
        If inputOK And wLocked <> 0 Then
            If Me.IsIntegerStr(tb(0).Text) Then
                vfrom = CInt(tb(0).Text)
                inputOK = vfrom >= 0
            Else
                inputOK = False
            End If
            If Not inputOK Then
                msg = "From: must be a non-negative integer."
            End If
        End If

        If inputOK And wLocked <> 1 Then
            If IsIntegerStr(tb(1).Text) Then
                vto = CInt(tb(1).Text)
                inputOK = vto > 0
            Else
                inputOK = False
            End If
            If Not inputOK Then
                msg = "To: must be a positive integer."
            End If
        End If

        If inputOK And wLocked <> 2 Then
            If IsNumeric(tb(2).Text) Then
                vby = CDbl(tb(2).Text)
                inputOK = vby > 0
            Else
                inputOK = False
            End If
            If Not inputOK Then
                msg = "By: must be a positive number."
            End If
        End If

        If inputOK And wLocked <> 3 Then
            If IsIntegerStr(tb(3).Text) Then
                vlen = CInt(tb(3).Text)
                ' Len must fit in the free slots, so a sequence can never ask for more values than
                ' the list can hold.
                inputOK = vlen >= 2 And vlen <= NAvailableSSizes
                If Not inputOK Then
                    msg = "Len: must be an integer between 2 and  " & NAvailableSSizes & "."
                End If
            Else
                inputOK = False
                msg = "Len: must be an integer between 2 and  " & NAvailableSSizes & "."
            End If
        End If

        If inputOK Then
            Dim equallySpaced As Boolean = cbEquallySpaced.Enabled And cbEquallySpaced.Checked

            ' From is derived from To: with To = 100, By = 10 and Len = 5, x runs 60, 70, 80, 90,
            ' 100.
            If wLocked = 0 Then
                For x = vto - (vlen - 1) * vby To vto Step vby
                    NN += 1
                    ' Negative values are skipped, and so are values beyond capacity. NN counts
                    ' every value generated and NOK counts those passed on.
                    If x >= 0 And nGivenN < max.nlen - 1 Then
                        ' Math.Round rounds halves to even, so 12.5 becomes 12.
                        ix = Math.Round(x)
                        Me.NValidate(ix)
                        NOK += 1
                    End If
                Next

            ElseIf wLocked = 1 Then
                ' To is derived from From: with From = 10, By = 2.5 and Len = 3, x runs 10, 12.5,
                ' 15, which are added as 10, 12 and 15.
                For x = vfrom To vfrom + (vlen - 1) * vby Step vby
                    NN += 1
                    If x >= 0 And nGivenN < max.nlen - 1 Then
                        ix = Math.Round(x)
                        Me.NValidate(ix)
                        NOK += 1
                    End If
                Next

            ElseIf wLocked = 2 Then
                ' By is derived from From, To and Len. With equally spaced checked, the steps are
                ' equal on a log scale: From = 10, To = 1000 and Len = 3 give 10, 100, 1000.
                ' Unchecked, the steps are linear and give 10, 505, 1000.
                Dim logconv As Boolean = equallySpaced
                Dim flast As Double = vto
                Dim finit As Double = vfrom
                Dim iStep As Integer
                If logconv Then
                    finit = Math.Log(finit)
                    flast = Math.Log(flast)
                End If

                vby = (flast - finit) / (vlen - 1)
                For iStep = 1 To vlen
                    NN += 1
                    x = IIf(logconv, Math.Exp(finit), finit)
                    If x >= 0 And nGivenN < max.nlen - 1 Then
                        ix = Math.Round(x)
                        Me.NValidate(ix)
                        NOK += 1
                    End If
                    finit += vby
                Next iStep
            Else
                ' Len is derived from From, To and By: values run from From up to To, so From =
                ' 50, To = 120 and By = 25 give 50, 75, 100.
                For x = vfrom To vto Step vby
                    NN += 1
                    If x >= 0 And nGivenN < max.nlen - 1 Then
                        ix = Math.Round(x)
                        Me.NValidate(ix)
                        NOK += 1
                    End If

                Next
            End If

            ' Reports only when some generated values were left out because they were negative or
            ' beyond capacity.
            If NN > NOK Then
                msg = "Only " & NOK & " of the " & NN & " sample sizes defined in sequence were accepted."
                MsgBox(msg, MsgBoxStyle.Information, "Note")
            End If

        Else
            MsgBox(msg, MsgBoxStyle.Exclamation, "Ooops")
        End If

    End Sub

End Class
