Imports System.IO

Partial Module Main

    ''' <summary>
    ''' Keeps the definitions of the problem being run in the libraries the forms offer again:
    ''' X distribution, design and analysis priors (matrices or odds-ratio intervals) and new R
    ''' code, in the layouts their readers expect. A definition without a label gets the date and
    ''' time.
    ''' </summary>
    Public Sub SaveLibraries()
        Dim stamp As String = Now.ToString("yyyy-MM-dd HH:mm")
        Dim names(Problem.nXVars - 1) As String
        For i As Integer = 0 To Problem.nXVars - 1
            names(i) = Problem.XVar(i).name
        Next
        If userSelection <> PgmOption.ValidatePosteriorApproximation Then
            If Problem.xIsMultivNormal Then
                With Problem
                    AppendMoments(Previous.XMoments, IIf(Len(.XMomentsLabel) > 0, .XMomentsLabel, stamp), .XMeans, _
                                  .XCovMatrixDefinedThroughCovariance, IIf(.XCovMatrixDefinedThroughCovariance, .XCov, .XPrec), names)
                End With
            End If
            AppendPrior(IIf(Problem.Linear, Previous.Design.linear, Previous.Design.logistic), Problem.DesignPrior, stamp, names)
            If Problem.MBL Then AppendPrior(IIf(Problem.Linear, Previous.Analysis.linear, Previous.Analysis.logistic), Problem.AnalysisPrior, stamp, names)
            If UserDefinedRCodeInThisPass And Not Problem.xIsMultivNormal Then
                FileOpen(1, MyPreviousRCode, OpenMode.Append)
                PrintLine(1, ">" & IIf(Len(Problem.RCodeLabel) > 0, Problem.RCodeLabel, stamp))
                PrintLine(1, Problem.MyRCode.Replace(vbCrLf, vbLf).TrimEnd(vbLf))
                FileClose(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the sample sizes offered by nvalues with those of the run, the first value of each
    ''' result (n = 0 aside, each once, at most max.nlen): one line after the header, separated by commas,
    ''' with no line end after them.
    ''' </summary>
    Public Sub SaveNValues(ByVal results As IEnumerable(Of String))
        Dim list As String = String.Empty
        For Each r As String In results
            Dim n As String = MySplit(r)(0)
            If n <> "0" And nTokens(list) < max.nlen And InStr(list & ",", "," & n & ",") = 0 Then list &= "," & n
        Next
        FileOpen(1, Previous.NValues, OpenMode.Output)
        PrintLine(1, "Sample sizes of the last run")
        Print(1, Mid(list, 2))
        FileClose(1)
    End Sub

    ''' <summary>
    ''' Appends a record: label, number of variables, means, IsCov, the upper triangle of the
    ''' matrix row by row, then one name per line; the file starts with a header line.
    ''' </summary>
    Private Sub AppendMoments(ByVal libfile As String, ByVal label As String, ByVal means() As Double, _
                              ByVal isCov As Boolean, ByVal m As MatrixStructure, ByVal names() As String)
        Dim scale As String = String.Empty
        For i As Integer = 0 To means.Length - 1
            For j As Integer = i To means.Length - 1
                scale &= " " & m.x(i, j)
            Next
        Next
        Dim isNew As Boolean = Not File.Exists(libfile)
        FileOpen(1, libfile, OpenMode.Append)
        If isNew Then PrintLine(1, Pkg.name & " library")
        PrintLine(1, label)
        PrintLine(1, names.Length)
        PrintLine(1, String.Join(" ", means))
        PrintLine(1, isCov)
        PrintLine(1, scale.Trim)
        For Each name As String In names
            PrintLine(1, name)
        Next
        FileClose(1)
    End Sub

    ''' <summary>
    ''' A prior given through its matrix goes to libfile; one given through odds-ratio intervals to
    ''' Previous.LogitIntervals: label, number of variables, "Intercept lower upper", then
    ''' "name lower upper" per variable (names without spaces only).
    ''' </summary>
    Private Sub AppendPrior(ByVal libfile As String, ByVal dp As RegressionParmsPriorStructure, ByVal stamp As String, ByVal names() As String)
        If Problem.Linear Or Not dp.LogisticBetaPriorDefinedThroughInterval Then
            AppendMoments(libfile, IIf(Len(dp.label) > 0, dp.label, stamp), dp.PriorMean, dp.PriorPrecisionCovarianceMatrixDefinedThroughCovariance, _
                          IIf(dp.PriorPrecisionCovarianceMatrixDefinedThroughCovariance, dp.PriorCovarianceMatrix, dp.PriorPrecisionMatrix), names)
            Exit Sub
        End If
        For Each name As String In names
            If name.Contains(" ") Then Exit Sub
        Next
        Dim isNew As Boolean = Not File.Exists(Previous.LogitIntervals)
        FileOpen(1, Previous.LogitIntervals, OpenMode.Append)
        If isNew Then PrintLine(1, Pkg.name & " library")
        PrintLine(1, IIf(Len(dp.LogisticBetaPriorIntervalLabel) > 0, dp.LogisticBetaPriorIntervalLabel, stamp))
        PrintLine(1, names.Length)
        PrintLine(1, "Intercept " & dp.LogisticBeta0PriorInterval.LowerLimit.Trim & " " & dp.LogisticBeta0PriorInterval.UpperLimit.Trim)
        For i As Integer = 0 To names.Length - 1
            PrintLine(1, names(i) & " " & dp.LogisticBetaPriorInterval(i).LowerLimit.Trim & " " & dp.LogisticBetaPriorInterval(i).UpperLimit.Trim)
        Next
        FileClose(1)
    End Sub

End Module
