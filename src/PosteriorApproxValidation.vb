''' <summary>
''' Edits the settings for checking the posterior approximation and keeps them on Main.Problem: the
''' number of preposterior samples, the rows and columns of the plot page, the output file and the
''' plot output file. On first load the fields are filled from Main.Problem. Ok_Click writes them
''' back only after ValidatedParms accepts every entry, then returns OK. Changing any count field
''' shows the SaveAsDefault box, whose checked state is saved on OK. The plot file is picked through
''' a save dialog that checks the folder can be written to and that the extension is allowed.
''' </summary>
Public Class PosteriorApproxValidation
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' While True, the next Load refills the fields from Main.Problem. After that the form keeps
    ''' whatever the user typed. The field is public, so it can be set from outside the form.
    ''' </summary>
    Public FirstLoad As Boolean = True
    Private formFlag As New Flag
    Private Sub SavePlot2_LinkClicked(ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SavePlot2.LinkClicked

        SaveFileDialog1.Filter = "Output plots file (*.pdf, *.eps, *.ps)|*.pdf;*.eps;*.ps"
        SaveFileDialog1.Title = "Save output plots to file..."
        ' A default name is suggested only when the dialog has none yet, so an earlier choice is
        ' kept. For example, "run.html" becomes "run-PosteriorApproxValidation.pdf". Text with no
        ' ".htm" or ".html" passes through the replace unchanged.
        If Len(SaveFileDialog1.FileName) = 0 Then
            SaveFileDialog1.FileName = _
            System.Text.RegularExpressions.Regex.Replace(OutputFile.Text, "(.*)\.html?", _
            "$1-PosteriorApproxValidation.pdf")
        End If
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim FolderPath As String = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
            ' If the folder cannot be written to, PlotOutputFile keeps its old value and only the
            ' error box appears.
            If Main.IsWritableDirectory(FolderPath) Then
                ' The extension is lowered before comparing, so ".PDF" is accepted like ".pdf".
                Dim ext As String = System.IO.Path.GetExtension(SaveFileDialog1.FileName).ToLower
                If ext <> ".pdf" And ext <> ".eps" And ext <> ".ps" Then
                    Dim msg As String = _
                    "Output file extension must be either .pdf, .eps or .ps"
                    MsgBox(msg, MsgBoxStyle.OkOnly, "Invalid output file type")
                Else
                    PlotOutputFile.Text = SaveFileDialog1.FileName
                    SavePlot2.Visible = True
                End If
            Else
                Dim msg As String = _
                "Cannot write output files to folder " & FolderPath
                MsgBox(msg, MsgBoxStyle.Critical, "Writing not allowed")
            End If
        End If
    End Sub

    Private Sub OutputFile_LinkClicked(ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles OutputFile.LinkClicked
        OpenDocument(OutputFile.Text)

    End Sub

    Private Sub PosteriorApproxValidation_Load(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles MyBase.Load
        If FirstLoad Then
            FirstLoad = False
            OutputFile.Text = Main.Problem.OutputFile
            NCols.Text = Main.Problem.PosteriorApproxMFCol
            NRows.Text = Main.Problem.PosteriorApproxMFRow
            PreposteriorSize.Text = Main.Problem.PosteriorApproxXSize
            ' Setting the three count boxes above raises TextChanged, which shows SaveAsDefault.
            ' Hiding it here, after those assignments, keeps it out of view until the user edits a
            ' count.
            SaveAsDefault.Visible = False
        End If
    End Sub

    Private Sub ViewInstructions_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ViewInstructions.Click
        OpenDocument(Main.InstructionsManual)
    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles Ok.Click

        If ValidatedParms() Then
            Main.Problem.PosteriorApproxMFCol = NCols.Text
            Main.Problem.PosteriorApproxMFRow = NRows.Text
            Main.Problem.PosteriorApproxXSize = PreposteriorSize.Text
            Main.Problem.OutputFile = OutputFile.Text
            Main.Problem.PlotOutputFile = PlotOutputFile.Text
            Main.Problem.SaveSettingsAsDefault = SaveAsDefault.Checked
            ' Setting DialogResult closes a form shown with ShowDialog. If validation fails,
            ' nothing is stored and the form stays open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: output file, plot file, sample count, then rows and columns.
    ''' Each step runs only while valid is still True, so only the first failure is reported.
    ''' </summary>
    Private Function ValidatedParms() As Boolean

        'Check validity of entries
        Dim valid As Boolean = True
        Dim errmsg As String = String.Empty
        Dim forbiddenCharacter As Boolean = False

        If valid And OutputFile.Text.Length = 0 Then
            valid = False
            errmsg = Main.Pkg.name & " Output File was not selected." & vbNewLine & _
            "Browse to " & Main.Pkg.name & " Output File either through top menu" & vbNewLine & _
            "or by clicking the appropriate link in the upper half of the form."
        End If

        If valid And PlotOutputFile.Text.Length = 0 Then
            valid = False
            errmsg = _
            "Plot Output File was not selected." & vbNewLine & _
            "Browse to Plot Output File by clicking the appropriate link in the lower part of the form."
        End If

        Dim count As Integer
        If valid Then
            'check number of values sampled in validation of posterior approx
            If IsNumeric(PreposteriorSize.Text) Then
                'ensure no decimal separators used
                If Main.ForbiddenDecimalCharacter(PreposteriorSize.Text, "") Then
                    valid = False
                    forbiddenCharacter = True
                ElseIf Me.IsIntegerStr(PreposteriorSize.Text) Then
                    count = CInt(PreposteriorSize.Text)
                    ' Zero and negative counts fail, so "0" and "-3" are both rejected.
                    If count <= 0 Then
                        valid = False
                    End If
                Else
                    valid = False
                End If
            Else
                valid = False
            End If
            ' Every failure in this block, whatever its cause, ends with this one message.
            If valid = False Then
                errmsg = "Number of values sampled from preposterior must be a positive integer."
            End If
        End If

        If valid Then
            'check number of columns and rows to use for display of posterior approx validation plots
            If IsNumeric(NRows.Text) And IsNumeric(NCols.Text) Then
                'ensure no decimal separators used
                If Main.ForbiddenDecimalCharacter(NRows.Text, "") Or _
                Main.ForbiddenDecimalCharacter(NCols.Text, "") Then
                    valid = False
                    forbiddenCharacter = True
                ElseIf Me.IsIntegerStr(NRows.Text) And Me.IsIntegerStr(NCols.Text) Then
                    ' Rows and columns are each checked on their own. For example, rows "2" with
                    ' columns "0" is still invalid.
                    count = CInt(NRows.Text)
                    If count <= 0 Then
                        valid = False
                    End If
                    count = CInt(NCols.Text)
                    If count <= 0 Then
                        valid = False
                    End If
                Else
                    valid = False
                End If
            Else
                valid = False
            End If
            ' Reaching this block requires valid to have been True, so errmsg is still empty here
            ' and any failure gets this message.
            If Not valid And errmsg.Length = 0 Then
                errmsg = "Number of rows and columns on plots page must be positive integers."
            End If
        End If

        If Not valid Then
            ' One popup shows the first failure. The flag tells PopUpErrorMsg whether a decimal
            ' separator caused it.
            Main.PopUpErrorMsg(forbiddenCharacter, errmsg, "Invalid entry", False)
        End If

        ValidatedParms = valid
    End Function
    ''' <summary>
    ''' IsNumeric runs first so that CDbl never sees non-numeric text. For example, "2e1" gives 20
    ''' Mod 1 = 0 and counts as an integer, while "2.5" gives 0.5 and does not, nor does a number
    ''' past the Integer range, which CInt could not convert.
    ''' </summary>
    Function IsIntegerStr(ByVal xtxt As String) As Boolean
        Dim xinteger As Boolean = False
        If IsNumeric(xtxt) Then
            xinteger = CDbl(xtxt) Mod 1 = 0 And Math.Abs(CDbl(xtxt)) <= Integer.MaxValue
        End If

        IsIntegerStr = xinteger
    End Function
    Private Sub PreposteriorSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles NCols.SelectedIndexChanged, NRows.SelectedIndexChanged, NRows.TextChanged, _
     NCols.TextChanged, PreposteriorSize.TextChanged
        ' One handler covers both typing and list selection in the row and column boxes, plus
        ' edits to the sample size, so any change reveals SaveAsDefault.
        SaveAsDefault.Visible = True
    End Sub
End Class
