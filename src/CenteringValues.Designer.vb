Partial Public Class CenteringValues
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWhy2 As System.Windows.Forms.Label
    Friend WithEvents lblWhy3 As System.Windows.Forms.Label
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbContvars As System.Windows.Forms.ListBox
    Friend WithEvents tbCenteringValue As System.Windows.Forms.TextBox
    Friend WithEvents lblOR As System.Windows.Forms.Label
    Friend WithEvents lblContinuousCovariate As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CenteringValues))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblWhy3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbContvars = New System.Windows.Forms.ListBox()
        Me.tbCenteringValue = New System.Windows.Forms.TextBox()
        Me.lblContinuousCovariate = New System.Windows.Forms.Label()
        Me.lblOR = New System.Windows.Forms.Label()
        Me.lblWhy2 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.lblWhy3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.lbContvars)
        Me.Panel1.Controls.Add(Me.tbCenteringValue)
        Me.Panel1.Controls.Add(Me.lblContinuousCovariate)
        Me.Panel1.Controls.Add(Me.lblOR)
        Me.Panel1.Controls.Add(Me.lblWhy2)
        Me.Panel1.Controls.Add(Me.lblHeader)
        Me.Panel1.Location = New System.Drawing.Point(56, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(680, 336)
        Me.Panel1.TabIndex = 0
        '
        'lblWhy3
        '
        Me.lblWhy3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhy3.Location = New System.Drawing.Point(24, 248)
        Me.lblWhy3.Name = "lblWhy3"
        Me.lblWhy3.Size = New System.Drawing.Size(392, 40)
        Me.lblWhy3.TabIndex = 3
        Me.lblWhy3.Text = "It is optimal to select a value near the mean of each variable."
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(416, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "This is for techincal reasons and has no effect on sample size."
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(448, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(200, 24)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "Continuous covariates list"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lbContvars
        '
        Me.lbContvars.Location = New System.Drawing.Point(448, 104)
        Me.lbContvars.Name = "lbContvars"
        Me.lbContvars.Size = New System.Drawing.Size(208, 186)
        Me.lbContvars.TabIndex = 74
        '
        'tbCenteringValue
        '
        Me.tbCenteringValue.Location = New System.Drawing.Point(312, 103)
        Me.tbCenteringValue.Name = "tbCenteringValue"
        Me.tbCenteringValue.Size = New System.Drawing.Size(72, 20)
        Me.tbCenteringValue.TabIndex = 73
        Me.tbCenteringValue.Text = ""
        Me.tbCenteringValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblContinuousCovariate
        '
        Me.lblContinuousCovariate.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContinuousCovariate.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblContinuousCovariate.Location = New System.Drawing.Point(32, 104)
        Me.lblContinuousCovariate.Name = "lblContinuousCovariate"
        Me.lblContinuousCovariate.Size = New System.Drawing.Size(256, 40)
        Me.lblContinuousCovariate.TabIndex = 72
        Me.lblContinuousCovariate.Text = "myvar"
        Me.lblContinuousCovariate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOR
        '
        Me.lblOR.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOR.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblOR.Location = New System.Drawing.Point(24, 80)
        Me.lblOR.Name = "lblOR"
        Me.lblOR.Size = New System.Drawing.Size(264, 24)
        Me.lblOR.TabIndex = 71
        Me.lblOR.Text = "Centering value for"
        '
        'lblWhy2
        '
        Me.lblWhy2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhy2.Location = New System.Drawing.Point(24, 184)
        Me.lblWhy2.Name = "lblWhy2"
        Me.lblWhy2.Size = New System.Drawing.Size(416, 48)
        Me.lblWhy2.TabIndex = 2
        Me.lblWhy2.Text = "The interpretation of the intercept of the logistic regression model, however, de" & _
        "pends on the choice of centering values."
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Navy
        Me.lblHeader.Location = New System.Drawing.Point(24, 32)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(504, 23)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "Please enter a centering value for each continuous covariate"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.Color.Snow
        Me.Ok.Location = New System.Drawing.Point(560, 424)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(176, 56)
        Me.Ok.TabIndex = 4
        Me.Ok.Text = "Next >>"
        '
        'CenteringValues
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(800, 533)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CenteringValues"
        Me.Text = "Continuous Variables Centering Values"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
