Partial Class MySampleSizes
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
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents avglen As System.Windows.Forms.RadioButton
    Friend WithEvents avgcovg As System.Windows.Forms.RadioButton
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents sentence As System.Windows.Forms.Label
    Friend WithEvents Target As System.Windows.Forms.TextBox
    Friend WithEvents medlen As System.Windows.Forms.RadioButton
    Friend WithEvents medcovg As System.Windows.Forms.RadioButton
    Friend WithEvents WorstLen As System.Windows.Forms.RadioButton
    Friend WithEvents WorstCovg As System.Windows.Forms.RadioButton
    Friend WithEvents WorstLenGamma As System.Windows.Forms.TextBox
    Friend WithEvents WorstCovgGamma As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MBL As System.Windows.Forms.CheckBox
    Friend WithEvents cbMonitoredParm As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblThetaExpression As System.Windows.Forms.Label
    Friend WithEvents tbLinearCombinationWt As System.Windows.Forms.TextBox
    Friend WithEvents lblLinearCombinationTerm As System.Windows.Forms.Label
    Friend WithEvents lblLinearCombinationTerm0 As System.Windows.Forms.Label
    Friend WithEvents lbVarsList As System.Windows.Forms.ListBox
    Friend WithEvents cbMonitorLinearCombination As System.Windows.Forms.CheckBox
    Friend WithEvents gbMonitoredParm As System.Windows.Forms.GroupBox
    Friend WithEvents panelLinearCombination As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MySampleSizes))
        Me.Ok = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.avglen = New System.Windows.Forms.RadioButton
        Me.avgcovg = New System.Windows.Forms.RadioButton
        Me.WorstCovg = New System.Windows.Forms.RadioButton
        Me.WorstCovgGamma = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.WorstLenGamma = New System.Windows.Forms.TextBox
        Me.WorstLen = New System.Windows.Forms.RadioButton
        Me.Target = New System.Windows.Forms.TextBox
        Me.sentence = New System.Windows.Forms.Label
        Me.medlen = New System.Windows.Forms.RadioButton
        Me.medcovg = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.gbMonitoredParm = New System.Windows.Forms.GroupBox
        Me.cbMonitoredParm = New System.Windows.Forms.ComboBox
        Me.cbMonitorLinearCombination = New System.Windows.Forms.CheckBox
        Me.panelLinearCombination = New System.Windows.Forms.Panel
        Me.lbVarsList = New System.Windows.Forms.ListBox
        Me.lblLinearCombinationTerm0 = New System.Windows.Forms.Label
        Me.tbLinearCombinationWt = New System.Windows.Forms.TextBox
        Me.lblLinearCombinationTerm = New System.Windows.Forms.Label
        Me.lblThetaExpression = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.MBL = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.gbMonitoredParm.SuspendLayout()
        Me.panelLinearCombination.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.Color.Snow
        Me.Ok.Location = New System.Drawing.Point(488, 416)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(296, 72)
        Me.Ok.TabIndex = 4
        Me.Ok.Text = "Next >>"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 24)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Compute"
        '
        'avglen
        '
        Me.avglen.Checked = True
        Me.avglen.Location = New System.Drawing.Point(16, 32)
        Me.avglen.Name = "avglen"
        Me.avglen.Size = New System.Drawing.Size(160, 24)
        Me.avglen.TabIndex = 6
        Me.avglen.TabStop = True
        Me.avglen.Text = "average length"
        '
        'avgcovg
        '
        Me.avgcovg.Location = New System.Drawing.Point(16, 56)
        Me.avgcovg.Name = "avgcovg"
        Me.avgcovg.Size = New System.Drawing.Size(160, 24)
        Me.avgcovg.TabIndex = 8
        Me.avgcovg.Text = "average coverage"
        '
        'WorstCovg
        '
        Me.WorstCovg.Location = New System.Drawing.Point(16, 152)
        Me.WorstCovg.Name = "WorstCovg"
        Me.WorstCovg.Size = New System.Drawing.Size(256, 24)
        Me.WorstCovg.TabIndex = 10
        Me.WorstCovg.Text = "              th percentile for coverage"
        '
        'WorstCovgGamma
        '
        Me.WorstCovgGamma.BackColor = System.Drawing.SystemColors.Window
        Me.WorstCovgGamma.Enabled = False
        Me.WorstCovgGamma.Location = New System.Drawing.Point(32, 152)
        Me.WorstCovgGamma.Name = "WorstCovgGamma"
        Me.WorstCovgGamma.Size = New System.Drawing.Size(40, 27)
        Me.WorstCovgGamma.TabIndex = 11
        Me.WorstCovgGamma.Text = "95"
        Me.WorstCovgGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        'WorstLenGamma
        '
        Me.WorstLenGamma.BackColor = System.Drawing.SystemColors.Window
        Me.WorstLenGamma.Enabled = False
        Me.WorstLenGamma.Location = New System.Drawing.Point(32, 128)
        Me.WorstLenGamma.Name = "WorstLenGamma"
        Me.WorstLenGamma.Size = New System.Drawing.Size(40, 27)
        Me.WorstLenGamma.TabIndex = 15
        Me.WorstLenGamma.Text = "95"
        Me.WorstLenGamma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WorstLen
        '
        Me.WorstLen.Location = New System.Drawing.Point(16, 128)
        Me.WorstLen.Name = "WorstLen"
        Me.WorstLen.Size = New System.Drawing.Size(256, 24)
        Me.WorstLen.TabIndex = 14
        Me.WorstLen.Text = "              th percentile for length"
        '
        'Target
        '
        Me.Target.BackColor = System.Drawing.SystemColors.Window
        Me.Target.Location = New System.Drawing.Point(248, 198)
        Me.Target.Name = "Target"
        Me.Target.Size = New System.Drawing.Size(48, 27)
        Me.Target.TabIndex = 17
        Me.Target.Text = "0.95"
        Me.Target.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'sentence
        '
        Me.sentence.Location = New System.Drawing.Point(16, 200)
        Me.sentence.Name = "sentence"
        Me.sentence.Size = New System.Drawing.Size(240, 23)
        Me.sentence.TabIndex = 18
        Me.sentence.Text = "of HPD intervals of fixed coverage ="
        '
        'medlen
        '
        Me.medlen.Location = New System.Drawing.Point(16, 80)
        Me.medlen.Name = "medlen"
        Me.medlen.Size = New System.Drawing.Size(160, 24)
        Me.medlen.TabIndex = 19
        Me.medlen.Text = "median length"
        '
        'medcovg
        '
        Me.medcovg.Location = New System.Drawing.Point(16, 104)
        Me.medcovg.Name = "medcovg"
        Me.medcovg.Size = New System.Drawing.Size(160, 24)
        Me.medcovg.TabIndex = 20
        Me.medcovg.Text = "median coverage"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.gbMonitoredParm)
        Me.Panel1.Controls.Add(Me.Target)
        Me.Panel1.Controls.Add(Me.WorstCovgGamma)
        Me.Panel1.Controls.Add(Me.WorstCovg)
        Me.Panel1.Controls.Add(Me.MBL)
        Me.Panel1.Controls.Add(Me.WorstLenGamma)
        Me.Panel1.Controls.Add(Me.sentence)
        Me.Panel1.Controls.Add(Me.WorstLen)
        Me.Panel1.Controls.Add(Me.avglen)
        Me.Panel1.Controls.Add(Me.avgcovg)
        Me.Panel1.Controls.Add(Me.medcovg)
        Me.Panel1.Controls.Add(Me.medlen)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(24, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 352)
        Me.Panel1.TabIndex = 21
        '
        'gbMonitoredParm
        '
        Me.gbMonitoredParm.Controls.Add(Me.cbMonitoredParm)
        Me.gbMonitoredParm.Controls.Add(Me.cbMonitorLinearCombination)
        Me.gbMonitoredParm.Controls.Add(Me.panelLinearCombination)
        Me.gbMonitoredParm.Location = New System.Drawing.Point(320, 16)
        Me.gbMonitoredParm.Name = "gbMonitoredParm"
        Me.gbMonitoredParm.Size = New System.Drawing.Size(416, 288)
        Me.gbMonitoredParm.TabIndex = 30
        Me.gbMonitoredParm.TabStop = False
        Me.gbMonitoredParm.Text = "Parameter of interest"
        '
        'cbMonitoredParm
        '
        Me.cbMonitoredParm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMonitoredParm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMonitoredParm.ItemHeight = 19
        Me.cbMonitoredParm.Location = New System.Drawing.Point(16, 40)
        Me.cbMonitoredParm.Name = "cbMonitoredParm"
        Me.cbMonitoredParm.Size = New System.Drawing.Size(264, 27)
        Me.cbMonitoredParm.TabIndex = 1
        '
        'cbMonitorLinearCombination
        '
        Me.cbMonitorLinearCombination.BackColor = System.Drawing.Color.OldLace
        Me.cbMonitorLinearCombination.Location = New System.Drawing.Point(16, 256)
        Me.cbMonitorLinearCombination.Name = "cbMonitorLinearCombination"
        Me.cbMonitorLinearCombination.Size = New System.Drawing.Size(392, 24)
        Me.cbMonitorLinearCombination.TabIndex = 28
        Me.cbMonitorLinearCombination.Text = "infer on a linear combination of regression parameters"
        '
        'panelLinearCombination
        '
        Me.panelLinearCombination.BackColor = System.Drawing.Color.OldLace
        Me.panelLinearCombination.Controls.Add(Me.lbVarsList)
        Me.panelLinearCombination.Controls.Add(Me.lblLinearCombinationTerm0)
        Me.panelLinearCombination.Controls.Add(Me.tbLinearCombinationWt)
        Me.panelLinearCombination.Controls.Add(Me.lblLinearCombinationTerm)
        Me.panelLinearCombination.Controls.Add(Me.lblThetaExpression)
        Me.panelLinearCombination.Controls.Add(Me.Label3)
        Me.panelLinearCombination.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelLinearCombination.Location = New System.Drawing.Point(16, 40)
        Me.panelLinearCombination.Name = "panelLinearCombination"
        Me.panelLinearCombination.Size = New System.Drawing.Size(376, 216)
        Me.panelLinearCombination.TabIndex = 29
        Me.panelLinearCombination.Visible = False
        '
        'lbVarsList
        '
        Me.lbVarsList.ItemHeight = 19
        Me.lbVarsList.Location = New System.Drawing.Point(0, 0)
        Me.lbVarsList.Name = "lbVarsList"
        Me.lbVarsList.Size = New System.Drawing.Size(256, 80)
        Me.lbVarsList.TabIndex = 70
        '
        'lblLinearCombinationTerm0
        '
        Me.lblLinearCombinationTerm0.Location = New System.Drawing.Point(0, 88)
        Me.lblLinearCombinationTerm0.Name = "lblLinearCombinationTerm0"
        Me.lblLinearCombinationTerm0.Size = New System.Drawing.Size(120, 40)
        Me.lblLinearCombinationTerm0.TabIndex = 71
        Me.lblLinearCombinationTerm0.Text = "Regression term weight for"
        '
        'tbLinearCombinationWt
        '
        Me.tbLinearCombinationWt.Location = New System.Drawing.Point(128, 96)
        Me.tbLinearCombinationWt.Name = "tbLinearCombinationWt"
        Me.tbLinearCombinationWt.Size = New System.Drawing.Size(72, 27)
        Me.tbLinearCombinationWt.TabIndex = 73
        Me.tbLinearCombinationWt.Text = ""
        '
        'lblLinearCombinationTerm
        '
        Me.lblLinearCombinationTerm.Location = New System.Drawing.Point(0, 128)
        Me.lblLinearCombinationTerm.Name = "lblLinearCombinationTerm"
        Me.lblLinearCombinationTerm.Size = New System.Drawing.Size(368, 32)
        Me.lblLinearCombinationTerm.TabIndex = 72
        Me.lblLinearCombinationTerm.Text = "b(xvar)"
        '
        'lblThetaExpression
        '
        Me.lblThetaExpression.Location = New System.Drawing.Point(32, 160)
        Me.lblThetaExpression.Name = "lblThetaExpression"
        Me.lblThetaExpression.Size = New System.Drawing.Size(336, 48)
        Me.lblThetaExpression.TabIndex = 74
        Me.lblThetaExpression.Text = "parameter of interest (linear combination of b()'s)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 32)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "q ="
        '
        'MBL
        '
        Me.MBL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MBL.Location = New System.Drawing.Point(16, 232)
        Me.MBL.Name = "MBL"
        Me.MBL.Size = New System.Drawing.Size(224, 40)
        Me.MBL.TabIndex = 26
        Me.MBL.Text = "Use Analysis prior different from Design prior"
        Me.MBL.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'MySampleSizes
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 20)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(816, 585)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ok)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "MySampleSizes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "HPD computation for specified sample sizes"
        Me.Panel1.ResumeLayout(False)
        Me.gbMonitoredParm.ResumeLayout(False)
        Me.panelLinearCombination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
