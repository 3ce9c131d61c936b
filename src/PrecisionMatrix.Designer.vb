Partial Public Class PrecisionMatrix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Compute As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents roMatrixEntries As System.Windows.Forms.MenuItem
    Friend WithEvents roMatrixEntries2 As System.Windows.Forms.MenuItem
    Friend WithEvents roMatrixEntries3 As System.Windows.Forms.MenuItem
    Friend WithEvents roMatrixEntries4 As System.Windows.Forms.MenuItem
    Friend WithEvents roMatrixEntries5 As System.Windows.Forms.MenuItem
    Friend WithEvents roMatrixEntries6 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClearEntries As System.Windows.Forms.MenuItem
    Friend WithEvents mnuIndependance As System.Windows.Forms.MenuItem
    Friend WithEvents lblMeans As System.Windows.Forms.Label
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblPreviousDistrns As System.Windows.Forms.Label
    Friend WithEvents ParametersSetLabel As System.Windows.Forms.TextBox
    Friend WithEvents PreviousDistrns As System.Windows.Forms.ListBox
    Friend WithEvents mnuPreviousLabels As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPreviousLabelsShow As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPreviousLabelsHide As System.Windows.Forms.MenuItem
    Friend WithEvents dgMeans As System.Windows.Forms.DataGrid
    Friend WithEvents dgPrec As System.Windows.Forms.DataGrid
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUpperTriangularNonEditable As System.Windows.Forms.MenuItem
    Friend WithEvents mnuUpperTriangularEditable As System.Windows.Forms.MenuItem
    Friend WithEvents mnuInvertMatrix As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSwitchMatrix As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEditMatrix As System.Windows.Forms.MenuItem
    Friend WithEvents lblCovariancePrecisionMatrix As System.Windows.Forms.Label
    Friend WithEvents roMatrixEntries1 As System.Windows.Forms.MenuItem
    Friend WithEvents btnRatherThroughIntervals As System.Windows.Forms.Button
    Friend WithEvents panelOddsRatioPriorIntervals As System.Windows.Forms.Panel
    Friend WithEvents btnRatherThroughMultivariateNormal As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOkThroughOddsRatioIntervals As System.Windows.Forms.Button
    Friend WithEvents lblOddsRatio As System.Windows.Forms.Label
    Friend WithEvents OddsRatio1 As System.Windows.Forms.TextBox
    Friend WithEvents OddsRatio0 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OddsRatioSummary As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents p01 As System.Windows.Forms.TextBox
    Friend WithEvents p00 As System.Windows.Forms.TextBox
    Friend WithEvents lblLogitIntercept As System.Windows.Forms.Label
    Friend WithEvents lblPriorInterval As System.Windows.Forms.TextBox
    Friend WithEvents lbPreviousLogitIntervals As System.Windows.Forms.ListBox
    Friend WithEvents lblOR0 As System.Windows.Forms.Label
    Friend WithEvents lblOR As System.Windows.Forms.Label
    Friend WithEvents lblWhichPrior As System.Windows.Forms.Label
    Friend WithEvents XVars12Panel As System.Windows.Forms.Panel
    Friend WithEvents lblAnd As System.Windows.Forms.Label
    Friend WithEvents lblPrecisionXVars As System.Windows.Forms.Label
    Friend WithEvents lblXVar2 As System.Windows.Forms.Label
    Friend WithEvents lblXVar1 As System.Windows.Forms.Label
    Friend WithEvents lblPreviousDistrnsUsedWithORCIs As System.Windows.Forms.Label
    Friend WithEvents mnuMeans As System.Windows.Forms.MenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mnuSetMeansTo0 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PrecisionMatrix))
        Me.Compute = New System.Windows.Forms.Button()
        Me.lblMeans = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgPrec = New System.Windows.Forms.DataGrid()
        Me.XVars12Panel = New System.Windows.Forms.Panel()
        Me.lblXVar1 = New System.Windows.Forms.Label()
        Me.lblXVar2 = New System.Windows.Forms.Label()
        Me.lblAnd = New System.Windows.Forms.Label()
        Me.lblPrecisionXVars = New System.Windows.Forms.Label()
        Me.lblWhichPrior = New System.Windows.Forms.Label()
        Me.btnRatherThroughIntervals = New System.Windows.Forms.Button()
        Me.lblCovariancePrecisionMatrix = New System.Windows.Forms.Label()
        Me.dgMeans = New System.Windows.Forms.DataGrid()
        Me.ParametersSetLabel = New System.Windows.Forms.TextBox()
        Me.PreviousDistrns = New System.Windows.Forms.ListBox()
        Me.lblPreviousDistrns = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.mnuEditMatrix = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries1 = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries2 = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries3 = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries4 = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries5 = New System.Windows.Forms.MenuItem()
        Me.roMatrixEntries6 = New System.Windows.Forms.MenuItem()
        Me.mnuIndependance = New System.Windows.Forms.MenuItem()
        Me.mnuClearEntries = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.mnuUpperTriangularEditable = New System.Windows.Forms.MenuItem()
        Me.mnuUpperTriangularNonEditable = New System.Windows.Forms.MenuItem()
        Me.mnuInvertMatrix = New System.Windows.Forms.MenuItem()
        Me.mnuSwitchMatrix = New System.Windows.Forms.MenuItem()
        Me.mnuMeans = New System.Windows.Forms.MenuItem()
        Me.mnuSetMeansTo0 = New System.Windows.Forms.MenuItem()
        Me.mnuPreviousLabels = New System.Windows.Forms.MenuItem()
        Me.mnuPreviousLabelsShow = New System.Windows.Forms.MenuItem()
        Me.mnuPreviousLabelsHide = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.panelOddsRatioPriorIntervals = New System.Windows.Forms.Panel()
        Me.lblOR0 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.OddsRatioSummary = New System.Windows.Forms.ListBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.OddsRatio1 = New System.Windows.Forms.TextBox()
        Me.OddsRatio0 = New System.Windows.Forms.TextBox()
        Me.lblOddsRatio = New System.Windows.Forms.Label()
        Me.lblOR = New System.Windows.Forms.Label()
        Me.p01 = New System.Windows.Forms.TextBox()
        Me.p00 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblLogitIntercept = New System.Windows.Forms.Label()
        Me.btnRatherThroughMultivariateNormal = New System.Windows.Forms.Button()
        Me.lblPriorInterval = New System.Windows.Forms.TextBox()
        Me.lbPreviousLogitIntervals = New System.Windows.Forms.ListBox()
        Me.lblPreviousDistrnsUsedWithORCIs = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOkThroughOddsRatioIntervals = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.dgPrec, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XVars12Panel.SuspendLayout()
        CType(Me.dgMeans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelOddsRatioPriorIntervals.SuspendLayout()
        Me.SuspendLayout()
        '
        'Compute
        '
        Me.Compute.BackColor = System.Drawing.Color.Navy
        Me.Compute.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compute.ForeColor = System.Drawing.Color.Snow
        Me.Compute.Location = New System.Drawing.Point(40, 448)
        Me.Compute.Name = "Compute"
        Me.Compute.Size = New System.Drawing.Size(384, 56)
        Me.Compute.TabIndex = 7
        Me.Compute.Text = "Next >>"
        '
        'lblMeans
        '
        Me.lblMeans.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeans.Location = New System.Drawing.Point(48, 56)
        Me.lblMeans.Name = "lblMeans"
        Me.lblMeans.Size = New System.Drawing.Size(216, 40)
        Me.lblMeans.TabIndex = 46
        Me.lblMeans.Text = "Parameter Prior Means"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.dgPrec)
        Me.Panel1.Controls.Add(Me.XVars12Panel)
        Me.Panel1.Controls.Add(Me.lblWhichPrior)
        Me.Panel1.Controls.Add(Me.btnRatherThroughIntervals)
        Me.Panel1.Controls.Add(Me.lblCovariancePrecisionMatrix)
        Me.Panel1.Controls.Add(Me.dgMeans)
        Me.Panel1.Controls.Add(Me.ParametersSetLabel)
        Me.Panel1.Controls.Add(Me.PreviousDistrns)
        Me.Panel1.Controls.Add(Me.lblPreviousDistrns)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Compute)
        Me.Panel1.Controls.Add(Me.lblMeans)
        Me.Panel1.Location = New System.Drawing.Point(72, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(920, 560)
        Me.Panel1.TabIndex = 47
        '
        'dgPrec
        '
        Me.dgPrec.AllowSorting = False
        Me.dgPrec.DataMember = ""
        Me.dgPrec.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgPrec.Location = New System.Drawing.Point(288, 104)
        Me.dgPrec.Name = "dgPrec"
        Me.dgPrec.Size = New System.Drawing.Size(584, 168)
        Me.dgPrec.TabIndex = 55
        '
        'XVars12Panel
        '
        Me.XVars12Panel.BackColor = System.Drawing.Color.CadetBlue
        Me.XVars12Panel.Controls.Add(Me.lblXVar1)
        Me.XVars12Panel.Controls.Add(Me.lblXVar2)
        Me.XVars12Panel.Controls.Add(Me.lblAnd)
        Me.XVars12Panel.Controls.Add(Me.lblPrecisionXVars)
        Me.XVars12Panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XVars12Panel.ForeColor = System.Drawing.Color.White
        Me.XVars12Panel.Location = New System.Drawing.Point(288, 272)
        Me.XVars12Panel.Name = "XVars12Panel"
        Me.XVars12Panel.Size = New System.Drawing.Size(584, 64)
        Me.XVars12Panel.TabIndex = 83
        Me.XVars12Panel.Visible = False
        '
        'lblXVar1
        '
        Me.lblXVar1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXVar1.Location = New System.Drawing.Point(8, 24)
        Me.lblXVar1.Name = "lblXVar1"
        Me.lblXVar1.Size = New System.Drawing.Size(568, 16)
        Me.lblXVar1.TabIndex = 3
        Me.lblXVar1.Text = "xvar1"
        '
        'lblXVar2
        '
        Me.lblXVar2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblXVar2.Location = New System.Drawing.Point(40, 40)
        Me.lblXVar2.Name = "lblXVar2"
        Me.lblXVar2.Size = New System.Drawing.Size(536, 16)
        Me.lblXVar2.TabIndex = 2
        Me.lblXVar2.Text = "xvar2"
        Me.lblXVar2.Visible = False
        '
        'lblAnd
        '
        Me.lblAnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnd.Location = New System.Drawing.Point(8, 40)
        Me.lblAnd.Name = "lblAnd"
        Me.lblAnd.Size = New System.Drawing.Size(32, 16)
        Me.lblAnd.TabIndex = 1
        Me.lblAnd.Text = "and"
        Me.lblAnd.Visible = False
        '
        'lblPrecisionXVars
        '
        Me.lblPrecisionXVars.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecisionXVars.Location = New System.Drawing.Point(8, 8)
        Me.lblPrecisionXVars.Name = "lblPrecisionXVars"
        Me.lblPrecisionXVars.Size = New System.Drawing.Size(248, 16)
        Me.lblPrecisionXVars.TabIndex = 0
        Me.lblPrecisionXVars.Text = "Variance/precision of"
        '
        'lblWhichPrior
        '
        Me.lblWhichPrior.Font = New System.Drawing.Font("Cooper Black", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhichPrior.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblWhichPrior.Location = New System.Drawing.Point(32, 16)
        Me.lblWhichPrior.Name = "lblWhichPrior"
        Me.lblWhichPrior.Size = New System.Drawing.Size(656, 23)
        Me.lblWhichPrior.TabIndex = 82
        Me.lblWhichPrior.Text = "Design prior"
        '
        'btnRatherThroughIntervals
        '
        Me.btnRatherThroughIntervals.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRatherThroughIntervals.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRatherThroughIntervals.ForeColor = System.Drawing.Color.Navy
        Me.btnRatherThroughIntervals.Location = New System.Drawing.Point(608, 512)
        Me.btnRatherThroughIntervals.Name = "btnRatherThroughIntervals"
        Me.btnRatherThroughIntervals.Size = New System.Drawing.Size(312, 48)
        Me.btnRatherThroughIntervals.TabIndex = 57
        Me.btnRatherThroughIntervals.Text = "Rather define through Odds Ratio 95% prior intervals"
        Me.btnRatherThroughIntervals.Visible = False
        '
        'lblCovariancePrecisionMatrix
        '
        Me.lblCovariancePrecisionMatrix.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCovariancePrecisionMatrix.Location = New System.Drawing.Point(288, 56)
        Me.lblCovariancePrecisionMatrix.Name = "lblCovariancePrecisionMatrix"
        Me.lblCovariancePrecisionMatrix.Size = New System.Drawing.Size(136, 24)
        Me.lblCovariancePrecisionMatrix.TabIndex = 56
        Me.lblCovariancePrecisionMatrix.Text = "Covariance matrix"
        '
        'dgMeans
        '
        Me.dgMeans.AllowSorting = False
        Me.dgMeans.DataMember = ""
        Me.dgMeans.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgMeans.Location = New System.Drawing.Point(48, 104)
        Me.dgMeans.Name = "dgMeans"
        Me.dgMeans.Size = New System.Drawing.Size(208, 168)
        Me.dgMeans.TabIndex = 54
        '
        'ParametersSetLabel
        '
        Me.ParametersSetLabel.Location = New System.Drawing.Point(40, 376)
        Me.ParametersSetLabel.Name = "ParametersSetLabel"
        Me.ParametersSetLabel.Size = New System.Drawing.Size(384, 20)
        Me.ParametersSetLabel.TabIndex = 53
        Me.ParametersSetLabel.Text = ""
        '
        'PreviousDistrns
        '
        Me.PreviousDistrns.Location = New System.Drawing.Point(480, 376)
        Me.PreviousDistrns.Name = "PreviousDistrns"
        Me.PreviousDistrns.Size = New System.Drawing.Size(384, 134)
        Me.PreviousDistrns.TabIndex = 52
        Me.PreviousDistrns.TabStop = False
        Me.PreviousDistrns.Visible = False
        '
        'lblPreviousDistrns
        '
        Me.lblPreviousDistrns.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviousDistrns.Location = New System.Drawing.Point(480, 352)
        Me.lblPreviousDistrns.Name = "lblPreviousDistrns"
        Me.lblPreviousDistrns.Size = New System.Drawing.Size(216, 23)
        Me.lblPreviousDistrns.TabIndex = 51
        Me.lblPreviousDistrns.Text = "Previous distributions used:"
        Me.lblPreviousDistrns.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 352)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(384, 23)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Parameters set label (optional)"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEditMatrix, Me.mnuMeans, Me.mnuPreviousLabels, Me.MenuItem2})
        '
        'mnuEditMatrix
        '
        Me.mnuEditMatrix.Index = 0
        Me.mnuEditMatrix.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.roMatrixEntries, Me.mnuIndependance, Me.mnuClearEntries, Me.MenuItem4, Me.mnuInvertMatrix, Me.mnuSwitchMatrix})
        Me.mnuEditMatrix.Text = "Edit Precision/Covariance matrix "
        '
        'roMatrixEntries
        '
        Me.roMatrixEntries.Index = 0
        Me.roMatrixEntries.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.roMatrixEntries1, Me.roMatrixEntries2, Me.roMatrixEntries3, Me.roMatrixEntries4, Me.roMatrixEntries5, Me.roMatrixEntries6})
        Me.roMatrixEntries.Text = "Round-off Precision Matrix entries"
        '
        'roMatrixEntries1
        '
        Me.roMatrixEntries1.Index = 0
        Me.roMatrixEntries1.Text = "to 1 digit"
        '
        'roMatrixEntries2
        '
        Me.roMatrixEntries2.Index = 1
        Me.roMatrixEntries2.Text = "to 2 digits"
        '
        'roMatrixEntries3
        '
        Me.roMatrixEntries3.Index = 2
        Me.roMatrixEntries3.Text = "to 3 digits"
        '
        'roMatrixEntries4
        '
        Me.roMatrixEntries4.Index = 3
        Me.roMatrixEntries4.Text = "to 4 digits"
        '
        'roMatrixEntries5
        '
        Me.roMatrixEntries5.Index = 4
        Me.roMatrixEntries5.Text = "to 5 digits"
        '
        'roMatrixEntries6
        '
        Me.roMatrixEntries6.Index = 5
        Me.roMatrixEntries6.Text = "to 6 digits"
        '
        'mnuIndependance
        '
        Me.mnuIndependance.Index = 1
        Me.mnuIndependance.Text = "Set Precision Off-Diagonal elements to 0"
        '
        'mnuClearEntries
        '
        Me.mnuClearEntries.Index = 2
        Me.mnuClearEntries.Text = "Clear Precision Matrix entries"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUpperTriangularEditable, Me.mnuUpperTriangularNonEditable})
        Me.MenuItem4.Text = "Upper triangular matrix elements can be visited"
        '
        'mnuUpperTriangularEditable
        '
        Me.mnuUpperTriangularEditable.Index = 0
        Me.mnuUpperTriangularEditable.Text = "True"
        '
        'mnuUpperTriangularNonEditable
        '
        Me.mnuUpperTriangularNonEditable.Checked = True
        Me.mnuUpperTriangularNonEditable.Index = 1
        Me.mnuUpperTriangularNonEditable.Text = "False"
        '
        'mnuInvertMatrix
        '
        Me.mnuInvertMatrix.Index = 4
        Me.mnuInvertMatrix.Text = "Invert matrix and display Precision matrix"
        '
        'mnuSwitchMatrix
        '
        Me.mnuSwitchMatrix.Index = 5
        Me.mnuSwitchMatrix.Text = "Switch to Precision matrix entry"
        '
        'mnuMeans
        '
        Me.mnuMeans.Index = 1
        Me.mnuMeans.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetMeansTo0})
        Me.mnuMeans.Text = "Parameter Prior Means"
        '
        'mnuSetMeansTo0
        '
        Me.mnuSetMeansTo0.Index = 0
        Me.mnuSetMeansTo0.Text = "Set to 0"
        '
        'mnuPreviousLabels
        '
        Me.mnuPreviousLabels.Index = 2
        Me.mnuPreviousLabels.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPreviousLabelsShow, Me.mnuPreviousLabelsHide})
        Me.mnuPreviousLabels.Text = "Previous distributions used"
        Me.mnuPreviousLabels.Visible = False
        '
        'mnuPreviousLabelsShow
        '
        Me.mnuPreviousLabelsShow.Index = 0
        Me.mnuPreviousLabelsShow.Text = "Show"
        '
        'mnuPreviousLabelsHide
        '
        Me.mnuPreviousLabelsHide.Index = 1
        Me.mnuPreviousLabelsHide.Text = "Hide"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
        Me.MenuItem2.Text = "Help"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "View instructions (.pdf)"
        '
        'panelOddsRatioPriorIntervals
        '
        Me.panelOddsRatioPriorIntervals.BackColor = System.Drawing.Color.OldLace
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lblOR0)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.Label10)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.OddsRatioSummary)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.Label8)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.Label9)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.OddsRatio1)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.OddsRatio0)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lblOddsRatio)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lblOR)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.p01)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.p00)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.Label6)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.Label5)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lblLogitIntercept)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.btnRatherThroughMultivariateNormal)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lblPriorInterval)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lbPreviousLogitIntervals)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.lblPreviousDistrnsUsedWithORCIs)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.Label4)
        Me.panelOddsRatioPriorIntervals.Controls.Add(Me.btnOkThroughOddsRatioIntervals)
        Me.panelOddsRatioPriorIntervals.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelOddsRatioPriorIntervals.Location = New System.Drawing.Point(72, 56)
        Me.panelOddsRatioPriorIntervals.Name = "panelOddsRatioPriorIntervals"
        Me.panelOddsRatioPriorIntervals.Size = New System.Drawing.Size(920, 560)
        Me.panelOddsRatioPriorIntervals.TabIndex = 48
        '
        'lblOR0
        '
        Me.lblOR0.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOR0.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblOR0.Location = New System.Drawing.Point(40, 24)
        Me.lblOR0.Name = "lblOR0"
        Me.lblOR0.Size = New System.Drawing.Size(360, 24)
        Me.lblOR0.TabIndex = 71
        Me.lblOR0.Text = "95% prior interval for"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(656, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 56)
        Me.Label10.TabIndex = 70
        Me.Label10.Text = "Odds Ratio Summary / Pick list"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'OddsRatioSummary
        '
        Me.OddsRatioSummary.ItemHeight = 19
        Me.OddsRatioSummary.Location = New System.Drawing.Point(656, 128)
        Me.OddsRatioSummary.Name = "OddsRatioSummary"
        Me.OddsRatioSummary.Size = New System.Drawing.Size(208, 194)
        Me.OddsRatioSummary.TabIndex = 69
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(552, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 24)
        Me.Label8.TabIndex = 68
        Me.Label8.Text = "to:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(448, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 24)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "from:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'OddsRatio1
        '
        Me.OddsRatio1.Location = New System.Drawing.Point(552, 128)
        Me.OddsRatio1.Name = "OddsRatio1"
        Me.OddsRatio1.Size = New System.Drawing.Size(64, 27)
        Me.OddsRatio1.TabIndex = 66
        Me.OddsRatio1.Text = ""
        Me.OddsRatio1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OddsRatio0
        '
        Me.OddsRatio0.Location = New System.Drawing.Point(448, 128)
        Me.OddsRatio0.Name = "OddsRatio0"
        Me.OddsRatio0.Size = New System.Drawing.Size(64, 27)
        Me.OddsRatio0.TabIndex = 65
        Me.OddsRatio0.Text = ""
        Me.OddsRatio0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOddsRatio
        '
        Me.lblOddsRatio.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOddsRatio.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblOddsRatio.Location = New System.Drawing.Point(40, 128)
        Me.lblOddsRatio.Name = "lblOddsRatio"
        Me.lblOddsRatio.Size = New System.Drawing.Size(360, 24)
        Me.lblOddsRatio.TabIndex = 64
        Me.lblOddsRatio.Text = "exp(b(something))"
        Me.lblOddsRatio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOR
        '
        Me.lblOR.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOR.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblOR.Location = New System.Drawing.Point(40, 104)
        Me.lblOR.Name = "lblOR"
        Me.lblOR.Size = New System.Drawing.Size(360, 24)
        Me.lblOR.TabIndex = 63
        Me.lblOR.Text = "95% prior interval for Odds Ratio"
        '
        'p01
        '
        Me.p01.Location = New System.Drawing.Point(552, 48)
        Me.p01.Name = "p01"
        Me.p01.Size = New System.Drawing.Size(64, 27)
        Me.p01.TabIndex = 62
        Me.p01.Text = ""
        Me.p01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'p00
        '
        Me.p00.Location = New System.Drawing.Point(448, 48)
        Me.p00.Name = "p00"
        Me.p00.Size = New System.Drawing.Size(64, 27)
        Me.p00.TabIndex = 61
        Me.p00.Text = ""
        Me.p00.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(552, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 24)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "to:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(448, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 24)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "from:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblLogitIntercept
        '
        Me.lblLogitIntercept.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogitIntercept.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblLogitIntercept.Location = New System.Drawing.Point(40, 48)
        Me.lblLogitIntercept.Name = "lblLogitIntercept"
        Me.lblLogitIntercept.Size = New System.Drawing.Size(360, 40)
        Me.lblLogitIntercept.TabIndex = 58
        Me.lblLogitIntercept.Text = "Pr{Outcome = 1 | x.cont = centering value, x.dichotomous = 0}"
        Me.lblLogitIntercept.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnRatherThroughMultivariateNormal
        '
        Me.btnRatherThroughMultivariateNormal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRatherThroughMultivariateNormal.ForeColor = System.Drawing.Color.Navy
        Me.btnRatherThroughMultivariateNormal.Location = New System.Drawing.Point(608, 512)
        Me.btnRatherThroughMultivariateNormal.Name = "btnRatherThroughMultivariateNormal"
        Me.btnRatherThroughMultivariateNormal.Size = New System.Drawing.Size(312, 48)
        Me.btnRatherThroughMultivariateNormal.TabIndex = 57
        Me.btnRatherThroughMultivariateNormal.Text = "Use multivariate normal rather than ORs to define the priors"
        '
        'lblPriorInterval
        '
        Me.lblPriorInterval.Location = New System.Drawing.Point(40, 376)
        Me.lblPriorInterval.Name = "lblPriorInterval"
        Me.lblPriorInterval.Size = New System.Drawing.Size(384, 27)
        Me.lblPriorInterval.TabIndex = 53
        Me.lblPriorInterval.Text = ""
        '
        'lbPreviousLogitIntervals
        '
        Me.lbPreviousLogitIntervals.ItemHeight = 19
        Me.lbPreviousLogitIntervals.Location = New System.Drawing.Point(480, 376)
        Me.lbPreviousLogitIntervals.Name = "lbPreviousLogitIntervals"
        Me.lbPreviousLogitIntervals.Size = New System.Drawing.Size(384, 118)
        Me.lbPreviousLogitIntervals.TabIndex = 52
        Me.lbPreviousLogitIntervals.TabStop = False
        Me.lbPreviousLogitIntervals.Visible = False
        '
        'lblPreviousDistrnsUsedWithORCIs
        '
        Me.lblPreviousDistrnsUsedWithORCIs.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviousDistrnsUsedWithORCIs.Location = New System.Drawing.Point(480, 352)
        Me.lblPreviousDistrnsUsedWithORCIs.Name = "lblPreviousDistrnsUsedWithORCIs"
        Me.lblPreviousDistrnsUsedWithORCIs.Size = New System.Drawing.Size(216, 23)
        Me.lblPreviousDistrnsUsedWithORCIs.TabIndex = 51
        Me.lblPreviousDistrnsUsedWithORCIs.Text = "Previous distributions used:"
        Me.lblPreviousDistrnsUsedWithORCIs.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(40, 352)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(384, 23)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Parameters set label (optional)"
        '
        'btnOkThroughOddsRatioIntervals
        '
        Me.btnOkThroughOddsRatioIntervals.BackColor = System.Drawing.Color.Navy
        Me.btnOkThroughOddsRatioIntervals.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOkThroughOddsRatioIntervals.ForeColor = System.Drawing.Color.Snow
        Me.btnOkThroughOddsRatioIntervals.Location = New System.Drawing.Point(40, 448)
        Me.btnOkThroughOddsRatioIntervals.Name = "btnOkThroughOddsRatioIntervals"
        Me.btnOkThroughOddsRatioIntervals.Size = New System.Drawing.Size(384, 56)
        Me.btnOkThroughOddsRatioIntervals.TabIndex = 7
        Me.btnOkThroughOddsRatioIntervals.Text = "Next >>"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(40, 280)
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 84
        Me.Button1.Text = "Button1"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(48, 312)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 23)
        Me.Label2.TabIndex = 85
        Me.Label2.Text = "Label2"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(120, 280)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Label3"
        '
        'PrecisionMatrix
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1072, 705)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panelOddsRatioPriorIntervals)
        Me.ForeColor = System.Drawing.Color.DarkGreen
        Me.KeyPreview = True
        Me.Menu = Me.MainMenu1
        Me.Name = "PrecisionMatrix"
        Me.Text = "Precision/Covariance Matrix"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgPrec, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XVars12Panel.ResumeLayout(False)
        CType(Me.dgMeans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelOddsRatioPriorIntervals.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
