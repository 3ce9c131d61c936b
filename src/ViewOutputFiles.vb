''' <summary>
''' Shows where the program's output was written. On load, it picks one panel: the error panel if a
''' resume error message is set, otherwise the panel for the chosen program option. It fills that
''' panel's labels and link labels with the package name and file paths. It then places the panel,
''' an optional notice panel and the Exit button, and sizes the window around them. Each file link
''' passes its own text to OpenDocument, so the link text is also the path opened. Exit ends the
''' application.
''' </summary>
Public Class ViewOutputFiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only in the Load handler, so it must be set before the form is shown for the notice to
    ''' appear.
    ''' </summary>
    Public ShowTrap060Msg As Boolean

    Private Sub ViewOutputFiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim panelToDisplay As Panel
        Dim ULCY As Integer = 48
        Dim ULCX As Integer = 48
        mainlbl.Text = Pkg.name & " output file was saved to file"
        Label5.Text = Pkg.name & " output file was saved to file"
        ' These defaults stay only until a branch below writes the real output path into its
        ' panel's link.
        SSizeSearchPMSSOutputFile.Text = Pkg.name & " output file"
        MySSizesPMSSOutputFile.Text = Pkg.name & " output file"
        HtmlOutputFile.Text = Pkg.name & " output file"
        ' A non-empty resume error message takes priority over whichever option the user selected.
        If ResumeErrorMsg.Length > 0 Then
            panelToDisplay = panelErrorMsg
            ErrorMsg.Text = ResumeErrorMsg

        ElseIf userSelection = PgmOption.ValidatePosteriorApproximation Then
            panelToDisplay = panelPosteriorApproxValidation
            Label1.Text = "Validation of the Normal Approximation to the posterior distribution for " & theMonitoredParm()
            HtmlOutputFile.Text = Problem.OutputFile
            PlotOutputFile.Text = Problem.PlotOutputFile

        ElseIf userSelection = PgmOption.MySSizes Then
            panelToDisplay = panelMySSizes
            MySSizesPMSSOutputFile.Text = Problem.OutputFile
        ElseIf userSelection = PgmOption.SSizeDetermination Then
            panelToDisplay = panelSSizeSearch
            SSizeSearchPMSSOutputFile.Text = Problem.OutputFile
        End If
        panelToDisplay.Visible = True
        ' The chosen panel's top-left corner sits 48 pixels in from the form's top-left.
        panelToDisplay.Location = New System.Drawing.Point(ULCX, ULCY)

        ' The Exit button goes one ULCY gap below the panel. For a 208-high panel, y = 2*48 + 208
        ' = 304.
        Ok.Location = New System.Drawing.Point(ULCX, 2 * ULCY + panelToDisplay.Height)

        If ShowTrap060Msg Then

            panelTrap060.Visible = True
            ' The notice takes the Exit button's place, and the button moves half a ULCY gap
            ' below it. The notice's height and that gap are added to the form height below.
            panelTrap060.Location = New System.Drawing.Point(Ok.Location.X, Ok.Location.Y)
            Ok.Location = New System.Drawing.Point(ULCX, Ok.Location.Y + panelTrap060.Height + ULCY / 2)

            lblThisPkg.Text = Pkg.name
        End If

        ' Height = 3.5*48 + panel height + Exit button height, plus the notice's height and 24 when
        ' it is shown. For panelMySSizes (816x208) with the 56-high button and no notice: 912 wide,
        ' 168+208+56 = 432 high.
        Me.Size = New System.Drawing.Size(2 * ULCX + panelToDisplay.Width, 3.5 * ULCY + panelToDisplay.Height + Ok.Height + IIf(ShowTrap060Msg, 1, 0) * (panelTrap060.Height + ULCY / 2))
        ' Minimizing happens only after the size is set, so restoring the window shows the
        ' computed layout.
        If Problem.MinPromptWhenDone Then Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' End stops the whole process at once, not just this form.
    ''' </summary>
    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        End

    End Sub

    Private Sub HtmlOutputFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HtmlOutputFile.LinkClicked
        ' The link text was set to a file path during Load, so that path is what gets opened.
        OpenDocument(HtmlOutputFile.Text)
    End Sub

    Private Sub PlotOutputFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles PlotOutputFile.LinkClicked
        OpenDocument(PlotOutputFile.Text)
    End Sub

    Private Sub MySSizesPMSSOutputFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles MySSizesPMSSOutputFile.LinkClicked
        OpenDocument(MySSizesPMSSOutputFile.Text)
    End Sub

    Private Sub scatterplot_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles scatterplotMySSizes.LinkClicked
        OpenDocument(scatterplotMySSizes.Text)
    End Sub

    Private Sub OutcomeHist_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles OutcomeHist.LinkClicked
        OpenDocument(OutcomeHist.Text)
    End Sub

    Private Sub OutcomeHistMySSizes_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles OutcomeHistMySSizes.LinkClicked
        OpenDocument(OutcomeHistMySSizes.Text)
    End Sub

    Private Sub ScatterPlotSSizeSearch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ScatterPlotSSizeSearch.LinkClicked
        OpenDocument(ScatterPlotSSizeSearch.Text)
    End Sub

    Private Sub SSizeSearchPMSSOutputFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SSizeSearchPMSSOutputFile.LinkClicked
        OpenDocument(SSizeSearchPMSSOutputFile.Text)
    End Sub


End Class
