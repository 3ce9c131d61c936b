Partial Class Welcome
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    Friend WithEvents SSize As System.Windows.Forms.Button
    Friend WithEvents more As System.Windows.Forms.Label
    Friend WithEvents www As System.Windows.Forms.LinkLabel
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents SelectedSampleSizes As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RunFromScript As System.Windows.Forms.MenuItem
    Friend WithEvents NewVersionAvailable As System.Windows.Forms.Label
    Friend WithEvents version As System.Windows.Forms.Label
    Friend WithEvents mnuValidatePosteriorNormalApproximation As System.Windows.Forms.MenuItem
    Friend WithEvents ResumePreviousOutput As System.Windows.Forms.MenuItem
    Friend WithEvents lblWelcome As System.Windows.Forms.Label
    Friend WithEvents ViewTmpDir As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Welcome))
        Me.SSize = New System.Windows.Forms.Button
        Me.more = New System.Windows.Forms.Label
        Me.www = New System.Windows.Forms.LinkLabel
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.RunFromScript = New System.Windows.Forms.MenuItem
        Me.ResumePreviousOutput = New System.Windows.Forms.MenuItem
        Me.mnuValidatePosteriorNormalApproximation = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.ViewTmpDir = New System.Windows.Forms.MenuItem
        Me.SelectedSampleSizes = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.version = New System.Windows.Forms.Label
        Me.NewVersionAvailable = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SSize
        '
        Me.SSize.BackColor = System.Drawing.Color.Transparent
        Me.SSize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSize.ForeColor = System.Drawing.Color.Navy
        Me.SSize.Location = New System.Drawing.Point(24, 104)
        Me.SSize.Name = "SSize"
        Me.SSize.Size = New System.Drawing.Size(496, 48)
        Me.SSize.TabIndex = 1
        Me.SSize.TabStop = False
        Me.SSize.Text = "Sample size calculations"
        Me.SSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'more
        '
        Me.more.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.more.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.more.Location = New System.Drawing.Point(24, 256)
        Me.more.Name = "more"
        Me.more.Size = New System.Drawing.Size(200, 16)
        Me.more.TabIndex = 2
        Me.more.Text = "Find more Bayesian software at"
        '
        'www
        '
        Me.www.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.www.LinkColor = System.Drawing.Color.Navy
        Me.www.Location = New System.Drawing.Point(24, 272)
        Me.www.Name = "www"
        Me.www.Size = New System.Drawing.Size(208, 24)
        Me.www.TabIndex = 3
        Me.www.TabStop = True
        Me.www.Text = "Author's webpage"
        '
        'lblWelcome
        '
        Me.lblWelcome.BackColor = System.Drawing.Color.Transparent
        Me.lblWelcome.Font = New System.Drawing.Font("Monotype Corsiva", 21.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.ForeColor = System.Drawing.Color.Navy
        Me.lblWelcome.Location = New System.Drawing.Point(16, 16)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(512, 40)
        Me.lblWelcome.TabIndex = 4
        Me.lblWelcome.Text = "PkgName"
        Me.lblWelcome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.RunFromScript, Me.ResumePreviousOutput, Me.mnuValidatePosteriorNormalApproximation})
        Me.MenuItem1.Text = "Run"
        '
        'RunFromScript
        '
        Me.RunFromScript.Enabled = False
        Me.RunFromScript.Index = 0
        Me.RunFromScript.Text = "From script..."
        '
        'ResumePreviousOutput
        '
        Me.ResumePreviousOutput.Index = 1
        Me.ResumePreviousOutput.Text = "Resume/repeat previous output file..."
        '
        'mnuValidatePosteriorNormalApproximation
        '
        Me.mnuValidatePosteriorNormalApproximation.Index = 2
        Me.mnuValidatePosteriorNormalApproximation.Text = "Validation of Normal approximation to posterior distribution in problem analyzed i" & _
        "n past output file..."
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewInstructions, Me.ViewTmpDir})
        Me.MenuItem2.Text = "Help"
        '
        'ViewInstructions
        '
        Me.ViewInstructions.Index = 0
        Me.ViewInstructions.Text = "View instructions (.pdf)"
        '
        'ViewTmpDir
        '
        Me.ViewTmpDir.Index = 1
        Me.ViewTmpDir.Text = "Where are temporary files saved?"
        '
        'SelectedSampleSizes
        '
        Me.SelectedSampleSizes.BackColor = System.Drawing.Color.Transparent
        Me.SelectedSampleSizes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SelectedSampleSizes.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedSampleSizes.ForeColor = System.Drawing.Color.Navy
        Me.SelectedSampleSizes.Location = New System.Drawing.Point(24, 160)
        Me.SelectedSampleSizes.Name = "SelectedSampleSizes"
        Me.SelectedSampleSizes.Size = New System.Drawing.Size(496, 56)
        Me.SelectedSampleSizes.TabIndex = 5
        Me.SelectedSampleSizes.TabStop = False
        Me.SelectedSampleSizes.Text = "Estimate HPD lengths/coverages for a series of sample sizes"
        Me.SelectedSampleSizes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.version)
        Me.Panel1.Controls.Add(Me.lblWelcome)
        Me.Panel1.Controls.Add(Me.NewVersionAvailable)
        Me.Panel1.Controls.Add(Me.SSize)
        Me.Panel1.Controls.Add(Me.more)
        Me.Panel1.Controls.Add(Me.www)
        Me.Panel1.Controls.Add(Me.SelectedSampleSizes)
        Me.Panel1.Location = New System.Drawing.Point(32, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(544, 312)
        Me.Panel1.TabIndex = 6
        '
        'version
        '
        Me.version.BackColor = System.Drawing.Color.Transparent
        Me.version.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.version.ForeColor = System.Drawing.Color.Navy
        Me.version.Location = New System.Drawing.Point(8, 56)
        Me.version.Name = "version"
        Me.version.Size = New System.Drawing.Size(520, 16)
        Me.version.TabIndex = 7
        Me.version.Text = "version x.y"
        Me.version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NewVersionAvailable
        '
        Me.NewVersionAvailable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewVersionAvailable.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NewVersionAvailable.Location = New System.Drawing.Point(232, 256)
        Me.NewVersionAvailable.Name = "NewVersionAvailable"
        Me.NewVersionAvailable.Size = New System.Drawing.Size(288, 40)
        Me.NewVersionAvailable.TabIndex = 6
        Me.NewVersionAvailable.Visible = False
        '
        'Welcome
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(608, 441)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Name = "Welcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sample size calculations for accuracy in regression parameter estimation"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
