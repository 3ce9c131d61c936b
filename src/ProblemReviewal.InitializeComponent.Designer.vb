Partial Public Class ProblemReviewal
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ProblemReviewal))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.panelCenteringValues = New System.Windows.Forms.Panel
        Me.Label51 = New System.Windows.Forms.Label
        Me.lbContvars = New System.Windows.Forms.ListBox
        Me.btnChangeCenteringValues = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.panelBG = New System.Windows.Forms.Panel
        Me.lblFamily = New System.Windows.Forms.Label
        Me.MenuIndexDropDownList = New System.Windows.Forms.ComboBox
        Me.panelRegressionErrorTerm = New System.Windows.Forms.Panel
        Me.lblUAnalysis = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblq = New System.Windows.Forms.Label
        Me.lblU = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.lblSigma1b = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.panelXDistrnUnivariate = New System.Windows.Forms.Panel
        Me.labelSquareA = New System.Windows.Forms.Label
        Me.x1CovPrec = New System.Windows.Forms.Label
        Me.andSDorPrecision = New System.Windows.Forms.Label
        Me.x1Mean = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ChangeXUnivariateDistrn = New System.Windows.Forms.Button
        Me.x1parms = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.labelSquareB = New System.Windows.Forms.Label
        Me.covPrecSymbol = New System.Windows.Forms.Label
        Me.panelAnalysisBetaPriors = New System.Windows.Forms.Panel
        Me.aincludingAnIntercept = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.dgPrecA = New System.Windows.Forms.DataGrid
        Me.dgMeansA = New System.Windows.Forms.DataGrid
        Me.AnalysisBetacovprecLargeSymbol = New System.Windows.Forms.Label
        Me.AnalysisBetaMuSymbol = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.AnalysisBetacovprecSmallSymbol = New System.Windows.Forms.Label
        Me.andAnalysisCovPrecMatrix = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.btnChangeAnalysisPrior = New System.Windows.Forms.Button
        Me.Label83 = New System.Windows.Forms.Label
        Me.panelDesignBetaPriors = New System.Windows.Forms.Panel
        Me.includingAnIntercept = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.dgPrecD = New System.Windows.Forms.DataGrid
        Me.dgMeansD = New System.Windows.Forms.DataGrid
        Me.DesignBetacovprecLargeSymbol = New System.Windows.Forms.Label
        Me.DesignBetaMuSymbol = New System.Windows.Forms.Label
        Me.lblBetaPrior = New System.Windows.Forms.Label
        Me.betacovprecSmallSymbol = New System.Windows.Forms.Label
        Me.andCovPrecMatrix = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.btnChangeDesignPrior = New System.Windows.Forms.Button
        Me.Label32 = New System.Windows.Forms.Label
        Me.panelValidatePosteriorApprox = New System.Windows.Forms.Panel
        Me.htmlOut = New System.Windows.Forms.LinkLabel
        Me.PosteriorApproxMonitoredParm = New System.Windows.Forms.Label
        Me.PosteriorApproxValidationNote = New System.Windows.Forms.Label
        Me.nListInPosteriorApproxValidation = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.PlotOutputFile = New System.Windows.Forms.Label
        Me.ChangePosteriorApproxNs = New System.Windows.Forms.Button
        Me.ChangePosteriorApproxSettings = New System.Windows.Forms.Button
        Me.panelAnalysisBetaPriorsThroughIntervals = New System.Windows.Forms.Panel
        Me.OddsRatioSummaryAnalysis = New System.Windows.Forms.ListBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.p01Analysis = New System.Windows.Forms.Label
        Me.p00Analysis = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.lblLogitIntercept = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.btnChangeAnalysisPriorThroughIntervals = New System.Windows.Forms.Button
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.panelDesignBetaPriorsThroughIntervals = New System.Windows.Forms.Panel
        Me.OddsRatioSummaryDesign = New System.Windows.Forms.ListBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.p01Design = New System.Windows.Forms.Label
        Me.p00Design = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.btnChangeDesignPriorThroughIntervals = New System.Windows.Forms.Button
        Me.Label40 = New System.Windows.Forms.Label
        Me.panelMeasurementError = New System.Windows.Forms.Panel
        Me.lblMEModel = New System.Windows.Forms.Label
        Me.MeasErrorVariablesList = New System.Windows.Forms.ListBox
        Me.lblMEab = New System.Windows.Forms.Label
        Me.lblmeU = New System.Windows.Forms.Label
        Me.lblMEsigma = New System.Windows.Forms.Label
        Me.lblMEwith = New System.Windows.Forms.Label
        Me.lblsigma = New System.Windows.Forms.Label
        Me.lblMeasurementError1 = New System.Windows.Forms.Label
        Me.lblMeasurementError0 = New System.Windows.Forms.Label
        Me.btnChangeMeasurementError = New System.Windows.Forms.Button
        Me.lblOtherXVars = New System.Windows.Forms.Label
        Me.panelMCMCSettings = New System.Windows.Forms.Panel
        Me.lblLowerSampleSize = New System.Windows.Forms.Label
        Me.wbmemoryclear = New System.Windows.Forms.Label
        Me.Change1 = New System.Windows.Forms.Button
        Me.lblMaxSS = New System.Windows.Forms.Label
        Me.lblStep0 = New System.Windows.Forms.Label
        Me.lblN0 = New System.Windows.Forms.Label
        Me.lblXSize = New System.Windows.Forms.Label
        Me.lblSearchAlgorithm = New System.Windows.Forms.Label
        Me.lblGibbs = New System.Windows.Forms.Label
        Me.panelXDistrn = New System.Windows.Forms.Panel
        Me.RCodeCannotBeModified = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.lblX = New System.Windows.Forms.Label
        Me.ChangeXDistrn = New System.Windows.Forms.Button
        Me.panelXIsMultivNormal = New System.Windows.Forms.Panel
        Me.dgPrecX = New System.Windows.Forms.DataGrid
        Me.dgMeansX = New System.Windows.Forms.DataGrid
        Me.lblsmallSigmaLambda = New System.Windows.Forms.Label
        Me.lblCovPrecMatrix = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblmu = New System.Windows.Forms.Label
        Me.lblSigmaLambda = New System.Windows.Forms.Label
        Me.panelMyRCode = New System.Windows.Forms.Panel
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.RCode = New System.Windows.Forms.TextBox
        Me.lblMyXVar = New System.Windows.Forms.Label
        Me.panelSSizeCriterion = New System.Windows.Forms.Panel
        Me.lblMonitoredParm = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.lblhpde = New System.Windows.Forms.Label
        Me.lblhpdf = New System.Windows.Forms.Label
        Me.lblCriterion = New System.Windows.Forms.Label
        Me.panelMySSizes = New System.Windows.Forms.Panel
        Me.Button3 = New System.Windows.Forms.Button
        Me.lblForMySSizes = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.lblWhat = New System.Windows.Forms.Label
        Me.Ok = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Register = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.SaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Output = New System.Windows.Forms.GroupBox
        Me.lnkOutputLocation = New System.Windows.Forms.LinkLabel
        Me.Label21 = New System.Windows.Forms.Label
        Me.minimized = New System.Windows.Forms.RadioButton
        Me.normal = New System.Windows.Forms.RadioButton
        Me.lbloutfile = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.panelCenteringValues.SuspendLayout()
        Me.panelBG.SuspendLayout()
        Me.panelRegressionErrorTerm.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.panelXDistrnUnivariate.SuspendLayout()
        Me.panelAnalysisBetaPriors.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.dgPrecA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMeansA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelDesignBetaPriors.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgPrecD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMeansD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelValidatePosteriorApprox.SuspendLayout()
        Me.panelAnalysisBetaPriorsThroughIntervals.SuspendLayout()
        Me.panelDesignBetaPriorsThroughIntervals.SuspendLayout()
        Me.panelMeasurementError.SuspendLayout()
        Me.panelMCMCSettings.SuspendLayout()
        Me.panelXDistrn.SuspendLayout()
        Me.panelXIsMultivNormal.SuspendLayout()
        CType(Me.dgPrecX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgMeansX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelMyRCode.SuspendLayout()
        Me.panelSSizeCriterion.SuspendLayout()
        Me.panelMySSizes.SuspendLayout()
        Me.Output.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.panelBG)
        Me.Panel1.Controls.Add(Me.panelCenteringValues)
        Me.Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(48, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(864, 584)
        Me.Panel1.TabIndex = 1
        '
        'panelCenteringValues
        '
        Me.panelCenteringValues.BackColor = System.Drawing.Color.OldLace
        Me.panelCenteringValues.Controls.Add(Me.Label51)
        Me.panelCenteringValues.Controls.Add(Me.lbContvars)
        Me.panelCenteringValues.Controls.Add(Me.btnChangeCenteringValues)
        Me.panelCenteringValues.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelCenteringValues.Location = New System.Drawing.Point(64, 184)
        Me.panelCenteringValues.Name = "panelCenteringValues"
        Me.panelCenteringValues.Size = New System.Drawing.Size(736, 344)
        Me.panelCenteringValues.TabIndex = 47
        Me.panelCenteringValues.Visible = False
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.OldLace
        Me.Label51.Location = New System.Drawing.Point(32, 40)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(568, 23)
        Me.Label51.TabIndex = 76
        Me.Label51.Text = "List of centering values for continuous covariates"
        '
        'lbContvars
        '
        Me.lbContvars.ItemHeight = 19
        Me.lbContvars.Location = New System.Drawing.Point(32, 80)
        Me.lbContvars.Name = "lbContvars"
        Me.lbContvars.Size = New System.Drawing.Size(304, 175)
        Me.lbContvars.TabIndex = 75
        '
        'btnChangeCenteringValues
        '
        Me.btnChangeCenteringValues.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnChangeCenteringValues.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeCenteringValues.ForeColor = System.Drawing.Color.Navy
        Me.btnChangeCenteringValues.Location = New System.Drawing.Point(568, 288)
        Me.btnChangeCenteringValues.Name = "btnChangeCenteringValues"
        Me.btnChangeCenteringValues.Size = New System.Drawing.Size(144, 24)
        Me.btnChangeCenteringValues.TabIndex = 3
        Me.btnChangeCenteringValues.Text = "Change"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(40, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(760, 96)
        Me.Label20.TabIndex = 30
        Me.Label20.Text = "This page summarizes all of the information you have entered.  Please check all i" & _
            "nformation and labels carefully.  If all is correct, begin calculating your samp" & _
            "le size by clicking on the ""Proceed to sample size calculations"" button (which w" & _
            "ill be unlocked once you have specified an output file location).  If you want t" & _
            "o change any of the inputs you have provided, click on the appropriate ""Change"" " & _
            "button, which will bring you back to that parameters input screen."
        '
        'panelBG
        '
        Me.panelBG.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.panelBG.Controls.Add(Me.lblFamily)
        Me.panelBG.Controls.Add(Me.MenuIndexDropDownList)
        Me.panelBG.Controls.Add(Me.panelAnalysisBetaPriorsThroughIntervals)
        Me.panelBG.Controls.Add(Me.panelDesignBetaPriorsThroughIntervals)
        Me.panelBG.Controls.Add(Me.panelMeasurementError)
        Me.panelBG.Controls.Add(Me.panelMCMCSettings)
        Me.panelBG.Controls.Add(Me.panelXDistrn)
        Me.panelBG.Controls.Add(Me.panelSSizeCriterion)
        Me.panelBG.Controls.Add(Me.panelMySSizes)
        Me.panelBG.Controls.Add(Me.panelRegressionErrorTerm)
        Me.panelBG.Controls.Add(Me.panelXDistrnUnivariate)
        Me.panelBG.Controls.Add(Me.panelAnalysisBetaPriors)
        Me.panelBG.Controls.Add(Me.panelDesignBetaPriors)
        Me.panelBG.Controls.Add(Me.panelValidatePosteriorApprox)
        Me.panelBG.Location = New System.Drawing.Point(40, 136)
        Me.panelBG.Name = "panelBG"
        Me.panelBG.Size = New System.Drawing.Size(784, 424)
        Me.panelBG.TabIndex = 37
        '
        'lblFamily
        '
        Me.lblFamily.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamily.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblFamily.Location = New System.Drawing.Point(24, 8)
        Me.lblFamily.Name = "lblFamily"
        Me.lblFamily.Size = New System.Drawing.Size(352, 23)
        Me.lblFamily.TabIndex = 81
        Me.lblFamily.Text = "Linear Regression"
        '
        'MenuIndexDropDownList
        '
        Me.MenuIndexDropDownList.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MenuIndexDropDownList.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuIndexDropDownList.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MenuIndexDropDownList.Location = New System.Drawing.Point(392, 8)
        Me.MenuIndexDropDownList.Name = "MenuIndexDropDownList"
        Me.MenuIndexDropDownList.Size = New System.Drawing.Size(368, 27)
        Me.MenuIndexDropDownList.TabIndex = 50
        '
        'panelRegressionErrorTerm
        '
        Me.panelRegressionErrorTerm.BackColor = System.Drawing.Color.OldLace
        Me.panelRegressionErrorTerm.Controls.Add(Me.lblUAnalysis)
        Me.panelRegressionErrorTerm.Controls.Add(Me.Panel5)
        Me.panelRegressionErrorTerm.Controls.Add(Me.lblU)
        Me.panelRegressionErrorTerm.Controls.Add(Me.Label19)
        Me.panelRegressionErrorTerm.Controls.Add(Me.lblSigma1b)
        Me.panelRegressionErrorTerm.Controls.Add(Me.Button1)
        Me.panelRegressionErrorTerm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelRegressionErrorTerm.Location = New System.Drawing.Point(24, 48)
        Me.panelRegressionErrorTerm.Name = "panelRegressionErrorTerm"
        Me.panelRegressionErrorTerm.Size = New System.Drawing.Size(736, 344)
        Me.panelRegressionErrorTerm.TabIndex = 34
        Me.panelRegressionErrorTerm.Visible = False
        '
        'lblUAnalysis
        '
        Me.lblUAnalysis.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUAnalysis.Location = New System.Drawing.Point(72, 152)
        Me.lblUAnalysis.Name = "lblUAnalysis"
        Me.lblUAnalysis.Size = New System.Drawing.Size(432, 23)
        Me.lblUAnalysis.TabIndex = 35
        Me.lblUAnalysis.Text = "~ Uniform(a, b)"
        Me.lblUAnalysis.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.OldLace
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.lblq)
        Me.Panel5.Location = New System.Drawing.Point(16, 24)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(552, 104)
        Me.Panel5.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(144, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(16, 24)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "X"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label5.Location = New System.Drawing.Point(152, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 23)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "b,"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(200, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 24)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "2"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 24)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "The model is Y ~ N("
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(240, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(8, 24)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = ")"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(16, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 23)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "q"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(216, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(8, 23)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "I"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 23)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "where"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label11.Location = New System.Drawing.Point(64, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 23)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "b"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(32, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(192, 23)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "is the q x q identity matrix"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(8, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(344, 23)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "X is the design matrix,"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label8.Location = New System.Drawing.Point(184, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 23)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "s"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(224, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 23)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "q"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(8, 80)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(8, 23)
        Me.Label18.TabIndex = 23
        Me.Label18.Text = "I"
        '
        'lblq
        '
        Me.lblq.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblq.Location = New System.Drawing.Point(224, 80)
        Me.lblq.Name = "lblq"
        Me.lblq.Size = New System.Drawing.Size(80, 23)
        Me.lblq.TabIndex = 35
        Me.lblq.Text = "(q = p + 1)"
        '
        'lblU
        '
        Me.lblU.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblU.Location = New System.Drawing.Point(72, 128)
        Me.lblU.Name = "lblU"
        Me.lblU.Size = New System.Drawing.Size(432, 23)
        Me.lblU.TabIndex = 33
        Me.lblU.Text = "~ Uniform(a, b)"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(24, 128)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 16)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "and"
        '
        'lblSigma1b
        '
        Me.lblSigma1b.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblSigma1b.Location = New System.Drawing.Point(56, 128)
        Me.lblSigma1b.Name = "lblSigma1b"
        Me.lblSigma1b.Size = New System.Drawing.Size(10, 23)
        Me.lblSigma1b.TabIndex = 31
        Me.lblSigma1b.Text = "s"
        Me.lblSigma1b.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.Button1.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Navy
        Me.Button1.Location = New System.Drawing.Point(568, 288)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(144, 24)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Change"
        '
        'panelXDistrnUnivariate
        '
        Me.panelXDistrnUnivariate.BackColor = System.Drawing.Color.OldLace
        Me.panelXDistrnUnivariate.Controls.Add(Me.labelSquareA)
        Me.panelXDistrnUnivariate.Controls.Add(Me.x1CovPrec)
        Me.panelXDistrnUnivariate.Controls.Add(Me.andSDorPrecision)
        Me.panelXDistrnUnivariate.Controls.Add(Me.x1Mean)
        Me.panelXDistrnUnivariate.Controls.Add(Me.Label33)
        Me.panelXDistrnUnivariate.Controls.Add(Me.Label12)
        Me.panelXDistrnUnivariate.Controls.Add(Me.ChangeXUnivariateDistrn)
        Me.panelXDistrnUnivariate.Controls.Add(Me.x1parms)
        Me.panelXDistrnUnivariate.Controls.Add(Me.Label24)
        Me.panelXDistrnUnivariate.Controls.Add(Me.Label37)
        Me.panelXDistrnUnivariate.Controls.Add(Me.Label35)
        Me.panelXDistrnUnivariate.Controls.Add(Me.labelSquareB)
        Me.panelXDistrnUnivariate.Controls.Add(Me.covPrecSymbol)
        Me.panelXDistrnUnivariate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelXDistrnUnivariate.Location = New System.Drawing.Point(24, 48)
        Me.panelXDistrnUnivariate.Name = "panelXDistrnUnivariate"
        Me.panelXDistrnUnivariate.Size = New System.Drawing.Size(736, 344)
        Me.panelXDistrnUnivariate.TabIndex = 70
        Me.panelXDistrnUnivariate.Visible = False
        '
        'labelSquareA
        '
        Me.labelSquareA.BackColor = System.Drawing.Color.Transparent
        Me.labelSquareA.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSquareA.Location = New System.Drawing.Point(160, 72)
        Me.labelSquareA.Name = "labelSquareA"
        Me.labelSquareA.Size = New System.Drawing.Size(8, 23)
        Me.labelSquareA.TabIndex = 76
        Me.labelSquareA.Text = "2"
        '
        'x1CovPrec
        '
        Me.x1CovPrec.BackColor = System.Drawing.Color.Transparent
        Me.x1CovPrec.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x1CovPrec.Location = New System.Drawing.Point(96, 144)
        Me.x1CovPrec.Name = "x1CovPrec"
        Me.x1CovPrec.Size = New System.Drawing.Size(152, 23)
        Me.x1CovPrec.TabIndex = 74
        Me.x1CovPrec.Text = "x.yy"
        '
        'andSDorPrecision
        '
        Me.andSDorPrecision.BackColor = System.Drawing.Color.Transparent
        Me.andSDorPrecision.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andSDorPrecision.Location = New System.Drawing.Point(56, 120)
        Me.andSDorPrecision.Name = "andSDorPrecision"
        Me.andSDorPrecision.Size = New System.Drawing.Size(192, 23)
        Me.andSDorPrecision.TabIndex = 72
        Me.andSDorPrecision.Text = "and variance"
        '
        'x1Mean
        '
        Me.x1Mean.BackColor = System.Drawing.Color.Transparent
        Me.x1Mean.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.x1Mean.Location = New System.Drawing.Point(168, 96)
        Me.x1Mean.Name = "x1Mean"
        Me.x1Mean.Size = New System.Drawing.Size(80, 23)
        Me.x1Mean.TabIndex = 71
        Me.x1Mean.Text = "x.yy"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label33.Location = New System.Drawing.Point(136, 96)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(40, 32)
        Me.Label33.TabIndex = 70
        Me.Label33.Text = "m = "
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.OldLace
        Me.Label12.Location = New System.Drawing.Point(56, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(568, 23)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "The distribution of independent data"
        '
        'ChangeXUnivariateDistrn
        '
        Me.ChangeXUnivariateDistrn.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChangeXUnivariateDistrn.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeXUnivariateDistrn.ForeColor = System.Drawing.Color.Navy
        Me.ChangeXUnivariateDistrn.Location = New System.Drawing.Point(568, 288)
        Me.ChangeXUnivariateDistrn.Name = "ChangeXUnivariateDistrn"
        Me.ChangeXUnivariateDistrn.Size = New System.Drawing.Size(144, 24)
        Me.ChangeXUnivariateDistrn.TabIndex = 30
        Me.ChangeXUnivariateDistrn.Text = "Change"
        '
        'x1parms
        '
        Me.x1parms.BackColor = System.Drawing.Color.Transparent
        Me.x1parms.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.x1parms.Location = New System.Drawing.Point(128, 72)
        Me.x1parms.Name = "x1parms"
        Me.x1parms.Size = New System.Drawing.Size(48, 32)
        Me.x1parms.TabIndex = 65
        Me.x1parms.Text = "m, s"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(176, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 23)
        Me.Label24.TabIndex = 69
        Me.Label24.Text = ")"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(56, 72)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 23)
        Me.Label37.TabIndex = 64
        Me.Label37.Text = "is x.1 ~ N("
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(56, 96)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(80, 23)
        Me.Label35.TabIndex = 66
        Me.Label35.Text = "with mean"
        '
        'labelSquareB
        '
        Me.labelSquareB.BackColor = System.Drawing.Color.Transparent
        Me.labelSquareB.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSquareB.Location = New System.Drawing.Point(72, 144)
        Me.labelSquareB.Name = "labelSquareB"
        Me.labelSquareB.Size = New System.Drawing.Size(8, 23)
        Me.labelSquareB.TabIndex = 75
        Me.labelSquareB.Text = "2"
        '
        'covPrecSymbol
        '
        Me.covPrecSymbol.BackColor = System.Drawing.Color.Transparent
        Me.covPrecSymbol.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.covPrecSymbol.Location = New System.Drawing.Point(56, 144)
        Me.covPrecSymbol.Name = "covPrecSymbol"
        Me.covPrecSymbol.Size = New System.Drawing.Size(40, 32)
        Me.covPrecSymbol.TabIndex = 73
        Me.covPrecSymbol.Text = "s   = "
        '
        'panelAnalysisBetaPriors
        '
        Me.panelAnalysisBetaPriors.BackColor = System.Drawing.Color.OldLace
        Me.panelAnalysisBetaPriors.Controls.Add(Me.aincludingAnIntercept)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.Label41)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.Panel4)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.Label78)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.AnalysisBetacovprecSmallSymbol)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.andAnalysisCovPrecMatrix)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.Label81)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.Label82)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.btnChangeAnalysisPrior)
        Me.panelAnalysisBetaPriors.Controls.Add(Me.Label83)
        Me.panelAnalysisBetaPriors.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelAnalysisBetaPriors.Location = New System.Drawing.Point(24, 48)
        Me.panelAnalysisBetaPriors.Name = "panelAnalysisBetaPriors"
        Me.panelAnalysisBetaPriors.Size = New System.Drawing.Size(736, 344)
        Me.panelAnalysisBetaPriors.TabIndex = 80
        Me.panelAnalysisBetaPriors.Visible = False
        '
        'aincludingAnIntercept
        '
        Me.aincludingAnIntercept.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.aincludingAnIntercept.Location = New System.Drawing.Point(368, 24)
        Me.aincludingAnIntercept.Name = "aincludingAnIntercept"
        Me.aincludingAnIntercept.Size = New System.Drawing.Size(216, 24)
        Me.aincludingAnIntercept.TabIndex = 79
        Me.aincludingAnIntercept.Text = "(including an intercept term)"
        Me.aincludingAnIntercept.Visible = False
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(32, 72)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(240, 23)
        Me.Label41.TabIndex = 78
        Me.Label41.Text = "where"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.OldLace
        Me.Panel4.Controls.Add(Me.dgPrecA)
        Me.Panel4.Controls.Add(Me.dgMeansA)
        Me.Panel4.Controls.Add(Me.AnalysisBetacovprecLargeSymbol)
        Me.Panel4.Controls.Add(Me.AnalysisBetaMuSymbol)
        Me.Panel4.Location = New System.Drawing.Point(32, 112)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(688, 144)
        Me.Panel4.TabIndex = 77
        '
        'dgPrecA
        '
        Me.dgPrecA.AllowSorting = False
        Me.dgPrecA.DataMember = ""
        Me.dgPrecA.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPrecA.Location = New System.Drawing.Point(344, 0)
        Me.dgPrecA.Name = "dgPrecA"
        Me.dgPrecA.Size = New System.Drawing.Size(344, 144)
        Me.dgPrecA.TabIndex = 78
        '
        'dgMeansA
        '
        Me.dgMeansA.AllowSorting = False
        Me.dgMeansA.DataMember = ""
        Me.dgMeansA.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMeansA.Location = New System.Drawing.Point(72, 0)
        Me.dgMeansA.Name = "dgMeansA"
        Me.dgMeansA.Size = New System.Drawing.Size(190, 144)
        Me.dgMeansA.TabIndex = 77
        '
        'AnalysisBetacovprecLargeSymbol
        '
        Me.AnalysisBetacovprecLargeSymbol.Font = New System.Drawing.Font("Symbol", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.AnalysisBetacovprecLargeSymbol.Location = New System.Drawing.Point(264, 40)
        Me.AnalysisBetacovprecLargeSymbol.Name = "AnalysisBetacovprecLargeSymbol"
        Me.AnalysisBetacovprecLargeSymbol.Size = New System.Drawing.Size(72, 48)
        Me.AnalysisBetacovprecLargeSymbol.TabIndex = 75
        Me.AnalysisBetacovprecLargeSymbol.Text = ", S ="
        Me.AnalysisBetacovprecLargeSymbol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AnalysisBetaMuSymbol
        '
        Me.AnalysisBetaMuSymbol.Font = New System.Drawing.Font("Symbol", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.AnalysisBetaMuSymbol.Location = New System.Drawing.Point(16, 40)
        Me.AnalysisBetaMuSymbol.Name = "AnalysisBetaMuSymbol"
        Me.AnalysisBetaMuSymbol.Size = New System.Drawing.Size(56, 48)
        Me.AnalysisBetaMuSymbol.TabIndex = 76
        Me.AnalysisBetaMuSymbol.Text = "m ="
        Me.AnalysisBetaMuSymbol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.Location = New System.Drawing.Point(32, 24)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(312, 24)
        Me.Label78.TabIndex = 73
        Me.Label78.Text = "Analysis prior for the regression coefficients"
        '
        'AnalysisBetacovprecSmallSymbol
        '
        Me.AnalysisBetacovprecSmallSymbol.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.AnalysisBetacovprecSmallSymbol.Location = New System.Drawing.Point(456, 48)
        Me.AnalysisBetacovprecSmallSymbol.Name = "AnalysisBetacovprecSmallSymbol"
        Me.AnalysisBetacovprecSmallSymbol.Size = New System.Drawing.Size(16, 32)
        Me.AnalysisBetacovprecSmallSymbol.TabIndex = 72
        Me.AnalysisBetacovprecSmallSymbol.Text = "S"
        '
        'andAnalysisCovPrecMatrix
        '
        Me.andAnalysisCovPrecMatrix.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andAnalysisCovPrecMatrix.Location = New System.Drawing.Point(296, 48)
        Me.andAnalysisCovPrecMatrix.Name = "andAnalysisCovPrecMatrix"
        Me.andAnalysisCovPrecMatrix.Size = New System.Drawing.Size(160, 23)
        Me.andAnalysisCovPrecMatrix.TabIndex = 71
        Me.andAnalysisCovPrecMatrix.Text = "and covariance matrix"
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label81.Location = New System.Drawing.Point(272, 48)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(16, 32)
        Me.Label81.TabIndex = 70
        Me.Label81.Text = "m"
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.Location = New System.Drawing.Point(32, 48)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(240, 23)
        Me.Label82.TabIndex = 69
        Me.Label82.Text = "is multivariate normal with mean"
        '
        'btnChangeAnalysisPrior
        '
        Me.btnChangeAnalysisPrior.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnChangeAnalysisPrior.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeAnalysisPrior.ForeColor = System.Drawing.Color.Navy
        Me.btnChangeAnalysisPrior.Location = New System.Drawing.Point(568, 288)
        Me.btnChangeAnalysisPrior.Name = "btnChangeAnalysisPrior"
        Me.btnChangeAnalysisPrior.Size = New System.Drawing.Size(144, 24)
        Me.btnChangeAnalysisPrior.TabIndex = 29
        Me.btnChangeAnalysisPrior.Text = "Change"
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label83.Location = New System.Drawing.Point(344, 24)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(16, 24)
        Me.Label83.TabIndex = 74
        Me.Label83.Text = "b"
        '
        'panelDesignBetaPriors
        '
        Me.panelDesignBetaPriors.BackColor = System.Drawing.Color.OldLace
        Me.panelDesignBetaPriors.Controls.Add(Me.includingAnIntercept)
        Me.panelDesignBetaPriors.Controls.Add(Me.Label38)
        Me.panelDesignBetaPriors.Controls.Add(Me.Panel3)
        Me.panelDesignBetaPriors.Controls.Add(Me.lblBetaPrior)
        Me.panelDesignBetaPriors.Controls.Add(Me.betacovprecSmallSymbol)
        Me.panelDesignBetaPriors.Controls.Add(Me.andCovPrecMatrix)
        Me.panelDesignBetaPriors.Controls.Add(Me.Label25)
        Me.panelDesignBetaPriors.Controls.Add(Me.Label27)
        Me.panelDesignBetaPriors.Controls.Add(Me.btnChangeDesignPrior)
        Me.panelDesignBetaPriors.Controls.Add(Me.Label32)
        Me.panelDesignBetaPriors.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelDesignBetaPriors.Location = New System.Drawing.Point(24, 48)
        Me.panelDesignBetaPriors.Name = "panelDesignBetaPriors"
        Me.panelDesignBetaPriors.Size = New System.Drawing.Size(736, 344)
        Me.panelDesignBetaPriors.TabIndex = 35
        Me.panelDesignBetaPriors.Visible = False
        '
        'includingAnIntercept
        '
        Me.includingAnIntercept.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.includingAnIntercept.Location = New System.Drawing.Point(392, 24)
        Me.includingAnIntercept.Name = "includingAnIntercept"
        Me.includingAnIntercept.Size = New System.Drawing.Size(216, 24)
        Me.includingAnIntercept.TabIndex = 79
        Me.includingAnIntercept.Text = "(including an intercept term)"
        Me.includingAnIntercept.Visible = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(32, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(240, 23)
        Me.Label38.TabIndex = 78
        Me.Label38.Text = "where"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.OldLace
        Me.Panel3.Controls.Add(Me.dgPrecD)
        Me.Panel3.Controls.Add(Me.dgMeansD)
        Me.Panel3.Controls.Add(Me.DesignBetacovprecLargeSymbol)
        Me.Panel3.Controls.Add(Me.DesignBetaMuSymbol)
        Me.Panel3.Location = New System.Drawing.Point(56, 112)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(656, 144)
        Me.Panel3.TabIndex = 77
        '
        'dgPrecD
        '
        Me.dgPrecD.AllowSorting = False
        Me.dgPrecD.DataMember = ""
        Me.dgPrecD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPrecD.Location = New System.Drawing.Point(336, 0)
        Me.dgPrecD.Name = "dgPrecD"
        Me.dgPrecD.Size = New System.Drawing.Size(320, 144)
        Me.dgPrecD.TabIndex = 80
        '
        'dgMeansD
        '
        Me.dgMeansD.AllowSorting = False
        Me.dgMeansD.DataMember = ""
        Me.dgMeansD.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgMeansD.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMeansD.Location = New System.Drawing.Point(56, 0)
        Me.dgMeansD.Name = "dgMeansD"
        Me.dgMeansD.Size = New System.Drawing.Size(190, 144)
        Me.dgMeansD.TabIndex = 79
        '
        'DesignBetacovprecLargeSymbol
        '
        Me.DesignBetacovprecLargeSymbol.BackColor = System.Drawing.Color.OldLace
        Me.DesignBetacovprecLargeSymbol.Font = New System.Drawing.Font("Symbol", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.DesignBetacovprecLargeSymbol.Location = New System.Drawing.Point(256, 40)
        Me.DesignBetacovprecLargeSymbol.Name = "DesignBetacovprecLargeSymbol"
        Me.DesignBetacovprecLargeSymbol.Size = New System.Drawing.Size(72, 48)
        Me.DesignBetacovprecLargeSymbol.TabIndex = 75
        Me.DesignBetacovprecLargeSymbol.Text = ", S ="
        Me.DesignBetacovprecLargeSymbol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DesignBetaMuSymbol
        '
        Me.DesignBetaMuSymbol.BackColor = System.Drawing.Color.OldLace
        Me.DesignBetaMuSymbol.Font = New System.Drawing.Font("Symbol", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.DesignBetaMuSymbol.Location = New System.Drawing.Point(0, 40)
        Me.DesignBetaMuSymbol.Name = "DesignBetaMuSymbol"
        Me.DesignBetaMuSymbol.Size = New System.Drawing.Size(56, 48)
        Me.DesignBetaMuSymbol.TabIndex = 76
        Me.DesignBetaMuSymbol.Text = "m ="
        Me.DesignBetaMuSymbol.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBetaPrior
        '
        Me.lblBetaPrior.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBetaPrior.Location = New System.Drawing.Point(32, 24)
        Me.lblBetaPrior.Name = "lblBetaPrior"
        Me.lblBetaPrior.Size = New System.Drawing.Size(336, 24)
        Me.lblBetaPrior.TabIndex = 73
        Me.lblBetaPrior.Text = "Prior distribution for the regression coefficients"
        '
        'betacovprecSmallSymbol
        '
        Me.betacovprecSmallSymbol.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.betacovprecSmallSymbol.Location = New System.Drawing.Point(456, 48)
        Me.betacovprecSmallSymbol.Name = "betacovprecSmallSymbol"
        Me.betacovprecSmallSymbol.Size = New System.Drawing.Size(16, 32)
        Me.betacovprecSmallSymbol.TabIndex = 72
        Me.betacovprecSmallSymbol.Text = "S"
        '
        'andCovPrecMatrix
        '
        Me.andCovPrecMatrix.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.andCovPrecMatrix.Location = New System.Drawing.Point(296, 48)
        Me.andCovPrecMatrix.Name = "andCovPrecMatrix"
        Me.andCovPrecMatrix.Size = New System.Drawing.Size(160, 23)
        Me.andCovPrecMatrix.TabIndex = 71
        Me.andCovPrecMatrix.Text = "and covariance matrix"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label25.Location = New System.Drawing.Point(272, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(16, 32)
        Me.Label25.TabIndex = 70
        Me.Label25.Text = "m"
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(32, 48)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(240, 23)
        Me.Label27.TabIndex = 69
        Me.Label27.Text = "is multivariate normal with mean"
        '
        'btnChangeDesignPrior
        '
        Me.btnChangeDesignPrior.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnChangeDesignPrior.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeDesignPrior.ForeColor = System.Drawing.Color.Navy
        Me.btnChangeDesignPrior.Location = New System.Drawing.Point(568, 288)
        Me.btnChangeDesignPrior.Name = "btnChangeDesignPrior"
        Me.btnChangeDesignPrior.Size = New System.Drawing.Size(144, 24)
        Me.btnChangeDesignPrior.TabIndex = 29
        Me.btnChangeDesignPrior.Text = "Change"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label32.Location = New System.Drawing.Point(368, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(16, 24)
        Me.Label32.TabIndex = 74
        Me.Label32.Text = "b"
        '
        'panelValidatePosteriorApprox
        '
        Me.panelValidatePosteriorApprox.BackColor = System.Drawing.Color.OldLace
        Me.panelValidatePosteriorApprox.Controls.Add(Me.htmlOut)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.PosteriorApproxMonitoredParm)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.PosteriorApproxValidationNote)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.nListInPosteriorApproxValidation)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.Label34)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.Label36)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.Label39)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.PlotOutputFile)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.ChangePosteriorApproxNs)
        Me.panelValidatePosteriorApprox.Controls.Add(Me.ChangePosteriorApproxSettings)
        Me.panelValidatePosteriorApprox.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelValidatePosteriorApprox.Location = New System.Drawing.Point(24, 48)
        Me.panelValidatePosteriorApprox.Name = "panelValidatePosteriorApprox"
        Me.panelValidatePosteriorApprox.Size = New System.Drawing.Size(736, 344)
        Me.panelValidatePosteriorApprox.TabIndex = 47
        Me.panelValidatePosteriorApprox.Visible = False
        '
        'htmlOut
        '
        Me.htmlOut.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htmlOut.LinkColor = System.Drawing.SystemColors.ControlText
        Me.htmlOut.Location = New System.Drawing.Point(32, 96)
        Me.htmlOut.Name = "htmlOut"
        Me.htmlOut.Size = New System.Drawing.Size(680, 40)
        Me.htmlOut.TabIndex = 39
        Me.htmlOut.TabStop = True
        Me.htmlOut.Text = "html Output File"
        '
        'PosteriorApproxMonitoredParm
        '
        Me.PosteriorApproxMonitoredParm.BackColor = System.Drawing.Color.OldLace
        Me.PosteriorApproxMonitoredParm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PosteriorApproxMonitoredParm.Location = New System.Drawing.Point(32, 48)
        Me.PosteriorApproxMonitoredParm.Name = "PosteriorApproxMonitoredParm"
        Me.PosteriorApproxMonitoredParm.Size = New System.Drawing.Size(680, 24)
        Me.PosteriorApproxMonitoredParm.TabIndex = 38
        Me.PosteriorApproxMonitoredParm.Text = "...Monitored parm..."
        '
        'PosteriorApproxValidationNote
        '
        Me.PosteriorApproxValidationNote.BackColor = System.Drawing.Color.OldLace
        Me.PosteriorApproxValidationNote.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PosteriorApproxValidationNote.Location = New System.Drawing.Point(24, 216)
        Me.PosteriorApproxValidationNote.Name = "PosteriorApproxValidationNote"
        Me.PosteriorApproxValidationNote.Size = New System.Drawing.Size(688, 56)
        Me.PosteriorApproxValidationNote.TabIndex = 37
        '
        'nListInPosteriorApproxValidation
        '
        Me.nListInPosteriorApproxValidation.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nListInPosteriorApproxValidation.Location = New System.Drawing.Point(160, 136)
        Me.nListInPosteriorApproxValidation.Name = "nListInPosteriorApproxValidation"
        Me.nListInPosteriorApproxValidation.Size = New System.Drawing.Size(552, 40)
        Me.nListInPosteriorApproxValidation.TabIndex = 36
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(32, 136)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(128, 32)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "for sample size(s)"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(32, 72)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(232, 24)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "for problem described in"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.OldLace
        Me.Label39.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(32, 24)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(448, 24)
        Me.Label39.TabIndex = 31
        Me.Label39.Text = "Validation of Normal Approximation to posterior distribution of "
        '
        'PlotOutputFile
        '
        Me.PlotOutputFile.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PlotOutputFile.Location = New System.Drawing.Point(24, 280)
        Me.PlotOutputFile.Name = "PlotOutputFile"
        Me.PlotOutputFile.Size = New System.Drawing.Size(472, 40)
        Me.PlotOutputFile.TabIndex = 34
        Me.PlotOutputFile.Text = "...PlotOutputFile..."
        '
        'ChangePosteriorApproxNs
        '
        Me.ChangePosteriorApproxNs.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChangePosteriorApproxNs.Cursor = System.Windows.Forms.Cursors.PanWest
        Me.ChangePosteriorApproxNs.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangePosteriorApproxNs.ForeColor = System.Drawing.Color.Navy
        Me.ChangePosteriorApproxNs.Location = New System.Drawing.Point(568, 280)
        Me.ChangePosteriorApproxNs.Name = "ChangePosteriorApproxNs"
        Me.ChangePosteriorApproxNs.Size = New System.Drawing.Size(144, 24)
        Me.ChangePosteriorApproxNs.TabIndex = 30
        Me.ChangePosteriorApproxNs.Text = "Change"
        '
        'ChangePosteriorApproxSettings
        '
        Me.ChangePosteriorApproxSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChangePosteriorApproxSettings.Cursor = System.Windows.Forms.Cursors.PanNW
        Me.ChangePosteriorApproxSettings.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangePosteriorApproxSettings.ForeColor = System.Drawing.Color.Navy
        Me.ChangePosteriorApproxSettings.Location = New System.Drawing.Point(568, 184)
        Me.ChangePosteriorApproxSettings.Name = "ChangePosteriorApproxSettings"
        Me.ChangePosteriorApproxSettings.Size = New System.Drawing.Size(144, 24)
        Me.ChangePosteriorApproxSettings.TabIndex = 29
        Me.ChangePosteriorApproxSettings.Text = "Change"
        '
        'panelAnalysisBetaPriorsThroughIntervals
        '
        Me.panelAnalysisBetaPriorsThroughIntervals.BackColor = System.Drawing.Color.OldLace
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.OddsRatioSummaryAnalysis)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label46)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label45)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.p01Analysis)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.p00Analysis)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label44)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.lblLogitIntercept)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label43)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label47)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.btnChangeAnalysisPriorThroughIntervals)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label48)
        Me.panelAnalysisBetaPriorsThroughIntervals.Controls.Add(Me.Label42)
        Me.panelAnalysisBetaPriorsThroughIntervals.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelAnalysisBetaPriorsThroughIntervals.Location = New System.Drawing.Point(24, 48)
        Me.panelAnalysisBetaPriorsThroughIntervals.Name = "panelAnalysisBetaPriorsThroughIntervals"
        Me.panelAnalysisBetaPriorsThroughIntervals.Size = New System.Drawing.Size(736, 344)
        Me.panelAnalysisBetaPriorsThroughIntervals.TabIndex = 82
        Me.panelAnalysisBetaPriorsThroughIntervals.Visible = False
        '
        'OddsRatioSummaryAnalysis
        '
        Me.OddsRatioSummaryAnalysis.ItemHeight = 15
        Me.OddsRatioSummaryAnalysis.Location = New System.Drawing.Point(104, 192)
        Me.OddsRatioSummaryAnalysis.Name = "OddsRatioSummaryAnalysis"
        Me.OddsRatioSummaryAnalysis.Size = New System.Drawing.Size(208, 124)
        Me.OddsRatioSummaryAnalysis.TabIndex = 82
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(224, 120)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(44, 24)
        Me.Label46.TabIndex = 81
        Me.Label46.Text = "to"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(112, 120)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(44, 24)
        Me.Label45.TabIndex = 80
        Me.Label45.Text = "from"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'p01Analysis
        '
        Me.p01Analysis.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p01Analysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p01Analysis.Location = New System.Drawing.Point(272, 120)
        Me.p01Analysis.Name = "p01Analysis"
        Me.p01Analysis.Size = New System.Drawing.Size(56, 24)
        Me.p01Analysis.TabIndex = 79
        Me.p01Analysis.Text = "2.32"
        Me.p01Analysis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'p00Analysis
        '
        Me.p00Analysis.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p00Analysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p00Analysis.Location = New System.Drawing.Point(160, 120)
        Me.p00Analysis.Name = "p00Analysis"
        Me.p00Analysis.Size = New System.Drawing.Size(56, 24)
        Me.p00Analysis.TabIndex = 78
        Me.p00Analysis.Text = "1.32"
        Me.p00Analysis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(56, 160)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(360, 24)
        Me.Label44.TabIndex = 76
        Me.Label44.Text = "95% prior interval for Odds Ratio(s)"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLogitIntercept
        '
        Me.lblLogitIntercept.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogitIntercept.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLogitIntercept.Location = New System.Drawing.Point(208, 96)
        Me.lblLogitIntercept.Name = "lblLogitIntercept"
        Me.lblLogitIntercept.Size = New System.Drawing.Size(472, 24)
        Me.lblLogitIntercept.TabIndex = 75
        Me.lblLogitIntercept.Text = "Pr{Outcome = 1 | x.cont = centering value, x.dichotomous = 0}"
        Me.lblLogitIntercept.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(32, 24)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(312, 24)
        Me.Label43.TabIndex = 73
        Me.Label43.Text = "Analysis prior for the regression coefficients"
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(32, 48)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(304, 23)
        Me.Label47.TabIndex = 69
        Me.Label47.Text = "was given through the following intervals"
        '
        'btnChangeAnalysisPriorThroughIntervals
        '
        Me.btnChangeAnalysisPriorThroughIntervals.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnChangeAnalysisPriorThroughIntervals.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeAnalysisPriorThroughIntervals.ForeColor = System.Drawing.Color.Navy
        Me.btnChangeAnalysisPriorThroughIntervals.Location = New System.Drawing.Point(568, 288)
        Me.btnChangeAnalysisPriorThroughIntervals.Name = "btnChangeAnalysisPriorThroughIntervals"
        Me.btnChangeAnalysisPriorThroughIntervals.Size = New System.Drawing.Size(144, 24)
        Me.btnChangeAnalysisPriorThroughIntervals.TabIndex = 29
        Me.btnChangeAnalysisPriorThroughIntervals.Text = "Change"
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label48.Location = New System.Drawing.Point(344, 24)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(16, 24)
        Me.Label48.TabIndex = 74
        Me.Label48.Text = "b"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(56, 96)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(152, 24)
        Me.Label42.TabIndex = 77
        Me.Label42.Text = "95% prior interval for"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelDesignBetaPriorsThroughIntervals
        '
        Me.panelDesignBetaPriorsThroughIntervals.BackColor = System.Drawing.Color.OldLace
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.OddsRatioSummaryDesign)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label49)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label50)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.p01Design)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.p00Design)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label53)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label54)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label55)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label17)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label22)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.btnChangeDesignPriorThroughIntervals)
        Me.panelDesignBetaPriorsThroughIntervals.Controls.Add(Me.Label40)
        Me.panelDesignBetaPriorsThroughIntervals.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelDesignBetaPriorsThroughIntervals.Location = New System.Drawing.Point(24, 48)
        Me.panelDesignBetaPriorsThroughIntervals.Name = "panelDesignBetaPriorsThroughIntervals"
        Me.panelDesignBetaPriorsThroughIntervals.Size = New System.Drawing.Size(736, 344)
        Me.panelDesignBetaPriorsThroughIntervals.TabIndex = 83
        Me.panelDesignBetaPriorsThroughIntervals.Visible = False
        '
        'OddsRatioSummaryDesign
        '
        Me.OddsRatioSummaryDesign.ItemHeight = 15
        Me.OddsRatioSummaryDesign.Location = New System.Drawing.Point(104, 192)
        Me.OddsRatioSummaryDesign.Name = "OddsRatioSummaryDesign"
        Me.OddsRatioSummaryDesign.Size = New System.Drawing.Size(208, 124)
        Me.OddsRatioSummaryDesign.TabIndex = 90
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(224, 120)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(44, 24)
        Me.Label49.TabIndex = 89
        Me.Label49.Text = "to"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(112, 120)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(44, 24)
        Me.Label50.TabIndex = 88
        Me.Label50.Text = "from"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'p01Design
        '
        Me.p01Design.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p01Design.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p01Design.Location = New System.Drawing.Point(272, 120)
        Me.p01Design.Name = "p01Design"
        Me.p01Design.Size = New System.Drawing.Size(56, 24)
        Me.p01Design.TabIndex = 87
        Me.p01Design.Text = "2.32"
        Me.p01Design.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'p00Design
        '
        Me.p00Design.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p00Design.ForeColor = System.Drawing.SystemColors.ControlText
        Me.p00Design.Location = New System.Drawing.Point(160, 120)
        Me.p00Design.Name = "p00Design"
        Me.p00Design.Size = New System.Drawing.Size(56, 24)
        Me.p00Design.TabIndex = 86
        Me.p00Design.Text = "1.32"
        Me.p00Design.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(56, 160)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(360, 24)
        Me.Label53.TabIndex = 84
        Me.Label53.Text = "95% prior interval for Odds Ratio(s)"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(208, 96)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(352, 24)
        Me.Label54.TabIndex = 83
        Me.Label54.Text = "Pr{Outcome = 1 | x.cont = avg, x.dichotomous = 0}"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(56, 96)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(152, 24)
        Me.Label55.TabIndex = 85
        Me.Label55.Text = "95% prior interval for"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(32, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(336, 24)
        Me.Label17.TabIndex = 73
        Me.Label17.Text = "Prior distribution for the regression coefficients"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(32, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(304, 23)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "was given through the following intervals"
        '
        'btnChangeDesignPriorThroughIntervals
        '
        Me.btnChangeDesignPriorThroughIntervals.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnChangeDesignPriorThroughIntervals.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeDesignPriorThroughIntervals.ForeColor = System.Drawing.Color.Navy
        Me.btnChangeDesignPriorThroughIntervals.Location = New System.Drawing.Point(568, 288)
        Me.btnChangeDesignPriorThroughIntervals.Name = "btnChangeDesignPriorThroughIntervals"
        Me.btnChangeDesignPriorThroughIntervals.Size = New System.Drawing.Size(144, 24)
        Me.btnChangeDesignPriorThroughIntervals.TabIndex = 29
        Me.btnChangeDesignPriorThroughIntervals.Text = "Change"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label40.Location = New System.Drawing.Point(368, 24)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(16, 24)
        Me.Label40.TabIndex = 74
        Me.Label40.Text = "b"
        '
        'panelMeasurementError
        '
        Me.panelMeasurementError.BackColor = System.Drawing.Color.OldLace
        Me.panelMeasurementError.Controls.Add(Me.lblMEModel)
        Me.panelMeasurementError.Controls.Add(Me.MeasErrorVariablesList)
        Me.panelMeasurementError.Controls.Add(Me.lblMEab)
        Me.panelMeasurementError.Controls.Add(Me.lblmeU)
        Me.panelMeasurementError.Controls.Add(Me.lblMEsigma)
        Me.panelMeasurementError.Controls.Add(Me.lblMEwith)
        Me.panelMeasurementError.Controls.Add(Me.lblsigma)
        Me.panelMeasurementError.Controls.Add(Me.lblMeasurementError1)
        Me.panelMeasurementError.Controls.Add(Me.lblMeasurementError0)
        Me.panelMeasurementError.Controls.Add(Me.btnChangeMeasurementError)
        Me.panelMeasurementError.Controls.Add(Me.lblOtherXVars)
        Me.panelMeasurementError.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelMeasurementError.Location = New System.Drawing.Point(24, 48)
        Me.panelMeasurementError.Name = "panelMeasurementError"
        Me.panelMeasurementError.Size = New System.Drawing.Size(736, 344)
        Me.panelMeasurementError.TabIndex = 36
        Me.panelMeasurementError.Visible = False
        '
        'lblMEModel
        '
        Me.lblMEModel.Location = New System.Drawing.Point(16, 288)
        Me.lblMEModel.Name = "lblMEModel"
        Me.lblMEModel.Size = New System.Drawing.Size(536, 32)
        Me.lblMEModel.TabIndex = 49
        Me.lblMEModel.Text = "Other independent variables (x.1, x.p, x.q, x.4) are measured exactly."
        '
        'MeasErrorVariablesList
        '
        Me.MeasErrorVariablesList.ItemHeight = 19
        Me.MeasErrorVariablesList.Location = New System.Drawing.Point(24, 80)
        Me.MeasErrorVariablesList.Name = "MeasErrorVariablesList"
        Me.MeasErrorVariablesList.Size = New System.Drawing.Size(200, 118)
        Me.MeasErrorVariablesList.TabIndex = 48
        '
        'lblMEab
        '
        Me.lblMEab.Location = New System.Drawing.Point(376, 88)
        Me.lblMEab.Name = "lblMEab"
        Me.lblMEab.Size = New System.Drawing.Size(344, 23)
        Me.lblMEab.TabIndex = 47
        Me.lblMEab.Text = "(a, b)"
        Me.lblMEab.Visible = False
        '
        'lblmeU
        '
        Me.lblmeU.Location = New System.Drawing.Point(304, 88)
        Me.lblmeU.Name = "lblmeU"
        Me.lblmeU.Size = New System.Drawing.Size(80, 23)
        Me.lblmeU.TabIndex = 36
        Me.lblmeU.Text = "~ Uniform"
        Me.lblmeU.Visible = False
        '
        'lblMEsigma
        '
        Me.lblMEsigma.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblMEsigma.Location = New System.Drawing.Point(280, 88)
        Me.lblMEsigma.Name = "lblMEsigma"
        Me.lblMEsigma.Size = New System.Drawing.Size(24, 23)
        Me.lblMEsigma.TabIndex = 35
        Me.lblMEsigma.Text = "s"
        Me.lblMEsigma.Visible = False
        '
        'lblMEwith
        '
        Me.lblMEwith.Location = New System.Drawing.Point(224, 88)
        Me.lblMEwith.Name = "lblMEwith"
        Me.lblMEwith.Size = New System.Drawing.Size(48, 23)
        Me.lblMEwith.TabIndex = 34
        Me.lblMEwith.Text = "with"
        Me.lblMEwith.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMEwith.Visible = False
        '
        'lblsigma
        '
        Me.lblsigma.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblsigma.Location = New System.Drawing.Point(216, 48)
        Me.lblsigma.Name = "lblsigma"
        Me.lblsigma.Size = New System.Drawing.Size(16, 23)
        Me.lblsigma.TabIndex = 33
        Me.lblsigma.Text = "s"
        Me.lblsigma.Visible = False
        '
        'lblMeasurementError1
        '
        Me.lblMeasurementError1.Location = New System.Drawing.Point(16, 48)
        Me.lblMeasurementError1.Name = "lblMeasurementError1"
        Me.lblMeasurementError1.Size = New System.Drawing.Size(648, 23)
        Me.lblMeasurementError1.TabIndex = 32
        Me.lblMeasurementError1.Text = "and s.d. around true value =       , namely"
        '
        'lblMeasurementError0
        '
        Me.lblMeasurementError0.Location = New System.Drawing.Point(16, 24)
        Me.lblMeasurementError0.Name = "lblMeasurementError0"
        Me.lblMeasurementError0.Size = New System.Drawing.Size(648, 23)
        Me.lblMeasurementError0.TabIndex = 31
        Me.lblMeasurementError0.Text = "One ore more independent variable(s) is measured with error, with mean = true val" & _
            "ue "
        '
        'btnChangeMeasurementError
        '
        Me.btnChangeMeasurementError.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnChangeMeasurementError.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeMeasurementError.ForeColor = System.Drawing.Color.Navy
        Me.btnChangeMeasurementError.Location = New System.Drawing.Point(568, 288)
        Me.btnChangeMeasurementError.Name = "btnChangeMeasurementError"
        Me.btnChangeMeasurementError.Size = New System.Drawing.Size(144, 24)
        Me.btnChangeMeasurementError.TabIndex = 30
        Me.btnChangeMeasurementError.Text = "Change"
        '
        'lblOtherXVars
        '
        Me.lblOtherXVars.Location = New System.Drawing.Point(16, 216)
        Me.lblOtherXVars.Name = "lblOtherXVars"
        Me.lblOtherXVars.Size = New System.Drawing.Size(696, 56)
        Me.lblOtherXVars.TabIndex = 46
        Me.lblOtherXVars.Text = "Other independent variables (x.1, x.p, x.q, x.4) are measured exactly."
        '
        'panelMCMCSettings
        '
        Me.panelMCMCSettings.BackColor = System.Drawing.Color.OldLace
        Me.panelMCMCSettings.Controls.Add(Me.lblLowerSampleSize)
        Me.panelMCMCSettings.Controls.Add(Me.wbmemoryclear)
        Me.panelMCMCSettings.Controls.Add(Me.Change1)
        Me.panelMCMCSettings.Controls.Add(Me.lblMaxSS)
        Me.panelMCMCSettings.Controls.Add(Me.lblStep0)
        Me.panelMCMCSettings.Controls.Add(Me.lblN0)
        Me.panelMCMCSettings.Controls.Add(Me.lblXSize)
        Me.panelMCMCSettings.Controls.Add(Me.lblSearchAlgorithm)
        Me.panelMCMCSettings.Controls.Add(Me.lblGibbs)
        Me.panelMCMCSettings.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelMCMCSettings.Location = New System.Drawing.Point(24, 48)
        Me.panelMCMCSettings.Name = "panelMCMCSettings"
        Me.panelMCMCSettings.Size = New System.Drawing.Size(736, 344)
        Me.panelMCMCSettings.TabIndex = 32
        '
        'lblLowerSampleSize
        '
        Me.lblLowerSampleSize.Location = New System.Drawing.Point(16, 192)
        Me.lblLowerSampleSize.Name = "lblLowerSampleSize"
        Me.lblLowerSampleSize.Size = New System.Drawing.Size(696, 23)
        Me.lblLowerSampleSize.TabIndex = 9
        '
        'wbmemoryclear
        '
        Me.wbmemoryclear.Location = New System.Drawing.Point(16, 168)
        Me.wbmemoryclear.Name = "wbmemoryclear"
        Me.wbmemoryclear.Size = New System.Drawing.Size(696, 23)
        Me.wbmemoryclear.TabIndex = 8
        '
        'Change1
        '
        Me.Change1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Change1.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Change1.ForeColor = System.Drawing.Color.Navy
        Me.Change1.Location = New System.Drawing.Point(568, 296)
        Me.Change1.Name = "Change1"
        Me.Change1.Size = New System.Drawing.Size(144, 24)
        Me.Change1.TabIndex = 0
        Me.Change1.Text = "Change"
        '
        'lblMaxSS
        '
        Me.lblMaxSS.Location = New System.Drawing.Point(16, 144)
        Me.lblMaxSS.Name = "lblMaxSS"
        Me.lblMaxSS.Size = New System.Drawing.Size(696, 23)
        Me.lblMaxSS.TabIndex = 6
        '
        'lblStep0
        '
        Me.lblStep0.Location = New System.Drawing.Point(16, 120)
        Me.lblStep0.Name = "lblStep0"
        Me.lblStep0.Size = New System.Drawing.Size(696, 23)
        Me.lblStep0.TabIndex = 5
        '
        'lblN0
        '
        Me.lblN0.Location = New System.Drawing.Point(16, 96)
        Me.lblN0.Name = "lblN0"
        Me.lblN0.Size = New System.Drawing.Size(696, 23)
        Me.lblN0.TabIndex = 4
        '
        'lblXSize
        '
        Me.lblXSize.Location = New System.Drawing.Point(16, 72)
        Me.lblXSize.Name = "lblXSize"
        Me.lblXSize.Size = New System.Drawing.Size(696, 23)
        Me.lblXSize.TabIndex = 3
        Me.lblXSize.Text = "XSize"
        '
        'lblSearchAlgorithm
        '
        Me.lblSearchAlgorithm.Location = New System.Drawing.Point(16, 24)
        Me.lblSearchAlgorithm.Name = "lblSearchAlgorithm"
        Me.lblSearchAlgorithm.Size = New System.Drawing.Size(696, 23)
        Me.lblSearchAlgorithm.TabIndex = 2
        '
        'lblGibbs
        '
        Me.lblGibbs.Location = New System.Drawing.Point(16, 48)
        Me.lblGibbs.Name = "lblGibbs"
        Me.lblGibbs.Size = New System.Drawing.Size(696, 23)
        Me.lblGibbs.TabIndex = 1
        Me.lblGibbs.Text = "gibbs/burnin"
        '
        'panelXDistrn
        '
        Me.panelXDistrn.BackColor = System.Drawing.Color.OldLace
        Me.panelXDistrn.Controls.Add(Me.RCodeCannotBeModified)
        Me.panelXDistrn.Controls.Add(Me.Label23)
        Me.panelXDistrn.Controls.Add(Me.lblX)
        Me.panelXDistrn.Controls.Add(Me.ChangeXDistrn)
        Me.panelXDistrn.Controls.Add(Me.panelXIsMultivNormal)
        Me.panelXDistrn.Controls.Add(Me.panelMyRCode)
        Me.panelXDistrn.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelXDistrn.Location = New System.Drawing.Point(24, 48)
        Me.panelXDistrn.Name = "panelXDistrn"
        Me.panelXDistrn.Size = New System.Drawing.Size(736, 344)
        Me.panelXDistrn.TabIndex = 33
        Me.panelXDistrn.Visible = False
        '
        'RCodeCannotBeModified
        '
        Me.RCodeCannotBeModified.ForeColor = System.Drawing.Color.Crimson
        Me.RCodeCannotBeModified.Location = New System.Drawing.Point(32, 288)
        Me.RCodeCannotBeModified.Name = "RCodeCannotBeModified"
        Me.RCodeCannotBeModified.Size = New System.Drawing.Size(200, 23)
        Me.RCodeCannotBeModified.TabIndex = 70
        Me.RCodeCannotBeModified.Text = "R code cannot be modified."
        Me.RCodeCannotBeModified.Visible = False
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(32, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(568, 23)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "The distribution of independent data"
        '
        'lblX
        '
        Me.lblX.Location = New System.Drawing.Point(32, 72)
        Me.lblX.Name = "lblX"
        Me.lblX.Size = New System.Drawing.Size(568, 23)
        Me.lblX.TabIndex = 69
        Me.lblX.Text = "X = ()"
        '
        'ChangeXDistrn
        '
        Me.ChangeXDistrn.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ChangeXDistrn.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChangeXDistrn.ForeColor = System.Drawing.Color.Navy
        Me.ChangeXDistrn.Location = New System.Drawing.Point(568, 304)
        Me.ChangeXDistrn.Name = "ChangeXDistrn"
        Me.ChangeXDistrn.Size = New System.Drawing.Size(144, 24)
        Me.ChangeXDistrn.TabIndex = 30
        Me.ChangeXDistrn.Text = "Change"
        '
        'panelXIsMultivNormal
        '
        Me.panelXIsMultivNormal.BackColor = System.Drawing.Color.Transparent
        Me.panelXIsMultivNormal.Controls.Add(Me.dgPrecX)
        Me.panelXIsMultivNormal.Controls.Add(Me.dgMeansX)
        Me.panelXIsMultivNormal.Controls.Add(Me.lblsmallSigmaLambda)
        Me.panelXIsMultivNormal.Controls.Add(Me.lblCovPrecMatrix)
        Me.panelXIsMultivNormal.Controls.Add(Me.Label29)
        Me.panelXIsMultivNormal.Controls.Add(Me.Label28)
        Me.panelXIsMultivNormal.Controls.Add(Me.Label26)
        Me.panelXIsMultivNormal.Controls.Add(Me.lblmu)
        Me.panelXIsMultivNormal.Controls.Add(Me.lblSigmaLambda)
        Me.panelXIsMultivNormal.Location = New System.Drawing.Point(32, 96)
        Me.panelXIsMultivNormal.Name = "panelXIsMultivNormal"
        Me.panelXIsMultivNormal.Size = New System.Drawing.Size(680, 192)
        Me.panelXIsMultivNormal.TabIndex = 0
        Me.panelXIsMultivNormal.Visible = False
        '
        'dgPrecX
        '
        Me.dgPrecX.AllowSorting = False
        Me.dgPrecX.DataMember = ""
        Me.dgPrecX.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPrecX.Location = New System.Drawing.Point(360, 32)
        Me.dgPrecX.Name = "dgPrecX"
        Me.dgPrecX.Size = New System.Drawing.Size(320, 144)
        Me.dgPrecX.TabIndex = 80
        '
        'dgMeansX
        '
        Me.dgMeansX.AllowSorting = False
        Me.dgMeansX.DataMember = ""
        Me.dgMeansX.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMeansX.Location = New System.Drawing.Point(72, 32)
        Me.dgMeansX.Name = "dgMeansX"
        Me.dgMeansX.Size = New System.Drawing.Size(190, 144)
        Me.dgMeansX.TabIndex = 79
        '
        'lblsmallSigmaLambda
        '
        Me.lblsmallSigmaLambda.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblsmallSigmaLambda.Location = New System.Drawing.Point(408, 0)
        Me.lblsmallSigmaLambda.Name = "lblsmallSigmaLambda"
        Me.lblsmallSigmaLambda.Size = New System.Drawing.Size(16, 32)
        Me.lblsmallSigmaLambda.TabIndex = 68
        Me.lblsmallSigmaLambda.Text = "S"
        '
        'lblCovPrecMatrix
        '
        Me.lblCovPrecMatrix.Location = New System.Drawing.Point(248, 0)
        Me.lblCovPrecMatrix.Name = "lblCovPrecMatrix"
        Me.lblCovPrecMatrix.Size = New System.Drawing.Size(160, 23)
        Me.lblCovPrecMatrix.TabIndex = 67
        Me.lblCovPrecMatrix.Text = "and covariance matrix"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(0, 24)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(56, 23)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "where"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label28.Location = New System.Drawing.Point(232, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(16, 32)
        Me.Label28.TabIndex = 65
        Me.Label28.Text = "m"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(240, 23)
        Me.Label26.TabIndex = 64
        Me.Label26.Text = "is multivariate normal with mean"
        '
        'lblmu
        '
        Me.lblmu.Font = New System.Drawing.Font("Symbol", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblmu.Location = New System.Drawing.Point(16, 72)
        Me.lblmu.Name = "lblmu"
        Me.lblmu.Size = New System.Drawing.Size(56, 48)
        Me.lblmu.TabIndex = 63
        Me.lblmu.Text = "m ="
        Me.lblmu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSigmaLambda
        '
        Me.lblSigmaLambda.Font = New System.Drawing.Font("Symbol", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblSigmaLambda.Location = New System.Drawing.Point(272, 72)
        Me.lblSigmaLambda.Name = "lblSigmaLambda"
        Me.lblSigmaLambda.Size = New System.Drawing.Size(72, 48)
        Me.lblSigmaLambda.TabIndex = 56
        Me.lblSigmaLambda.Text = ", S ="
        Me.lblSigmaLambda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelMyRCode
        '
        Me.panelMyRCode.BackColor = System.Drawing.Color.Transparent
        Me.panelMyRCode.Controls.Add(Me.Label31)
        Me.panelMyRCode.Controls.Add(Me.Label30)
        Me.panelMyRCode.Controls.Add(Me.RCode)
        Me.panelMyRCode.Controls.Add(Me.lblMyXVar)
        Me.panelMyRCode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelMyRCode.Location = New System.Drawing.Point(32, 96)
        Me.panelMyRCode.Name = "panelMyRCode"
        Me.panelMyRCode.Size = New System.Drawing.Size(680, 192)
        Me.panelMyRCode.TabIndex = 33
        Me.panelMyRCode.Visible = False
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(0, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(408, 23)
        Me.Label31.TabIndex = 67
        Me.Label31.Text = "found on the last line of code."
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(408, 23)
        Me.Label30.TabIndex = 65
        Me.Label30.Text = "is that described in your R code (below) through the object"
        '
        'RCode
        '
        Me.RCode.AcceptsReturn = True
        Me.RCode.BackColor = System.Drawing.SystemColors.HighlightText
        Me.RCode.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCode.Location = New System.Drawing.Point(0, 48)
        Me.RCode.Multiline = True
        Me.RCode.Name = "RCode"
        Me.RCode.ReadOnly = True
        Me.RCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RCode.Size = New System.Drawing.Size(656, 144)
        Me.RCode.TabIndex = 68
        Me.RCode.Text = ""
        '
        'lblMyXVar
        '
        Me.lblMyXVar.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMyXVar.Location = New System.Drawing.Point(416, 0)
        Me.lblMyXVar.Name = "lblMyXVar"
        Me.lblMyXVar.Size = New System.Drawing.Size(152, 23)
        Me.lblMyXVar.TabIndex = 66
        Me.lblMyXVar.Text = "my.XXX"
        Me.lblMyXVar.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'panelSSizeCriterion
        '
        Me.panelSSizeCriterion.BackColor = System.Drawing.Color.OldLace
        Me.panelSSizeCriterion.Controls.Add(Me.lblMonitoredParm)
        Me.panelSSizeCriterion.Controls.Add(Me.Button4)
        Me.panelSSizeCriterion.Controls.Add(Me.lblhpde)
        Me.panelSSizeCriterion.Controls.Add(Me.lblhpdf)
        Me.panelSSizeCriterion.Controls.Add(Me.lblCriterion)
        Me.panelSSizeCriterion.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelSSizeCriterion.Location = New System.Drawing.Point(24, 48)
        Me.panelSSizeCriterion.Name = "panelSSizeCriterion"
        Me.panelSSizeCriterion.Size = New System.Drawing.Size(736, 344)
        Me.panelSSizeCriterion.TabIndex = 46
        Me.panelSSizeCriterion.Visible = False
        '
        'lblMonitoredParm
        '
        Me.lblMonitoredParm.Location = New System.Drawing.Point(32, 72)
        Me.lblMonitoredParm.Name = "lblMonitoredParm"
        Me.lblMonitoredParm.Size = New System.Drawing.Size(680, 24)
        Me.lblMonitoredParm.TabIndex = 4
        Me.lblMonitoredParm.Text = "Monitored regression parameter:"
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Navy
        Me.Button4.Location = New System.Drawing.Point(568, 288)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(144, 24)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Change"
        '
        'lblhpde
        '
        Me.lblhpde.Location = New System.Drawing.Point(32, 120)
        Me.lblhpde.Name = "lblhpde"
        Me.lblhpde.Size = New System.Drawing.Size(384, 24)
        Me.lblhpde.TabIndex = 2
        Me.lblhpde.Text = "HPD covg/"
        '
        'lblhpdf
        '
        Me.lblhpdf.Location = New System.Drawing.Point(32, 96)
        Me.lblhpdf.Name = "lblhpdf"
        Me.lblhpdf.Size = New System.Drawing.Size(384, 24)
        Me.lblhpdf.TabIndex = 1
        Me.lblhpdf.Text = "HPD len/"
        '
        'lblCriterion
        '
        Me.lblCriterion.Location = New System.Drawing.Point(32, 32)
        Me.lblCriterion.Name = "lblCriterion"
        Me.lblCriterion.Size = New System.Drawing.Size(680, 32)
        Me.lblCriterion.TabIndex = 0
        Me.lblCriterion.Text = "Minimal sample size satisfying MLC will be calculated."
        '
        'panelMySSizes
        '
        Me.panelMySSizes.BackColor = System.Drawing.Color.OldLace
        Me.panelMySSizes.Controls.Add(Me.Button3)
        Me.panelMySSizes.Controls.Add(Me.lblForMySSizes)
        Me.panelMySSizes.Controls.Add(Me.Button2)
        Me.panelMySSizes.Controls.Add(Me.lblWhat)
        Me.panelMySSizes.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelMySSizes.Location = New System.Drawing.Point(24, 48)
        Me.panelMySSizes.Name = "panelMySSizes"
        Me.panelMySSizes.Size = New System.Drawing.Size(736, 344)
        Me.panelMySSizes.TabIndex = 33
        Me.panelMySSizes.Visible = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button3.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Navy
        Me.Button3.Location = New System.Drawing.Point(568, 88)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(144, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Change"
        '
        'lblForMySSizes
        '
        Me.lblForMySSizes.Location = New System.Drawing.Point(32, 112)
        Me.lblForMySSizes.Name = "lblForMySSizes"
        Me.lblForMySSizes.Size = New System.Drawing.Size(680, 48)
        Me.lblForMySSizes.TabIndex = 3
        Me.lblForMySSizes.Text = "for sample sizes:"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Navy
        Me.Button2.Location = New System.Drawing.Point(568, 160)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(144, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Change"
        '
        'lblWhat
        '
        Me.lblWhat.Location = New System.Drawing.Point(32, 40)
        Me.lblWhat.Name = "lblWhat"
        Me.lblWhat.Size = New System.Drawing.Size(680, 48)
        Me.lblWhat.TabIndex = 2
        Me.lblWhat.Text = "lblWhat"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Enabled = False
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Ok.Location = New System.Drawing.Point(728, 768)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(184, 64)
        Me.Ok.TabIndex = 45
        Me.Ok.Text = "Proceed to Sample Size calculations >>"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(728, 752)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 16)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Run now"
        '
        'Register
        '
        Me.Register.BackColor = System.Drawing.Color.Navy
        Me.Register.Enabled = False
        Me.Register.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Register.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Register.Location = New System.Drawing.Point(728, 672)
        Me.Register.Name = "Register"
        Me.Register.Size = New System.Drawing.Size(184, 64)
        Me.Register.TabIndex = 47
        Me.Register.Text = "Register Problem Description >>"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(728, 656)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(184, 16)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Run later"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SaveAs})
        Me.MenuItem1.Text = "Output"
        '
        'SaveAs
        '
        Me.SaveAs.Index = 0
        Me.SaveAs.Text = "Save as..."
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4})
        Me.MenuItem3.Text = "Help"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "View instructions (.pdf)"
        '
        'Output
        '
        Me.Output.Controls.Add(Me.lnkOutputLocation)
        Me.Output.Controls.Add(Me.Label21)
        Me.Output.Controls.Add(Me.minimized)
        Me.Output.Controls.Add(Me.normal)
        Me.Output.Controls.Add(Me.lbloutfile)
        Me.Output.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Output.ForeColor = System.Drawing.Color.Navy
        Me.Output.Location = New System.Drawing.Point(48, 656)
        Me.Output.Name = "Output"
        Me.Output.Size = New System.Drawing.Size(584, 176)
        Me.Output.TabIndex = 49
        Me.Output.TabStop = False
        Me.Output.Text = "Pkg.Name Output"
        '
        'lnkOutputLocation
        '
        Me.lnkOutputLocation.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkOutputLocation.LinkColor = System.Drawing.Color.Navy
        Me.lnkOutputLocation.Location = New System.Drawing.Point(16, 20)
        Me.lnkOutputLocation.Name = "lnkOutputLocation"
        Me.lnkOutputLocation.Size = New System.Drawing.Size(184, 23)
        Me.lnkOutputLocation.TabIndex = 13
        Me.lnkOutputLocation.TabStop = True
        Me.lnkOutputLocation.Text = "Output Location"
        Me.lnkOutputLocation.VisitedLinkColor = System.Drawing.Color.Navy
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(16, 80)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(208, 16)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "When done, prompt me with"
        '
        'minimized
        '
        Me.minimized.Checked = True
        Me.minimized.Location = New System.Drawing.Point(32, 120)
        Me.minimized.Name = "minimized"
        Me.minimized.Size = New System.Drawing.Size(208, 16)
        Me.minimized.TabIndex = 12
        Me.minimized.TabStop = True
        Me.minimized.Text = "minimized window"
        '
        'normal
        '
        Me.normal.Location = New System.Drawing.Point(32, 104)
        Me.normal.Name = "normal"
        Me.normal.Size = New System.Drawing.Size(208, 16)
        Me.normal.TabIndex = 11
        Me.normal.Text = "normal pop-up window"
        '
        'lbloutfile
        '
        Me.lbloutfile.BackColor = System.Drawing.Color.OldLace
        Me.lbloutfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lbloutfile.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbloutfile.ForeColor = System.Drawing.Color.Navy
        Me.lbloutfile.Location = New System.Drawing.Point(16, 40)
        Me.lbloutfile.Name = "lbloutfile"
        Me.lbloutfile.Size = New System.Drawing.Size(560, 40)
        Me.lbloutfile.TabIndex = 8
        Me.lbloutfile.Text = "(to be specified)"
        '
        'ProblemReviewal
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.OldLace
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(976, 865)
        Me.Controls.Add(Me.Output)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Register)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Name = "ProblemReviewal"
        Me.Text = "Problem Reviewal"
        Me.Panel1.ResumeLayout(False)
        Me.panelCenteringValues.ResumeLayout(False)
        Me.panelBG.ResumeLayout(False)
        Me.panelRegressionErrorTerm.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.panelXDistrnUnivariate.ResumeLayout(False)
        Me.panelAnalysisBetaPriors.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.dgPrecA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMeansA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelDesignBetaPriors.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgPrecD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMeansD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelValidatePosteriorApprox.ResumeLayout(False)
        Me.panelAnalysisBetaPriorsThroughIntervals.ResumeLayout(False)
        Me.panelDesignBetaPriorsThroughIntervals.ResumeLayout(False)
        Me.panelMeasurementError.ResumeLayout(False)
        Me.panelMCMCSettings.ResumeLayout(False)
        Me.panelXDistrn.ResumeLayout(False)
        Me.panelXIsMultivNormal.ResumeLayout(False)
        CType(Me.dgPrecX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgMeansX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelMyRCode.ResumeLayout(False)
        Me.panelSSizeCriterion.ResumeLayout(False)
        Me.panelMySSizes.ResumeLayout(False)
        Me.Output.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
