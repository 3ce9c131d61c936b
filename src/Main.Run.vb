Imports System.IO
Imports System.Text.RegularExpressions

Partial Module Main

    ''' <summary>
    ''' A new folder for the files of one run, under TmpDir, with a short name (WinBUGS paths are
    ''' limited to 119 characters).
    ''' </summary>
    Public Function NewRunFolder() As String
        Dim k As Integer = 0
        Dim dir As String
        Do
            k += 1
            dir = Path.Combine(TmpDir, "r" & k)
        Loop While Directory.Exists(dir)
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' Runs "R CMD BATCH --vanilla script log" in dir and waits; returns R's exit code.
    ''' </summary>
    Public Function RunR(ByVal dir As String, ByVal script As String, ByVal log As String) As Integer
        Dim psi As New ProcessStartInfo(RPath, "CMD BATCH --vanilla " & script & " " & log)
        psi.UseShellExecute = False
        psi.CreateNoWindow = True
        psi.WorkingDirectory = dir
        Using p As Process = Process.Start(psi)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' The lines of R's log from its first error message on.
    ''' </summary>
    Public Function RErrorMessage(ByVal log As String) As String
        If Not File.Exists(log) Then Return "R did not start (" & RPath & ")."
        Dim text As String = File.ReadAllText(log)
        Dim k As Integer = text.IndexOf("Error")
        If k < 0 Then Return text
        Return Regex.Replace(text.Substring(k), "\s*Execution halted\s*$", String.Empty)
    End Function

    Public Sub RunProblem()
        Throw New NotImplementedException("The run is not done yet.")
    End Sub

    Public Sub RegisterProblem()
        Throw New NotImplementedException("Registering a problem is not done yet.")
    End Sub

    Public Sub RunScripts()
        Throw New NotImplementedException("Running scripts is not done yet.")
    End Sub

    Public Sub DefineValidation()
        Throw New NotImplementedException("The validation is not done yet.")
    End Sub

    Public Sub ResumeRun()
        Throw New NotImplementedException("Resuming a run is not done yet.")
    End Sub

End Module
