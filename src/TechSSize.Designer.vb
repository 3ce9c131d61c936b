<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TechSSize
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Compute As System.Windows.Forms.Button
    Friend WithEvents n0 As System.Windows.Forms.TextBox
    Friend WithEvents maxss As System.Windows.Forms.TextBox
    Friend WithEvents gibbs As System.Windows.Forms.TextBox
    Friend WithEvents lblmaxss As System.Windows.Forms.Label
    Friend WithEvents lbln0 As System.Windows.Forms.Label
    Friend WithEvents lblgibbs As System.Windows.Forms.Label
    Friend WithEvents Bisectional As System.Windows.Forms.RadioButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents grpboxSSize01 As System.Windows.Forms.GroupBox
    Friend WithEvents lblInitialStep As System.Windows.Forms.Label
    Friend WithEvents InitialStep As System.Windows.Forms.TextBox
    Friend WithEvents lblBurnIn As System.Windows.Forms.Label
    Friend WithEvents BurnIn As System.Windows.Forms.TextBox
    Friend WithEvents lblxsize As System.Windows.Forms.Label
    Friend WithEvents XSize As System.Windows.Forms.TextBox
    Friend WithEvents SaveAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents grpboxSearchAlgorithm As System.Windows.Forms.GroupBox
    Friend WithEvents SeeMore As System.Windows.Forms.Label
    Friend WithEvents OkXSizeIncrement As System.Windows.Forms.Label
    Friend WithEvents ModelBased As System.Windows.Forms.RadioButton
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents MCMCBox As System.Windows.Forms.GroupBox
    Friend WithEvents lblWBMEMORYCLEAR As System.Windows.Forms.Label
    Friend WithEvents WBMemoryClear As System.Windows.Forms.TextBox
    Friend WithEvents NLower As System.Windows.Forms.TextBox
    Friend WithEvents lblNLower As System.Windows.Forms.Label
    Friend WithEvents lblWBCrashProtection As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(TechSSize))
        Me.Bisectional = New System.Windows.Forms.RadioButton
        Me.ModelBased = New System.Windows.Forms.RadioButton
        Me.grpboxSSize01 = New System.Windows.Forms.GroupBox
        Me.lblInitialStep = New System.Windows.Forms.Label
        Me.InitialStep = New System.Windows.Forms.TextBox
        Me.maxss = New System.Windows.Forms.TextBox
        Me.n0 = New System.Windows.Forms.TextBox
        Me.lblmaxss = New System.Windows.Forms.Label
        Me.lbln0 = New System.Windows.Forms.Label
        Me.Compute = New System.Windows.Forms.Button
        Me.MCMCBox = New System.Windows.Forms.GroupBox
        Me.WBMemoryClear = New System.Windows.Forms.TextBox
        Me.lblWBMEMORYCLEAR = New System.Windows.Forms.Label
        Me.OkXSizeIncrement = New System.Windows.Forms.Label
        Me.SeeMore = New System.Windows.Forms.Label
        Me.BurnIn = New System.Windows.Forms.TextBox
        Me.gibbs = New System.Windows.Forms.TextBox
        Me.lblBurnIn = New System.Windows.Forms.Label
        Me.XSize = New System.Windows.Forms.TextBox
        Me.lblxsize = New System.Windows.Forms.Label
        Me.lblgibbs = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.SaveAsDefault = New System.Windows.Forms.CheckBox
        Me.panel = New System.Windows.Forms.Panel
        Me.grpboxSearchAlgorithm = New System.Windows.Forms.GroupBox
        Me.NLower = New System.Windows.Forms.TextBox
        Me.lblNLower = New System.Windows.Forms.Label
        Me.lblWBCrashProtection = New System.Windows.Forms.Label
        Me.grpboxSSize01.SuspendLayout()
        Me.MCMCBox.SuspendLayout()
        Me.panel.SuspendLayout()
        Me.grpboxSearchAlgorithm.SuspendLayout()
        Me.SuspendLayout()
        '
        'Bisectional
        '
        Me.Bisectional.BackColor = System.Drawing.Color.Transparent
        Me.Bisectional.Location = New System.Drawing.Point(16, 48)
        Me.Bisectional.Name = "Bisectional"
        Me.Bisectional.Size = New System.Drawing.Size(112, 24)
        Me.Bisectional.TabIndex = 2
        Me.Bisectional.Text = "bisectional"
        '
        'ModelBased
        '
        Me.ModelBased.Checked = True
        Me.ModelBased.Location = New System.Drawing.Point(16, 24)
        Me.ModelBased.Name = "ModelBased"
        Me.ModelBased.Size = New System.Drawing.Size(112, 24)
        Me.ModelBased.TabIndex = 1
        Me.ModelBased.TabStop = True
        Me.ModelBased.Text = "model-based"
        '
        'grpboxSSize01
        '
        Me.grpboxSSize01.BackColor = System.Drawing.Color.Transparent
        Me.grpboxSSize01.Controls.Add(Me.NLower)
        Me.grpboxSSize01.Controls.Add(Me.lblNLower)
        Me.grpboxSSize01.Controls.Add(Me.lblInitialStep)
        Me.grpboxSSize01.Controls.Add(Me.InitialStep)
        Me.grpboxSSize01.Controls.Add(Me.maxss)
        Me.grpboxSSize01.Controls.Add(Me.n0)
        Me.grpboxSSize01.Controls.Add(Me.lblmaxss)
        Me.grpboxSSize01.Controls.Add(Me.lbln0)
        Me.grpboxSSize01.Controls.Add(Me.lblWBCrashProtection)
        Me.grpboxSSize01.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpboxSSize01.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpboxSSize01.Location = New System.Drawing.Point(16, 280)
        Me.grpboxSSize01.Name = "grpboxSSize01"
        Me.grpboxSSize01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpboxSSize01.Size = New System.Drawing.Size(312, 168)
        Me.grpboxSSize01.TabIndex = 2
        Me.grpboxSSize01.TabStop = False
        Me.grpboxSSize01.Text = "Sample size"
        '
        'lblInitialStep
        '
        Me.lblInitialStep.Location = New System.Drawing.Point(80, 62)
        Me.lblInitialStep.Name = "lblInitialStep"
        Me.lblInitialStep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInitialStep.Size = New System.Drawing.Size(128, 16)
        Me.lblInitialStep.TabIndex = 6
        Me.lblInitialStep.Text = "Initial step"
        Me.lblInitialStep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InitialStep
        '
        Me.InitialStep.Location = New System.Drawing.Point(16, 56)
        Me.InitialStep.Name = "InitialStep"
        Me.InitialStep.Size = New System.Drawing.Size(56, 27)
        Me.InitialStep.TabIndex = 5
        Me.InitialStep.Text = "250"
        Me.InitialStep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'maxss
        '
        Me.maxss.Location = New System.Drawing.Point(16, 88)
        Me.maxss.Name = "maxss"
        Me.maxss.Size = New System.Drawing.Size(56, 27)
        Me.maxss.TabIndex = 2
        Me.maxss.Text = "100000"
        Me.maxss.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'n0
        '
        Me.n0.Location = New System.Drawing.Point(16, 24)
        Me.n0.Name = "n0"
        Me.n0.Size = New System.Drawing.Size(56, 27)
        Me.n0.TabIndex = 1
        Me.n0.Text = "1000"
        Me.n0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblmaxss
        '
        Me.lblmaxss.Location = New System.Drawing.Point(80, 92)
        Me.lblmaxss.Name = "lblmaxss"
        Me.lblmaxss.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblmaxss.Size = New System.Drawing.Size(192, 16)
        Me.lblmaxss.TabIndex = 1
        Me.lblmaxss.Text = "Maximum feasible size"
        '
        'lbln0
        '
        Me.lbln0.Location = New System.Drawing.Point(80, 28)
        Me.lbln0.Name = "lbln0"
        Me.lbln0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbln0.Size = New System.Drawing.Size(152, 22)
        Me.lbln0.TabIndex = 0
        Me.lbln0.Text = "Starting value"
        '
        'Compute
        '
        Me.Compute.BackColor = System.Drawing.Color.Navy
        Me.Compute.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compute.ForeColor = System.Drawing.Color.Snow
        Me.Compute.Location = New System.Drawing.Point(32, 600)
        Me.Compute.Name = "Compute"
        Me.Compute.Size = New System.Drawing.Size(344, 64)
        Me.Compute.TabIndex = 4
        Me.Compute.Text = "Next >>"
        '
        'MCMCBox
        '
        Me.MCMCBox.BackColor = System.Drawing.Color.Transparent
        Me.MCMCBox.Controls.Add(Me.WBMemoryClear)
        Me.MCMCBox.Controls.Add(Me.lblWBMEMORYCLEAR)
        Me.MCMCBox.Controls.Add(Me.OkXSizeIncrement)
        Me.MCMCBox.Controls.Add(Me.SeeMore)
        Me.MCMCBox.Controls.Add(Me.BurnIn)
        Me.MCMCBox.Controls.Add(Me.gibbs)
        Me.MCMCBox.Controls.Add(Me.lblBurnIn)
        Me.MCMCBox.Controls.Add(Me.XSize)
        Me.MCMCBox.Controls.Add(Me.lblxsize)
        Me.MCMCBox.Controls.Add(Me.lblgibbs)
        Me.MCMCBox.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MCMCBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MCMCBox.Location = New System.Drawing.Point(16, 112)
        Me.MCMCBox.Name = "MCMCBox"
        Me.MCMCBox.Size = New System.Drawing.Size(312, 152)
        Me.MCMCBox.TabIndex = 3
        Me.MCMCBox.TabStop = False
        Me.MCMCBox.Text = "Monte Carlo Markov chain specifications"
        '
        'WBMemoryClear
        '
        Me.WBMemoryClear.Location = New System.Drawing.Point(320, 24)
        Me.WBMemoryClear.Name = "WBMemoryClear"
        Me.WBMemoryClear.Size = New System.Drawing.Size(64, 27)
        Me.WBMemoryClear.TabIndex = 25
        Me.WBMemoryClear.Text = "1000"
        Me.WBMemoryClear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblWBMEMORYCLEAR
        '
        Me.lblWBMEMORYCLEAR.Location = New System.Drawing.Point(392, 28)
        Me.lblWBMEMORYCLEAR.Name = "lblWBMEMORYCLEAR"
        Me.lblWBMEMORYCLEAR.Size = New System.Drawing.Size(416, 16)
        Me.lblWBMEMORYCLEAR.TabIndex = 24
        Me.lblWBMEMORYCLEAR.Text = "Maximum number of iterations before memory clear"
        '
        'OkXSizeIncrement
        '
        Me.OkXSizeIncrement.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OkXSizeIncrement.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OkXSizeIncrement.ForeColor = System.Drawing.Color.DarkKhaki
        Me.OkXSizeIncrement.Location = New System.Drawing.Point(344, 120)
        Me.OkXSizeIncrement.Name = "OkXSizeIncrement"
        Me.OkXSizeIncrement.Size = New System.Drawing.Size(48, 16)
        Me.OkXSizeIncrement.TabIndex = 21
        Me.OkXSizeIncrement.Text = "Ok"
        Me.OkXSizeIncrement.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SeeMore
        '
        Me.SeeMore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SeeMore.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SeeMore.ForeColor = System.Drawing.Color.DarkKhaki
        Me.SeeMore.Location = New System.Drawing.Point(240, 120)
        Me.SeeMore.Name = "SeeMore"
        Me.SeeMore.Size = New System.Drawing.Size(48, 16)
        Me.SeeMore.TabIndex = 18
        Me.SeeMore.Text = "More"
        Me.SeeMore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BurnIn
        '
        Me.BurnIn.Location = New System.Drawing.Point(16, 88)
        Me.BurnIn.Name = "BurnIn"
        Me.BurnIn.Size = New System.Drawing.Size(56, 27)
        Me.BurnIn.TabIndex = 14
        Me.BurnIn.Text = "4000"
        Me.BurnIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'gibbs
        '
        Me.gibbs.Location = New System.Drawing.Point(16, 56)
        Me.gibbs.Name = "gibbs"
        Me.gibbs.Size = New System.Drawing.Size(56, 27)
        Me.gibbs.TabIndex = 1
        Me.gibbs.Text = "5000"
        Me.gibbs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBurnIn
        '
        Me.lblBurnIn.Location = New System.Drawing.Point(80, 92)
        Me.lblBurnIn.Name = "lblBurnIn"
        Me.lblBurnIn.Size = New System.Drawing.Size(224, 16)
        Me.lblBurnIn.TabIndex = 15
        Me.lblBurnIn.Text = "Number of burn-in iterations"
        Me.lblBurnIn.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'XSize
        '
        Me.XSize.Location = New System.Drawing.Point(16, 24)
        Me.XSize.Name = "XSize"
        Me.XSize.Size = New System.Drawing.Size(56, 27)
        Me.XSize.TabIndex = 16
        Me.XSize.Text = "1000"
        Me.XSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblxsize
        '
        Me.lblxsize.Location = New System.Drawing.Point(80, 30)
        Me.lblxsize.Name = "lblxsize"
        Me.lblxsize.Size = New System.Drawing.Size(192, 16)
        Me.lblxsize.TabIndex = 17
        Me.lblxsize.Text = "Preposterior sample size"
        Me.lblxsize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblgibbs
        '
        Me.lblgibbs.Location = New System.Drawing.Point(80, 62)
        Me.lblgibbs.Name = "lblgibbs"
        Me.lblgibbs.Size = New System.Drawing.Size(224, 16)
        Me.lblgibbs.TabIndex = 9
        Me.lblgibbs.Text = "Number of monitored iterations"
        Me.lblgibbs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewInstructions})
        Me.MenuItem1.Text = "Help"
        '
        'ViewInstructions
        '
        Me.ViewInstructions.Index = 0
        Me.ViewInstructions.Text = "View instructions (.pdf)"
        '
        'SaveAsDefault
        '
        Me.SaveAsDefault.BackColor = System.Drawing.Color.Transparent
        Me.SaveAsDefault.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.SaveAsDefault.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveAsDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveAsDefault.Location = New System.Drawing.Point(16, 472)
        Me.SaveAsDefault.Name = "SaveAsDefault"
        Me.SaveAsDefault.Size = New System.Drawing.Size(312, 40)
        Me.SaveAsDefault.TabIndex = 7
        Me.SaveAsDefault.Text = "Use all of the above parameters as default in future runs."
        Me.SaveAsDefault.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'panel
        '
        Me.panel.BackColor = System.Drawing.Color.OldLace
        Me.panel.Controls.Add(Me.grpboxSearchAlgorithm)
        Me.panel.Controls.Add(Me.MCMCBox)
        Me.panel.Controls.Add(Me.grpboxSSize01)
        Me.panel.Controls.Add(Me.SaveAsDefault)
        Me.panel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.panel.Location = New System.Drawing.Point(32, 40)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(344, 528)
        Me.panel.TabIndex = 8
        '
        'grpboxSearchAlgorithm
        '
        Me.grpboxSearchAlgorithm.Controls.Add(Me.Bisectional)
        Me.grpboxSearchAlgorithm.Controls.Add(Me.ModelBased)
        Me.grpboxSearchAlgorithm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpboxSearchAlgorithm.Location = New System.Drawing.Point(16, 16)
        Me.grpboxSearchAlgorithm.Name = "grpboxSearchAlgorithm"
        Me.grpboxSearchAlgorithm.Size = New System.Drawing.Size(312, 80)
        Me.grpboxSearchAlgorithm.TabIndex = 4
        Me.grpboxSearchAlgorithm.TabStop = False
        Me.grpboxSearchAlgorithm.Text = "Search algorithm"
        '
        'NLower
        '
        Me.NLower.Location = New System.Drawing.Point(16, 120)
        Me.NLower.Name = "NLower"
        Me.NLower.Size = New System.Drawing.Size(56, 27)
        Me.NLower.TabIndex = 8
        Me.NLower.Text = "5"
        Me.NLower.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNLower
        '
        Me.lblNLower.Location = New System.Drawing.Point(80, 124)
        Me.lblNLower.Name = "lblNLower"
        Me.lblNLower.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNLower.Size = New System.Drawing.Size(216, 16)
        Me.lblNLower.TabIndex = 7
        Me.lblNLower.Text = "Lower sample size to estimate"
        '
        'lblWBCrashProtection
        '
        Me.lblWBCrashProtection.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWBCrashProtection.Location = New System.Drawing.Point(80, 144)
        Me.lblWBCrashProtection.Name = "lblWBCrashProtection"
        Me.lblWBCrashProtection.Size = New System.Drawing.Size(224, 16)
        Me.lblWBCrashProtection.TabIndex = 8
        Me.lblWBCrashProtection.Text = "(protection against WinBUGS crashes)"
        '
        'TechSSize
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 19)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(408, 713)
        Me.Controls.Add(Me.Compute)
        Me.Controls.Add(Me.panel)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "TechSSize"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Technical settings"
        Me.grpboxSSize01.ResumeLayout(False)
        Me.MCMCBox.ResumeLayout(False)
        Me.panel.ResumeLayout(False)
        Me.grpboxSearchAlgorithm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
