''' <summary>
''' Dialog whose OK button ends the whole application through End; its link label passes a fixed web
''' address to OpenDocument.
''' </summary>
Public Class DownloadWinBUGSImmortalityKey

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        End
    End Sub

    Private Sub Link2WinBUGSImmortalityKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link2WinBUGSImmortalityKey.LinkClicked
        OpenDocument("http://www.mrc-bsu.cam.ac.uk/bugs/winbugs/contents.shtml")
    End Sub
End Class
