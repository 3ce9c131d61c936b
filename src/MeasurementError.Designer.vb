Option Strict On
Option Explicit On
Partial Class MeasurementError
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MeasurementError))
        Me.Panel0 = New System.Windows.Forms.Panel
        Me.gbME = New System.Windows.Forms.GroupBox
        Me.rbClassical = New System.Windows.Forms.RadioButton
        Me.rbBerkson = New System.Windows.Forms.RadioButton
        Me.VariablesList = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panelSigma = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.a = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.b = New System.Windows.Forms.TextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.lblVariable = New System.Windows.Forms.Label
        Me.rbWithMeasError = New System.Windows.Forms.RadioButton
        Me.rbExactly = New System.Windows.Forms.RadioButton
        Me.Ok = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.Panel0.SuspendLayout()
        Me.gbME.SuspendLayout()
        Me.panelSigma.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel0
        '
        Me.Panel0.BackColor = System.Drawing.Color.OldLace
        Me.Panel0.Controls.Add(Me.gbME)
        Me.Panel0.Controls.Add(Me.VariablesList)
        Me.Panel0.Controls.Add(Me.Label2)
        Me.Panel0.Controls.Add(Me.Label1)
        Me.Panel0.Controls.Add(Me.panelSigma)
        Me.Panel0.Controls.Add(Me.lblVariable)
        Me.Panel0.Controls.Add(Me.rbWithMeasError)
        Me.Panel0.Controls.Add(Me.rbExactly)
        Me.Panel0.Location = New System.Drawing.Point(64, 56)
        Me.Panel0.Name = "Panel0"
        Me.Panel0.Size = New System.Drawing.Size(800, 488)
        Me.Panel0.TabIndex = 0
        '
        'gbME
        '
        Me.gbME.Controls.Add(Me.rbClassical)
        Me.gbME.Controls.Add(Me.rbBerkson)
        Me.gbME.Location = New System.Drawing.Point(560, 16)
        Me.gbME.Name = "gbME"
        Me.gbME.Size = New System.Drawing.Size(216, 128)
        Me.gbME.TabIndex = 16
        Me.gbME.TabStop = False
        Me.gbME.Text = "Measurement error model"
        Me.gbME.Visible = False
        '
        'rbClassical
        '
        Me.rbClassical.Location = New System.Drawing.Point(32, 72)
        Me.rbClassical.Name = "rbClassical"
        Me.rbClassical.TabIndex = 1
        Me.rbClassical.Text = "Classical"
        '
        'rbBerkson
        '
        Me.rbBerkson.Location = New System.Drawing.Point(32, 40)
        Me.rbBerkson.Name = "rbBerkson"
        Me.rbBerkson.TabIndex = 0
        Me.rbBerkson.Text = "Berkson"
        '
        'VariablesList
        '
        Me.VariablesList.ItemHeight = 19
        Me.VariablesList.Location = New System.Drawing.Point(24, 168)
        Me.VariablesList.Name = "VariablesList"
        Me.VariablesList.Size = New System.Drawing.Size(184, 270)
        Me.VariablesList.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(32, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(512, 72)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "If one or more variables is measured with error, select it from the list below an" & _
            "d enter the prior distribution for the standard deviation of the measurement err" & _
            "or."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(512, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "By default, each variable is considered to be measured exactly."
        '
        'panelSigma
        '
        Me.panelSigma.BackColor = System.Drawing.Color.Transparent
        Me.panelSigma.Controls.Add(Me.Label3)
        Me.panelSigma.Controls.Add(Me.a)
        Me.panelSigma.Controls.Add(Me.Label4)
        Me.panelSigma.Controls.Add(Me.Label32)
        Me.panelSigma.Controls.Add(Me.Label33)
        Me.panelSigma.Controls.Add(Me.Label34)
        Me.panelSigma.Controls.Add(Me.Label35)
        Me.panelSigma.Controls.Add(Me.Label36)
        Me.panelSigma.Controls.Add(Me.b)
        Me.panelSigma.Controls.Add(Me.Label37)
        Me.panelSigma.Controls.Add(Me.Label38)
        Me.panelSigma.Location = New System.Drawing.Point(400, 160)
        Me.panelSigma.Name = "panelSigma"
        Me.panelSigma.Size = New System.Drawing.Size(376, 96)
        Me.panelSigma.TabIndex = 14
        Me.panelSigma.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label3.Location = New System.Drawing.Point(344, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(16, 23)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "s"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'a
        '
        Me.a.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.a.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.a.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.a.Location = New System.Drawing.Point(88, 56)
        Me.a.Name = "a"
        Me.a.Size = New System.Drawing.Size(64, 20)
        Me.a.TabIndex = 11
        Me.a.Text = ""
        Me.a.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "where a = "
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(160, 56)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(56, 16)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "and b ="
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(72, 32)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(208, 24)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "~ Uniform(a, b)"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 32)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(40, 24)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "with "
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label35.Location = New System.Drawing.Point(48, 32)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 23)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "s"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(16, 8)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(360, 24)
        Me.Label36.TabIndex = 4
        Me.Label36.Text = "modeled as measured value ~ N(true value, s.d. =     )"
        '
        'b
        '
        Me.b.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.b.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.b.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.b.Location = New System.Drawing.Point(224, 56)
        Me.b.Name = "b"
        Me.b.Size = New System.Drawing.Size(64, 20)
        Me.b.TabIndex = 12
        Me.b.Text = ""
        Me.b.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label37.Location = New System.Drawing.Point(336, 8)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(16, 23)
        Me.Label37.TabIndex = 5
        Me.Label37.Text = "s"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.Visible = False
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label38.Location = New System.Drawing.Point(328, 8)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 23)
        Me.Label38.TabIndex = 14
        Me.Label38.Text = "s"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label38.Visible = False
        '
        'lblVariable
        '
        Me.lblVariable.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVariable.Location = New System.Drawing.Point(24, 144)
        Me.lblVariable.Name = "lblVariable"
        Me.lblVariable.Size = New System.Drawing.Size(152, 24)
        Me.lblVariable.TabIndex = 1
        Me.lblVariable.Text = "Variable"
        Me.lblVariable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbWithMeasError
        '
        Me.rbWithMeasError.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbWithMeasError.Location = New System.Drawing.Point(216, 192)
        Me.rbWithMeasError.Name = "rbWithMeasError"
        Me.rbWithMeasError.Size = New System.Drawing.Size(176, 24)
        Me.rbWithMeasError.TabIndex = 3
        Me.rbWithMeasError.Text = "is measured with error"
        '
        'rbExactly
        '
        Me.rbExactly.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbExactly.Location = New System.Drawing.Point(216, 168)
        Me.rbExactly.Name = "rbExactly"
        Me.rbExactly.Size = New System.Drawing.Size(136, 24)
        Me.rbExactly.TabIndex = 2
        Me.rbExactly.Text = "is known exactly"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Ok.Location = New System.Drawing.Point(544, 584)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(320, 80)
        Me.Ok.TabIndex = 1
        Me.Ok.Text = "Next >>"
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
        'MeasurementError
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 20)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(928, 737)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Panel0)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menu = Me.MainMenu1
        Me.Name = "MeasurementError"
        Me.Text = "Measurement Error Modeling"
        Me.Panel0.ResumeLayout(False)
        Me.gbME.ResumeLayout(False)
        Me.panelSigma.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel0 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents panelSigma As System.Windows.Forms.Panel
    Friend WithEvents a As System.Windows.Forms.TextBox
    Friend WithEvents b As System.Windows.Forms.TextBox
    Friend WithEvents lblVariable As System.Windows.Forms.Label
    Friend WithEvents rbWithMeasError As System.Windows.Forms.RadioButton
    Friend WithEvents rbExactly As System.Windows.Forms.RadioButton
    Friend WithEvents VariablesList As System.Windows.Forms.ListBox
    Friend WithEvents gbME As System.Windows.Forms.GroupBox
    Friend WithEvents rbBerkson As System.Windows.Forms.RadioButton
    Friend WithEvents rbClassical As System.Windows.Forms.RadioButton
End Class
