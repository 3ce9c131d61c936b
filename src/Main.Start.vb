Imports System.IO
Imports System.Net

Partial Module Main

    ''' <summary>
    ''' Paths of R and of WinBUGS, chosen in SettingPaths at the first start.
    ''' </summary>
    Public RPath As String = String.Empty
    Public WinBUGSPath As String = String.Empty
    ''' <summary>
    ''' Folder of the settings, the libraries and the scripts.
    ''' </summary>
    Public AppDir As String
    Public ScriptsDir As String
    Public SettingsFile As String
    ''' <summary>
    ''' Address (http or a local file) of the file that holds the latest version number.
    ''' </summary>
    Public LatestVersionFile As String

    ''' <summary>
    ''' Longest name, inside TmpDir, of the files handed to WinBUGS, whose paths are limited to 119
    ''' characters: a run folder and the CODA index file.
    ''' </summary>
    Private Const LongestTmpName As String = "\r12345678\cCODAindex.txt"

    Public Sub Main()
        Application.EnableVisualStyles()
        InitializeSettings(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "SampleSizeRegression"))
        ReadSettings()

        If PathsNeeded() Then
            Dim f As New SettingPaths
            f.R.Text = RPath
            f.WinBugs.Text = WinBUGSPath
            If f.ShowDialog() <> DialogResult.OK Then End
            RPath = f.R.Text
            WinBUGSPath = f.WinBugs.Text
            SaveSettings()
        End If

        If Not SetTmpDir(Path.Combine(Path.GetTempPath(), Pkg.name)) Then
            Dim f As New NeedAlternateTempDir
            If f.ShowDialog() <> DialogResult.OK Then End
            TmpDir = AltTempDir.location
            SaveSettings()
        End If

        If NewerVersionToAnnounce() Then
            If (New NewVersionAvailable).ShowDialog() = DialogResult.Abort Then End
        End If

        ReadScriptsList()
        frmWelcome = New Welcome
        If frmWelcome.ShowDialog() <> DialogResult.OK Then End
        Dispatch()
    End Sub

    ''' <summary>
    ''' Fixed values and the places of the settings and libraries under appFolder.
    ''' </summary>
    Public Sub InitializeSettings(ByVal appFolder As String)
        Pkg.name = "SampleSizeRegression"
        Pkg.Title = "Sample size calculations for accuracy in regression parameter estimation"
        Dim v As Version = Reflection.Assembly.GetExecutingAssembly().GetName().Version
        Pkg.CurrentVersion = v.Major & "." & v.Minor
        Pkg.webpage = "http://www.bayes-software.example/SampleSizeRegression"
        Pkg.ChangeLog = Pkg.webpage & "/ChangeLog.html"
        LatestVersionFile = Pkg.webpage & "/LatestVersion.txt"

        max.P = 10
        max.nlen = 30
        max.nprevious = 20
        AltTempDir.location = String.Empty
        AltTempDir.lmax = 119 - LongestTmpName.Length
        AnyCommaInNumericEntryMsg = "Please use " & IIf(ItalianStyle, "a comma (,)", "a dot (.)") & " as decimal separator."

        AppDir = appFolder
        ScriptsDir = Path.Combine(AppDir, "scripts")
        Directory.CreateDirectory(ScriptsDir)
        SettingsFile = Path.Combine(AppDir, "settings.txt")
        Outfile.DoNotAskMeAgain = Path.Combine(AppDir, "DoNotAskMeAgain.txt")
        Previous.NValues = Path.Combine(AppDir, "NValues.txt")
        Previous.XMoments = Path.Combine(AppDir, "XMoments.txt")
        Previous.Design.linear = Path.Combine(AppDir, "DesignPriors.linear.txt")
        Previous.Design.logistic = Path.Combine(AppDir, "DesignPriors.logistic.txt")
        Previous.Analysis.linear = Path.Combine(AppDir, "AnalysisPriors.linear.txt")
        Previous.Analysis.logistic = Path.Combine(AppDir, "AnalysisPriors.logistic.txt")
        Previous.LogitIntervals = Path.Combine(AppDir, "LogitIntervals.txt")
        MyPreviousRCode = Path.Combine(AppDir, "MyPreviousRCode.txt")
        InstructionsManual = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Instructions.pdf")

        ' The designer values of TechSSize and PosteriorApproxValidation, until defaults are saved.
        Problem.BurnIn = 4000
        Problem.Gibbs = 5000
        Problem.InitialStep = 250
        Problem.MaxSSize = 100000
        Problem.InitialSSize = 1000
        Problem.XSize = 1000
        Problem.WBMemoryClear = 1000
        Problem.NLower = "5"
        Problem.BisectionalSearch = False
        Problem.PosteriorApproxMFRow = "3"
        Problem.PosteriorApproxMFCol = "4"
        Problem.PosteriorApproxXSize = "60"
        Problem.Criterion = String.Empty
        Problem.hpdlen = String.Empty
        Problem.hpdcovg = String.Empty
        Problem.OutQuantile = String.Empty
        Problem.Outcome = String.Empty
        Problem.ThetaExpression = String.Empty
        Problem.NList = String.Empty
        Problem.OptSSize = String.Empty
        Problem.Outfile = String.Empty
        Problem.OutputFile = String.Empty
        Problem.PlotOutputFile = String.Empty
        Problem.MyRCode = String.Empty
        Problem.RCodeLabel = String.Empty
        Problem.MyXObject = String.Empty
        Problem.ScriptLabel = String.Empty
    End Sub

    ''' <summary>
    ''' Reads the Name=Value lines of the settings file, when there is one.
    ''' </summary>
    Public Sub ReadSettings()
        If Not File.Exists(SettingsFile) Then Exit Sub
        FileOpen(1, SettingsFile, OpenMode.Input)
        Do While Not EOF(1)
            Dim line As String = LineInput(1)
            Dim k As Integer = line.IndexOf("=")
            If k > 0 Then SetSetting(line.Substring(0, k), line.Substring(k + 1))
        Loop
        FileClose(1)
    End Sub

    Private Sub SetSetting(ByVal name As String, ByVal value As String)
        Select Case name
            Case "R" : RPath = value
            Case "WinBUGS" : WinBUGSPath = value
            Case "AltTempDir" : AltTempDir.location = value
            Case "LatestVersionFile" : LatestVersionFile = value
            Case "webpage" : Pkg.webpage = value
            Case "ChangeLog" : Pkg.ChangeLog = value
            Case "BurnIn" : Problem.BurnIn = CInt(value)
            Case "Gibbs" : Problem.Gibbs = CInt(value)
            Case "InitialStep" : Problem.InitialStep = CInt(value)
            Case "MaxSSize" : Problem.MaxSSize = CInt(value)
            Case "InitialSSize" : Problem.InitialSSize = CInt(value)
            Case "XSize" : Problem.XSize = CInt(value)
            Case "WBMemoryClear" : Problem.WBMemoryClear = CInt(value)
            Case "NLower" : Problem.NLower = value
            Case "BisectionalSearch" : Problem.BisectionalSearch = CBool(value)
            Case "PosteriorApproxMFRow" : Problem.PosteriorApproxMFRow = value
            Case "PosteriorApproxMFCol" : Problem.PosteriorApproxMFCol = value
            Case "PosteriorApproxXSize" : Problem.PosteriorApproxXSize = value
            Case "SaveSettingsAsDefault" : Problem.SaveSettingsAsDefault = CBool(value)
        End Select
    End Sub

    ''' <summary>
    ''' Writes the paths, and the MCMC, search and validation settings as the defaults of the next
    ''' problem.
    ''' </summary>
    Public Sub SaveSettings()
        FileOpen(1, SettingsFile, OpenMode.Output)
        PrintLine(1, "R=" & RPath)
        PrintLine(1, "WinBUGS=" & WinBUGSPath)
        PrintLine(1, "AltTempDir=" & AltTempDir.location)
        PrintLine(1, "LatestVersionFile=" & LatestVersionFile)
        PrintLine(1, "webpage=" & Pkg.webpage)
        PrintLine(1, "ChangeLog=" & Pkg.ChangeLog)
        PrintLine(1, "BurnIn=" & Problem.BurnIn)
        PrintLine(1, "Gibbs=" & Problem.Gibbs)
        PrintLine(1, "InitialStep=" & Problem.InitialStep)
        PrintLine(1, "MaxSSize=" & Problem.MaxSSize)
        PrintLine(1, "InitialSSize=" & Problem.InitialSSize)
        PrintLine(1, "XSize=" & Problem.XSize)
        PrintLine(1, "WBMemoryClear=" & Problem.WBMemoryClear)
        PrintLine(1, "NLower=" & Problem.NLower)
        PrintLine(1, "BisectionalSearch=" & Problem.BisectionalSearch)
        PrintLine(1, "PosteriorApproxMFRow=" & Problem.PosteriorApproxMFRow)
        PrintLine(1, "PosteriorApproxMFCol=" & Problem.PosteriorApproxMFCol)
        PrintLine(1, "PosteriorApproxXSize=" & Problem.PosteriorApproxXSize)
        PrintLine(1, "SaveSettingsAsDefault=" & Problem.SaveSettingsAsDefault)
        FileClose(1)
    End Sub

    ''' <summary>
    ''' True when the path of R or of WinBUGS is missing or no longer exists.
    ''' </summary>
    Public Function PathsNeeded() As Boolean
        Return Not (File.Exists(RPath) And File.Exists(WinBUGSPath))
    End Function

    ''' <summary>
    ''' Makes dir the folder of temporary files; when its path is too long or not writable, the
    ''' saved alternate folder is taken instead. False when neither will do.
    ''' </summary>
    Public Function SetTmpDir(ByVal dir As String) As Boolean
        For Each d As String In New String() {dir, AltTempDir.location}
            If Len(d) > 0 And Len(d) < AltTempDir.lmax Then
                Try
                    Directory.CreateDirectory(d)
                Catch
                End Try
                If IsWritableDirectory(d) Then
                    TmpDir = d
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Reads the latest version number from LatestVersionFile; any failure skips the check. True
    ''' when it is newer than this one and not listed in the do-not-ask-again file.
    ''' </summary>
    Public Function NewerVersionToAnnounce() As Boolean
        Try
            Dim latest As String
            If LatestVersionFile.StartsWith("http") Then
                Dim req As HttpWebRequest = CType(WebRequest.Create(LatestVersionFile), HttpWebRequest)
                req.Timeout = 3000
                Dim r As New StreamReader(req.GetResponse().GetResponseStream())
                latest = r.ReadLine()
                r.Close()
            Else
                FileOpen(1, LatestVersionFile, OpenMode.Input)
                latest = LineInput(1)
                FileClose(1)
            End If
            latest = latest.Trim
            If New Version(latest) <= New Version(Pkg.CurrentVersion) Then Return False
            If File.Exists(Outfile.DoNotAskMeAgain) Then
                FileOpen(1, Outfile.DoNotAskMeAgain, OpenMode.Input)
                Do While Not EOF(1)
                    If LineInput(1).Trim = latest Then
                        FileClose(1)
                        Return False
                    End If
                Loop
                FileClose(1)
            End If
            MoreRecentVersion = latest
            Return True
        Catch
            FileClose(1)
            Return False
        End Try
    End Function

End Module
