''' <summary>
''' Dialog whose Button1 sets DialogResult to OK, which closes it when it is shown modally.
''' </summary>
Public Class Flag

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
