''' <summary>
''' Lets the user edit a piece of R code and its label, then hands both to Problem when OK is
''' pressed. On first load it reads earlier snippets from the MyPreviousRCode file into
''' PreviousRCode and the list box. A line starting with "&gt;" begins a new labelled snippet, and
''' the lines after it form that snippet's code. When a problem is being revisited, the code stored
''' in File2Resume is loaded into the editor. Any change to the editor text sets
''' UserDefinedRCodeInThisPass, which DisplayPreviousRCode clears after its own loading.
''' </summary>
Public Class MyGenRCode
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set False after the first Load, so a later Load neither re-reads the files nor adds
    ''' duplicate list items.
    ''' </summary>
    Public FirstLoad As Boolean = True
    ''' <summary>
    ''' Starts with 11 slots (indices 0 to 10) and grows as more labels are read.
    ''' </summary>
    Private PreviousRCode(10) As RCodeStructure

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Problem.MyRCode = RCode.Text
        Problem.RCodeLabel = lblRCode.Text
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub MyGenRCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index of the most recent label read; -1 means no label has been seen yet.
        Dim i As Integer = -1
        If FirstLoad Then
            lblDoNotIncludeIntercept.Visible = Problem.ModelWithIntercept
            If IO.File.Exists(MyPreviousRCode) Then
                'load MyPreviousRCode file into PreviousRCode array
                MyPreviousRCodeListBox.Visible = True
                FileOpen(1, MyPreviousRCode, OpenMode.Input)
                Do While Not EOF(1)
                    Dim line As String = LineInput(1)
                    Dim s As String
                    If line.Length > 0 Then s = line.Substring(0, 1) Else s = String.Empty
                    If s = ">" Then
                        i += 1
                        ' For example, the 12th label gives i = 11 > 10, so the array becomes 0 to
                        ' 20 and keeps its entries.
                        If i > UBound(PreviousRCode) Then ReDim Preserve PreviousRCode(UBound(PreviousRCode) + 10)
                        PreviousRCode(i).lbl = line.Substring(1)
                        PreviousRCode(i).code = String.Empty
                        ' List items are added in the same order as array entries, so a list index
                        ' maps directly to PreviousRCode.
                        MyPreviousRCodeListBox.Items.Add(PreviousRCode(i).lbl)
                    ElseIf i >= 0 Then 'lines before the first label cannot be added to any code
                        ' The line break goes only between lines, so the code has no leading blank
                        ' line.
                        If PreviousRCode(i).code.Length > 0 Then PreviousRCode(i).code += vbCrLf
                        PreviousRCode(i).code += line
                    End If
                Loop
                FileClose(1)
            End If

            If RevisitingProblem Then 'read user-defined R code from File2Resume
                lblRCode.Text = Problem.RCodeLabel
                DisplayPreviousRCode()
            End If
            FirstLoad = False
        End If
    End Sub

    Private Sub DisplayPreviousRCode()
        Dim re(1) As String
        re(0) = "<!-- " + Pkg.name + " /userRCode"
        re(1) = "-->"

        FileOpen(1, File2Resume, OpenMode.Input)
        Do While Not EOF(1)
            Dim line As String = LineInput(1)
            ' The marker text is used as a regular expression, so any pattern characters in
            ' Pkg.name are read as a pattern.
            Dim m As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(line, re(0))
            If m.Success Then
                ' The line right after the opening marker is skipped and never added to the
                ' editor.
                LineInput(1)
                Do While Not EOF(1)
                    line = LineInput(1)
                    m = System.Text.RegularExpressions.Regex.Match(line, re(0))
                    ' Collection stops at the next line that matches the same marker.
                    If m.Success Then
                        Exit Do
                    Else
                        If RCode.TextLength > 0 Then RCode.Text += vbCrLf
                        RCode.Text += line
                    End If
                Loop
                ' Setting RCode.Text raises TextChanged, which sets the flag, so it is reset here
                ' so that loaded code does not count as edited.
                UserDefinedRCodeInThisPass = False
            End If
        Loop
        FileClose(1)
    End Sub

    Private Sub MyPreviousRCodeListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyPreviousRCodeListBox.SelectedIndexChanged
        RCode.Text = PreviousRCode(MyPreviousRCodeListBox.SelectedIndex).code
        lblRCode.Text = MyPreviousRCodeListBox.SelectedItem
    End Sub

    Private Sub ViewInstructions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewInstructions.Click
        'open the instructions pdf file
        OpenDocument(InstructionsManual)
    End Sub

    Private Sub mnuLoadRCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLoadRCode.Click
        'load R Code from a txt file
        Dim RFunction As String = String.Empty
        OpenFileDialog1.Filter = "R Code file (*.R, *.txt)|*.R;*.txt"
        ' If no file was chosen, the editor keeps its code.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input)
            Do While Not EOF(1)
                ' Every line gets a CRLF, so the loaded text ends with a line break.
                RFunction += (LineInput(1) + vbCrLf)
            Loop
            FileClose(1)
            RCode.Text = RFunction
        End If
    End Sub

    Private Sub mnuSaveRCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSaveRCode.Click
        'write the RCode to file
        SaveFileDialog1.Filter = "R Code file (*.R, *.txt)|*.R;*.txt"
        SaveFileDialog1.Title = "Save R Code to file..."
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
            Print(1, RCode.Text)
            FileClose(1)
        End If
    End Sub

    Private Sub RCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RCode.TextChanged
        ' Fires for programmatic changes too, such as loading from a file or picking a list entry.
        UserDefinedRCodeInThisPass = True
    End Sub
End Class
