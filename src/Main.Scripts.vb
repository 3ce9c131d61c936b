Imports System.IO

Partial Module Main

    ''' <summary>
    ''' Rebuilds script(), scriptindex() and nScripts from the script files of the scripts folder.
    ''' Each file holds Name=Value lines; ScriptLabel, EntryDate, OutputFile and ForValidation are
    ''' read here.
    ''' </summary>
    Public Sub ReadScriptsList()
        Dim files() As String = Directory.GetFiles(ScriptsDir, "*.html")
        nScripts = files.Length
        ReDim script(nScripts - 1)
        ReDim scriptindex(nScripts - 1)
        For i As Integer = 0 To nScripts - 1
            script(i).fname = files(i)
            script(i).lbl = String.Empty
            FileOpen(1, files(i), OpenMode.Input)
            Do While Not EOF(1)
                Dim line As String = LineInput(1)
                Dim k As Integer = line.IndexOf("=")
                If k > 0 Then
                    Dim value As String = line.Substring(k + 1)
                    Select Case line.Substring(0, k)
                        Case "ScriptLabel" : script(i).lbl = value
                        Case "EntryDate" : script(i).EntryDate = Date.Parse(value, Globalization.CultureInfo.InvariantCulture)
                        Case "OutputFile" : script(i).HtmlOutfile = value
                        Case "ForValidation" : script(i).IsForPosteriorApproxValidation = CBool(value)
                    End Select
                End If
            Loop
            FileClose(1)
            scriptindex(i) = i
        Next
    End Sub

    ''' <summary>
    ''' Puts scriptindex in entry-date order, oldest first when ScriptsOrder(1) is positive.
    ''' </summary>
    Public Sub SortByEntryDate()
        Dim dates(nScripts - 1) As Date
        For i As Integer = 0 To nScripts - 1
            scriptindex(i) = i
            dates(i) = script(i).EntryDate
        Next
        Array.Sort(dates, scriptindex)
        If ScriptsOrder(1) < 0 Then Array.Reverse(scriptindex)
    End Sub

    ''' <summary>
    ''' True when file is an output file whose calculations are not done yet, such as the template
    ''' written when a problem is registered.
    ''' </summary>
    Public Function IsTemplate(ByVal file As String) As Boolean
        If Not IO.File.Exists(file) Then Return False
        For Each line As String In ReadTextLines(file)
            If line = "Complete=False" Then Return True
        Next
        Return False
    End Function

End Module
