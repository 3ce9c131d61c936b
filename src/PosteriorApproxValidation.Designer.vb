<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PosteriorApproxValidation
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PosteriorApproxValidation))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Ok = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.SavePlot2 = New System.Windows.Forms.LinkLabel
        Me.PlotOutputFile = New System.Windows.Forms.Label
        Me.PreposteriorSize = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.NRows = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.NCols = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OutputFile = New System.Windows.Forms.LinkLabel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.SaveAsDefault = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.OldLace
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Validate Normal approximation for problem addressed in"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Ok.Location = New System.Drawing.Point(272, 448)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(168, 48)
        Me.Ok.TabIndex = 4
        Me.Ok.Text = "Ok >>"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.OldLace
        Me.Label2.Location = New System.Drawing.Point(24, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(328, 40)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Number of values sampled from preposterior to assess the approximation of the pos" & _
        "terior distribution by a Normal distribution:"
        '
        'SavePlot2
        '
        Me.SavePlot2.BackColor = System.Drawing.Color.OldLace
        Me.SavePlot2.LinkColor = System.Drawing.Color.DarkOliveGreen
        Me.SavePlot2.Location = New System.Drawing.Point(8, 280)
        Me.SavePlot2.Name = "SavePlot2"
        Me.SavePlot2.Size = New System.Drawing.Size(176, 16)
        Me.SavePlot2.TabIndex = 6
        Me.SavePlot2.TabStop = True
        Me.SavePlot2.Text = "Save output plot to file:"
        Me.SavePlot2.VisitedLinkColor = System.Drawing.Color.CadetBlue
        '
        'PlotOutputFile
        '
        Me.PlotOutputFile.BackColor = System.Drawing.Color.OldLace
        Me.PlotOutputFile.Location = New System.Drawing.Point(8, 296)
        Me.PlotOutputFile.Name = "PlotOutputFile"
        Me.PlotOutputFile.Size = New System.Drawing.Size(392, 64)
        Me.PlotOutputFile.TabIndex = 7
        '
        'PreposteriorSize
        '
        Me.PreposteriorSize.Location = New System.Drawing.Point(344, 40)
        Me.PreposteriorSize.Name = "PreposteriorSize"
        Me.PreposteriorSize.Size = New System.Drawing.Size(32, 20)
        Me.PreposteriorSize.TabIndex = 8
        Me.PreposteriorSize.Text = "60"
        Me.PreposteriorSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 23)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Number of plots per page:"
        '
        'NRows
        '
        Me.NRows.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.NRows.Location = New System.Drawing.Point(24, 96)
        Me.NRows.Name = "NRows"
        Me.NRows.Size = New System.Drawing.Size(48, 21)
        Me.NRows.TabIndex = 10
        Me.NRows.Text = "3"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(64, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 23)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "rows X"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NCols
        '
        Me.NCols.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.NCols.Location = New System.Drawing.Point(120, 96)
        Me.NCols.Name = "NCols"
        Me.NCols.Size = New System.Drawing.Size(48, 21)
        Me.NCols.TabIndex = 12
        Me.NCols.Text = "4"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(168, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 23)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "columns"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OutputFile
        '
        Me.OutputFile.BackColor = System.Drawing.Color.OldLace
        Me.OutputFile.LinkColor = System.Drawing.SystemColors.ControlText
        Me.OutputFile.Location = New System.Drawing.Point(8, 24)
        Me.OutputFile.Name = "OutputFile"
        Me.OutputFile.Size = New System.Drawing.Size(400, 40)
        Me.OutputFile.TabIndex = 17
        Me.OutputFile.VisitedLinkColor = System.Drawing.SystemColors.ControlText
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewInstructions})
        Me.MenuItem2.Text = "Help"
        '
        'ViewInstructions
        '
        Me.ViewInstructions.Index = 0
        Me.ViewInstructions.Text = "View instructions (.pdf)"
        '
        'SaveAsDefault
        '
        Me.SaveAsDefault.BackColor = System.Drawing.Color.OldLace
        Me.SaveAsDefault.Location = New System.Drawing.Point(8, 248)
        Me.SaveAsDefault.Name = "SaveAsDefault"
        Me.SaveAsDefault.Size = New System.Drawing.Size(312, 16)
        Me.SaveAsDefault.TabIndex = 18
        Me.SaveAsDefault.Text = "Use parameters above as default in future runs"
        Me.SaveAsDefault.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.OldLace
        Me.GroupBox1.Controls.Add(Me.PreposteriorSize)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.NRows)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.NCols)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 144)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Validation Sampling"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.SavePlot2)
        Me.Panel1.Controls.Add(Me.PlotOutputFile)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.OutputFile)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.SaveAsDefault)
        Me.Panel1.Location = New System.Drawing.Point(32, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(408, 384)
        Me.Panel1.TabIndex = 20
        '
        'PosteriorApproxValidation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(472, 545)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ok)
        Me.Menu = Me.MainMenu1
        Me.Name = "PosteriorApproxValidation"
        Me.Text = "Validating Normal approximation to posterior distribution "
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SavePlot2 As System.Windows.Forms.LinkLabel
    Friend WithEvents PlotOutputFile As System.Windows.Forms.Label
    Friend WithEvents PreposteriorSize As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NRows As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents NCols As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents SaveAsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OutputFile As System.Windows.Forms.LinkLabel
#End Region

End Class
