''' <summary>
''' Error dialog whose log file and main output links pass their displayed text to OpenDocument.
''' Callers must set FromScript and script before the form loads, because the Load handler reads
''' them to show or hide the script note. Its OK button ends the whole application through End.
''' </summary>
Public Class ErrorMsg
    Public FromScript As Boolean
    Public script As String

    Private Sub logfile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles logfile.LinkClicked
        OpenDocument(logfile.Text)
    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        End
    End Sub

    Private Sub MainOutputFile_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles MainOutputFile.LinkClicked
        OpenDocument(MainOutputFile.Text)
    End Sub

    Private Sub ErrorMsg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblFromScript.Visible = FromScript
        If FromScript Then lblFromScript.Text = "(launched from script " & script & ")"

    End Sub
End Class
