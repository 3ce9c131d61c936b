''' <summary>
''' Tells the user that Main.MoreRecentVersion of the package exists, shows the package webpage, and
''' opens it or the changelog through OpenDocument. Ignore returns DialogResult.Ignore and Close
''' returns Abort.
''' </summary>
Public Class NewVersionAvailable

    Private Sub Ignore4TheMoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ignore4TheMoment.Click
        ' When the box is ticked, the version is first written before the dialog closes.
        If (Me.IgnoreThisVersion.Checked) Then
            ' Append mode adds the version as one new line and keeps the earlier lines in the
            ' file.
            FileOpen(1, Main.Outfile.DoNotAskMeAgain, OpenMode.Append)
            PrintLine(1, Main.MoreRecentVersion)
            FileClose(1)
        End If
        Me.DialogResult = DialogResult.Ignore
    End Sub

    Private Sub NewVersionAvailable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.lblVersion.Text = "Version " & Main.MoreRecentVersion & " of " & Main.Pkg.name
        Me.LJWebsite.Text = Main.Pkg.webpage
    End Sub

    Private Sub LJWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LJWebsite.LinkClicked
        OpenDocument(Main.Pkg.webpage)
    End Sub

    Private Sub Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = DialogResult.Abort
    End Sub

    Private Sub link2ChangeLog_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles link2ChangeLog.LinkClicked
        OpenDocument(Main.Pkg.ChangeLog)
    End Sub

End Class
