Imports System.Text.RegularExpressions

''' <summary>
''' Dialog for choosing the R and WinBUGS executables, by a browse button or by dropping a file on
''' that button; OK is only accepted when both path boxes are filled.
''' </summary>
Public Class SettingPaths

    Public maxltmp As Integer


    Private Sub WinBugsBrowse_Click( _
     ByVal sender As System.Object, _
     ByVal e As System.EventArgs) _
 Handles WinBugsBrowse.Click
        ' The dialog's result is not checked, so the empty-FileName test below decides whether the
        ' text box is updated.
        OpenFileDialog2.Filter = "Executable files (*.exe)|*.exe"
        OpenFileDialog2.ShowDialog()
        If OpenFileDialog2.FileName <> String.Empty Then
            WinBugs.Text = OpenFileDialog2.FileName
        End If
    End Sub

    Private Sub RBrowse_Click( _
                ByVal sender As System.Object, _
                ByVal e As System.EventArgs) _
            Handles RBrowse.Click
        OpenFileDialog1.Filter = "Executable files (*.exe)|*.exe"
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName <> String.Empty Then
            R.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub Ok_Click( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
   Handles Ok.Click
        ' Both boxes must be non-empty; otherwise the message is shown and the form's DialogResult
        ' is left unchanged.
        If R.Text.Length = 0 Or WinBugs.Text.Length = 0 Then
            MsgBox("Both paths must be specified.")
        Else
            ' Setting DialogResult on a form shown modally closes it and hands OK back to the
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub


    Private Sub Browse_DragEnter( _
    ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DragEventArgs) _
   Handles RBrowse.DragEnter, WinBugsBrowse.DragEnter

        ' Only file drops get an effect; any other data keeps the default effect of None, so the
        ' drop is refused and the DragDrop handlers are not raised.
        If (e.Data.GetDataPresent(DataFormats.FileDrop)) Then

            e.Effect = DragDropEffects.All

        End If

    End Sub

    Private Sub RBrowse_DragDrop( _
    ByVal sender As System.Object, _
    ByVal e As System.Windows.Forms.DragEventArgs) _
   Handles RBrowse.DragDrop
        ' Paste the data into the Label.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String
            Dim droppedFile As String
            Dim extension As String

            ' Assign the files to an array.
            myFiles = e.Data.GetData(DataFormats.FileDrop)

            ' Only the first path is looked at when several files are dropped.
            droppedFile = myFiles(0)
            ' The extension is lower-cased so that ".LNK" is caught as well.
            extension = System.IO.Path.GetExtension(droppedFile).ToLower
            If extension = ".lnk" Then
                Dim message As String
                message = "Sorry, shortcuts are not allowed." & vbCrLf & vbCrLf & "Please drag-and-drop the relevant .exe file onto button or click it to browse to .exe file."
                MsgBox(message, MsgBoxStyle.Exclamation, "Shortcuts not allowed")
            ElseIf System.IO.Path.GetFileName(droppedFile).ToLower = "r.exe" Then
                R.Text = droppedFile


            End If
        End If
    End Sub

    Private Sub WinBUGSBrowse_DragDrop( _
        ByVal sender As System.Object, _
        ByVal e As System.Windows.Forms.DragEventArgs) _
       Handles WinBugsBrowse.DragDrop
        ' Paste the data into the Label.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String
            Dim droppedFile As String
            Dim extension As String

            ' Assign the files to an array.
            myFiles = e.Data.GetData(DataFormats.FileDrop)

            droppedFile = myFiles(0)
            extension = System.IO.Path.GetExtension(droppedFile).ToLower
            If extension = ".lnk" Then
                Dim message As String
                message = "Sorry, shortcuts are not allowed." & vbCrLf & vbCrLf & "Please drag-and-drop the relevant .exe file onto button or click it to browse to .exe file."
                MsgBox(message, MsgBoxStyle.Exclamation, "Shortcuts not allowed")
            Else
                Dim f As Regex
                Dim match As Match

                ' "winbugs" must appear in the last path segment, with only non-separator
                ' characters between it and a final ".exe". For example,
                ' "C:\WinBUGS14\WinBUGS14.exe" matches, but "C:\WinBUGS14\tool.exe" does not,
                ' because a backslash follows "WinBUGS14".
                f = New Regex("winbugs[^\\/]*\.exe$", RegexOptions.IgnoreCase)
                match = f.Match(droppedFile)
                ' A file that does not match is dropped without any message.
                If match.Success Then
                    WinBugs.Text = droppedFile
                End If



            End If
        End If
    End Sub

End Class
