Partial Class RegressionModel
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
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents grpFamily As System.Windows.Forms.GroupBox
    Friend WithEvents rbLinear As System.Windows.Forms.RadioButton
    Friend WithEvents rbLogistic As System.Windows.Forms.RadioButton
    Friend WithEvents cbIntercept As System.Windows.Forms.CheckBox
    Friend WithEvents lblnXVars As System.Windows.Forms.Label
    Friend WithEvents nXVars As System.Windows.Forms.TextBox
    Friend WithEvents grpXDistrn As System.Windows.Forms.GroupBox
    Friend WithEvents rbMultivNormal As System.Windows.Forms.RadioButton
    Friend WithEvents rbMyRCode As System.Windows.Forms.RadioButton
    Friend WithEvents NextForm As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RegressionModel))
        Me.panel = New System.Windows.Forms.Panel
        Me.grpFamily = New System.Windows.Forms.GroupBox
        Me.rbLinear = New System.Windows.Forms.RadioButton
        Me.rbLogistic = New System.Windows.Forms.RadioButton
        Me.cbIntercept = New System.Windows.Forms.CheckBox
        Me.lblnXVars = New System.Windows.Forms.Label
        Me.nXVars = New System.Windows.Forms.TextBox
        Me.grpXDistrn = New System.Windows.Forms.GroupBox
        Me.rbMultivNormal = New System.Windows.Forms.RadioButton
        Me.rbMyRCode = New System.Windows.Forms.RadioButton
        Me.NextForm = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.panel.SuspendLayout()
        Me.grpFamily.SuspendLayout()
        Me.grpXDistrn.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpFamily
        '
        Me.grpFamily.Controls.Add(Me.rbLinear)
        Me.grpFamily.Controls.Add(Me.rbLogistic)
        Me.grpFamily.Controls.Add(Me.cbIntercept)
        Me.grpFamily.Location = New System.Drawing.Point(24, 16)
        Me.grpFamily.Name = "grpFamily"
        Me.grpFamily.Size = New System.Drawing.Size(400, 120)
        Me.grpFamily.TabIndex = 0
        Me.grpFamily.TabStop = False
        Me.grpFamily.Text = "Regression model"
        '
        'rbLinear
        '
        Me.rbLinear.Checked = True
        Me.rbLinear.Location = New System.Drawing.Point(16, 24)
        Me.rbLinear.Name = "rbLinear"
        Me.rbLinear.Size = New System.Drawing.Size(360, 24)
        Me.rbLinear.TabIndex = 0
        Me.rbLinear.Text = "Linear regression"
        '
        'cbIntercept
        '
        Me.cbIntercept.Checked = True
        Me.cbIntercept.Location = New System.Drawing.Point(40, 52)
        Me.cbIntercept.Name = "cbIntercept"
        Me.cbIntercept.Size = New System.Drawing.Size(336, 24)
        Me.cbIntercept.TabIndex = 1
        Me.cbIntercept.Text = "Model includes an intercept"
        '
        'rbLogistic
        '
        Me.rbLogistic.Location = New System.Drawing.Point(16, 84)
        Me.rbLogistic.Name = "rbLogistic"
        Me.rbLogistic.Size = New System.Drawing.Size(360, 24)
        Me.rbLogistic.TabIndex = 2
        Me.rbLogistic.Text = "Logistic regression (always with an intercept)"
        '
        'lblnXVars
        '
        Me.lblnXVars.Location = New System.Drawing.Point(24, 152)
        Me.lblnXVars.Name = "lblnXVars"
        Me.lblnXVars.Size = New System.Drawing.Size(296, 24)
        Me.lblnXVars.TabIndex = 1
        Me.lblnXVars.Text = "Number of independent variables (1 to _MAXP_):"
        '
        'nXVars
        '
        Me.nXVars.Location = New System.Drawing.Point(328, 150)
        Me.nXVars.Name = "nXVars"
        Me.nXVars.Size = New System.Drawing.Size(96, 20)
        Me.nXVars.TabIndex = 2
        Me.nXVars.Text = "1"
        '
        'grpXDistrn
        '
        Me.grpXDistrn.Controls.Add(Me.rbMultivNormal)
        Me.grpXDistrn.Controls.Add(Me.rbMyRCode)
        Me.grpXDistrn.Location = New System.Drawing.Point(24, 192)
        Me.grpXDistrn.Name = "grpXDistrn"
        Me.grpXDistrn.Size = New System.Drawing.Size(400, 88)
        Me.grpXDistrn.TabIndex = 3
        Me.grpXDistrn.TabStop = False
        Me.grpXDistrn.Text = "Distribution of the independent variables"
        '
        'rbMultivNormal
        '
        Me.rbMultivNormal.Checked = True
        Me.rbMultivNormal.Location = New System.Drawing.Point(16, 24)
        Me.rbMultivNormal.Name = "rbMultivNormal"
        Me.rbMultivNormal.Size = New System.Drawing.Size(360, 24)
        Me.rbMultivNormal.TabIndex = 0
        Me.rbMultivNormal.Text = "Multivariate normal (all variables continuous)"
        '
        'rbMyRCode
        '
        Me.rbMyRCode.Location = New System.Drawing.Point(16, 52)
        Me.rbMyRCode.Name = "rbMyRCode"
        Me.rbMyRCode.Size = New System.Drawing.Size(360, 24)
        Me.rbMyRCode.TabIndex = 1
        Me.rbMyRCode.Text = "Generated by my own R code"
        '
        'panel
        '
        Me.panel.BackColor = System.Drawing.Color.OldLace
        Me.panel.Controls.Add(Me.grpFamily)
        Me.panel.Controls.Add(Me.lblnXVars)
        Me.panel.Controls.Add(Me.nXVars)
        Me.panel.Controls.Add(Me.grpXDistrn)
        Me.panel.ForeColor = System.Drawing.Color.Navy
        Me.panel.Location = New System.Drawing.Point(40, 32)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(448, 296)
        Me.panel.TabIndex = 0
        '
        'NextForm
        '
        Me.NextForm.BackColor = System.Drawing.Color.Navy
        Me.NextForm.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextForm.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.NextForm.Location = New System.Drawing.Point(352, 352)
        Me.NextForm.Name = "NextForm"
        Me.NextForm.Size = New System.Drawing.Size(136, 48)
        Me.NextForm.TabIndex = 1
        Me.NextForm.Text = "Next >>"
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
        'RegressionModel
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(528, 425)
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.NextForm)
        Me.Menu = Me.MainMenu1
        Me.Name = "RegressionModel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regression model"
        Me.grpFamily.ResumeLayout(False)
        Me.grpXDistrn.ResumeLayout(False)
        Me.panel.ResumeLayout(False)
        Me.panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
