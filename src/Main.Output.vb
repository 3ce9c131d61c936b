Partial Module Main

    Public Sub ReadPreviousOutputFile(ByVal file As String, ByVal forValidation As Boolean)
        Throw New NotImplementedException("Reading an output file is not done yet.")
    End Sub

End Module
