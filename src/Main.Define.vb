Partial Module Main

    ''' <summary>
    ''' Goes on with the option chosen on Welcome.
    ''' </summary>
    Public Sub Dispatch()
        Throw New NotImplementedException("Defining a problem is not done yet.")
    End Sub

End Module
