Partial Class RegressionError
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
    Friend WithEvents lblWhichPrior As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbla As System.Windows.Forms.Label
    Friend WithEvents a As System.Windows.Forms.TextBox
    Friend WithEvents lblb As System.Windows.Forms.Label
    Friend WithEvents b As System.Windows.Forms.TextBox
    Friend WithEvents Compute As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(RegressionError))
        Me.panel = New System.Windows.Forms.Panel
        Me.lblWhichPrior = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbla = New System.Windows.Forms.Label
        Me.a = New System.Windows.Forms.TextBox
        Me.lblb = New System.Windows.Forms.Label
        Me.b = New System.Windows.Forms.TextBox
        Me.Compute = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWhichPrior
        '
        Me.lblWhichPrior.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhichPrior.Location = New System.Drawing.Point(24, 16)
        Me.lblWhichPrior.Name = "lblWhichPrior"
        Me.lblWhichPrior.Size = New System.Drawing.Size(360, 24)
        Me.lblWhichPrior.TabIndex = 0
        Me.lblWhichPrior.Text = "Design prior"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 48)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Standard deviation of the regression error: sigma ~ Uniform(a, b)"
        '
        'lbla
        '
        Me.lbla.Location = New System.Drawing.Point(24, 112)
        Me.lbla.Name = "lbla"
        Me.lbla.Size = New System.Drawing.Size(160, 20)
        Me.lbla.TabIndex = 2
        Me.lbla.Text = "Lower bound a (>= 0):"
        '
        'a
        '
        Me.a.Location = New System.Drawing.Point(192, 110)
        Me.a.Name = "a"
        Me.a.Size = New System.Drawing.Size(96, 20)
        Me.a.TabIndex = 3
        Me.a.Text = ""
        '
        'lblb
        '
        Me.lblb.Location = New System.Drawing.Point(24, 144)
        Me.lblb.Name = "lblb"
        Me.lblb.Size = New System.Drawing.Size(160, 20)
        Me.lblb.TabIndex = 4
        Me.lblb.Text = "Upper bound b (> a):"
        '
        'b
        '
        Me.b.Location = New System.Drawing.Point(192, 142)
        Me.b.Name = "b"
        Me.b.Size = New System.Drawing.Size(96, 20)
        Me.b.TabIndex = 5
        Me.b.Text = ""
        '
        'panel
        '
        Me.panel.BackColor = System.Drawing.Color.OldLace
        Me.panel.Controls.Add(Me.lblWhichPrior)
        Me.panel.Controls.Add(Me.Label1)
        Me.panel.Controls.Add(Me.lbla)
        Me.panel.Controls.Add(Me.a)
        Me.panel.Controls.Add(Me.lblb)
        Me.panel.Controls.Add(Me.b)
        Me.panel.ForeColor = System.Drawing.Color.Navy
        Me.panel.Location = New System.Drawing.Point(40, 32)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(400, 184)
        Me.panel.TabIndex = 0
        '
        'Compute
        '
        Me.Compute.BackColor = System.Drawing.Color.Navy
        Me.Compute.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compute.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Compute.Location = New System.Drawing.Point(240, 240)
        Me.Compute.Name = "Compute"
        Me.Compute.Size = New System.Drawing.Size(200, 48)
        Me.Compute.TabIndex = 1
        Me.Compute.Text = "Next >>"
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
        'RegressionError
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(480, 313)
        Me.Controls.Add(Me.panel)
        Me.Controls.Add(Me.Compute)
        Me.Menu = Me.MainMenu1
        Me.Name = "RegressionError"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Regression error prior distribution"
        Me.panel.ResumeLayout(False)
        Me.panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
