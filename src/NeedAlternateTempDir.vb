' Lets the user choose an alternate temporary directory for the package and stores it in
' Main.AltTempDir.location. On load, placeholders in Label1 are filled with the package name and
' the length limit. Browse checks the chosen path's length and whether it is writable before
' storing it. Ok closes with OK only once a location has been set.
Imports System.Text.RegularExpressions
Public Class NeedAlternateTempDir
    Private Sub NeedAlternateTempDir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = Regex.Replace(Regex.Replace(Label1.Text, "_PKG_", Main.Pkg.name), "_NCHARS_", CStr(Main.AltTempDir.lmax))
    End Sub
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Browse.Click
        Dim dirpath As String
        Dim proceed As Boolean = False
        Me.FolderBrowserDialog1.ShowDialog()
        dirpath = Me.FolderBrowserDialog1.SelectedPath
        ' An empty SelectedPath, such as when the browser is cancelled, does nothing, so any
        ' earlier location is kept.
        If (dirpath.Length > 0) Then
            ' The limit is strict: with lmax 40, a 39-character path passes and a 40-character
            ' path is rejected.
            If (dirpath.Length < Main.AltTempDir.lmax) Then proceed = True
            If proceed Then
                If (Main.IsWritableDirectory(dirpath)) Then
                    Main.AltTempDir.location = dirpath
                    lblAltTempDir.Text = dirpath
                Else
                    MsgBox("Selected directory (" & dirpath & ") is not writable.", MsgBoxStyle.Critical, Main.Pkg.name & " temporary files")
                End If
            Else
                MsgBox("Selected directory path (" & dirpath & ") is " & dirpath.Length & " characters long, which exceeds allowed length.", , Main.Pkg.name & " temporary files")
            End If
        End If
    End Sub
    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        ' Without a location the dialog stays open after the message.
        If (Main.AltTempDir.location.Length > 0) Then
            Me.DialogResult = DialogResult.OK
        Else
            MsgBox("Temporary directory not selected.", MsgBoxStyle.Critical, Main.Pkg.name & " temporary files")
        End If
    End Sub
End Class
