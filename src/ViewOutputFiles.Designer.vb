<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewOutputFiles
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

    Private components As System.ComponentModel.IContainer

    Friend WithEvents panelMySSizes As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PlotOutputFile As System.Windows.Forms.LinkLabel
    Friend WithEvents MySSizesPMSSOutputFile As System.Windows.Forms.LinkLabel
    Friend WithEvents panelSSizeSearch As System.Windows.Forms.Panel
    Friend WithEvents SSizeSearchPMSSOutputFile As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblHist As System.Windows.Forms.Label
    Friend WithEvents OutcomeHist As System.Windows.Forms.LinkLabel
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents panelErrorMsg As System.Windows.Forms.Panel
    Friend WithEvents ErrorMsg As System.Windows.Forms.Label
    Friend WithEvents scatterplotMySSizes As System.Windows.Forms.LinkLabel
    Friend WithEvents lblscatterplotMySSizes As System.Windows.Forms.Label
    Friend WithEvents lblScatterPlotSSizeSearch As System.Windows.Forms.Label
    Friend WithEvents ScatterPlotSSizeSearch As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHistMySSizes As System.Windows.Forms.Label
    Friend WithEvents OutcomeHistMySSizes As System.Windows.Forms.LinkLabel
    Friend WithEvents mainlbl As System.Windows.Forms.Label
    Friend WithEvents HtmlOutputFile As System.Windows.Forms.LinkLabel
    Friend WithEvents panelPosteriorApproxValidation As System.Windows.Forms.Panel
    Friend WithEvents panelTrap060 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblThisPkg As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ViewOutputFiles))
        Me.panelPosteriorApproxValidation = New System.Windows.Forms.Panel
        Me.PlotOutputFile = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.HtmlOutputFile = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.panelMySSizes = New System.Windows.Forms.Panel
        Me.lblHistMySSizes = New System.Windows.Forms.Label
        Me.OutcomeHistMySSizes = New System.Windows.Forms.LinkLabel
        Me.MySSizesPMSSOutputFile = New System.Windows.Forms.LinkLabel
        Me.mainlbl = New System.Windows.Forms.Label
        Me.lblscatterplotMySSizes = New System.Windows.Forms.Label
        Me.scatterplotMySSizes = New System.Windows.Forms.LinkLabel
        Me.panelSSizeSearch = New System.Windows.Forms.Panel
        Me.lblScatterPlotSSizeSearch = New System.Windows.Forms.Label
        Me.ScatterPlotSSizeSearch = New System.Windows.Forms.LinkLabel
        Me.lblHist = New System.Windows.Forms.Label
        Me.OutcomeHist = New System.Windows.Forms.LinkLabel
        Me.SSizeSearchPMSSOutputFile = New System.Windows.Forms.LinkLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Ok = New System.Windows.Forms.Button
        Me.panelErrorMsg = New System.Windows.Forms.Panel
        Me.ErrorMsg = New System.Windows.Forms.Label
        Me.panelTrap060 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblThisPkg = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.panelPosteriorApproxValidation.SuspendLayout()
        Me.panelMySSizes.SuspendLayout()
        Me.panelSSizeSearch.SuspendLayout()
        Me.panelErrorMsg.SuspendLayout()
        Me.panelTrap060.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelPosteriorApproxValidation
        '
        Me.panelPosteriorApproxValidation.BackColor = System.Drawing.Color.OldLace
        Me.panelPosteriorApproxValidation.Controls.Add(Me.PlotOutputFile)
        Me.panelPosteriorApproxValidation.Controls.Add(Me.Label3)
        Me.panelPosteriorApproxValidation.Controls.Add(Me.HtmlOutputFile)
        Me.panelPosteriorApproxValidation.Controls.Add(Me.Label2)
        Me.panelPosteriorApproxValidation.Controls.Add(Me.Label1)
        Me.panelPosteriorApproxValidation.ForeColor = System.Drawing.Color.Navy
        Me.panelPosteriorApproxValidation.Location = New System.Drawing.Point(264, 256)
        Me.panelPosteriorApproxValidation.Name = "panelPosteriorApproxValidation"
        Me.panelPosteriorApproxValidation.Size = New System.Drawing.Size(536, 160)
        Me.panelPosteriorApproxValidation.TabIndex = 2
        Me.panelPosteriorApproxValidation.Visible = False
        '
        'PlotOutputFile
        '
        Me.PlotOutputFile.LinkColor = System.Drawing.Color.Navy
        Me.PlotOutputFile.Location = New System.Drawing.Point(16, 104)
        Me.PlotOutputFile.Name = "PlotOutputFile"
        Me.PlotOutputFile.Size = New System.Drawing.Size(504, 32)
        Me.PlotOutputFile.TabIndex = 4
        Me.PlotOutputFile.TabStop = True
        Me.PlotOutputFile.Text = "Plot Output File"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "was run and saved to file"
        '
        'HtmlOutputFile
        '
        Me.HtmlOutputFile.LinkColor = System.Drawing.Color.Navy
        Me.HtmlOutputFile.Location = New System.Drawing.Point(16, 48)
        Me.HtmlOutputFile.Name = "HtmlOutputFile"
        Me.HtmlOutputFile.Size = New System.Drawing.Size(504, 32)
        Me.HtmlOutputFile.TabIndex = 2
        Me.HtmlOutputFile.TabStop = True
        Me.HtmlOutputFile.Text = "PkgName Output File"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(344, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "in problem described in"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(472, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Validation of the Normal Approximation to the posterior distribution for"
        '
        'panelMySSizes
        '
        Me.panelMySSizes.BackColor = System.Drawing.Color.OldLace
        Me.panelMySSizes.Controls.Add(Me.lblHistMySSizes)
        Me.panelMySSizes.Controls.Add(Me.OutcomeHistMySSizes)
        Me.panelMySSizes.Controls.Add(Me.MySSizesPMSSOutputFile)
        Me.panelMySSizes.Controls.Add(Me.mainlbl)
        Me.panelMySSizes.Controls.Add(Me.lblscatterplotMySSizes)
        Me.panelMySSizes.Controls.Add(Me.scatterplotMySSizes)
        Me.panelMySSizes.ForeColor = System.Drawing.Color.Navy
        Me.panelMySSizes.Location = New System.Drawing.Point(40, 48)
        Me.panelMySSizes.Name = "panelMySSizes"
        Me.panelMySSizes.Size = New System.Drawing.Size(816, 208)
        Me.panelMySSizes.TabIndex = 3
        Me.panelMySSizes.Visible = False
        '
        'lblHistMySSizes
        '
        Me.lblHistMySSizes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHistMySSizes.Location = New System.Drawing.Point(16, 72)
        Me.lblHistMySSizes.Name = "lblHistMySSizes"
        Me.lblHistMySSizes.Size = New System.Drawing.Size(504, 16)
        Me.lblHistMySSizes.TabIndex = 12
        Me.lblHistMySSizes.Visible = False
        '
        'OutcomeHistMySSizes
        '
        Me.OutcomeHistMySSizes.LinkColor = System.Drawing.Color.Navy
        Me.OutcomeHistMySSizes.Location = New System.Drawing.Point(16, 88)
        Me.OutcomeHistMySSizes.Name = "OutcomeHistMySSizes"
        Me.OutcomeHistMySSizes.Size = New System.Drawing.Size(504, 40)
        Me.OutcomeHistMySSizes.TabIndex = 13
        Me.OutcomeHistMySSizes.TabStop = True
        Me.OutcomeHistMySSizes.Text = "Hist.pdf"
        Me.OutcomeHistMySSizes.Visible = False
        '
        'MySSizesPMSSOutputFile
        '
        Me.MySSizesPMSSOutputFile.LinkColor = System.Drawing.Color.Navy
        Me.MySSizesPMSSOutputFile.Location = New System.Drawing.Point(16, 32)
        Me.MySSizesPMSSOutputFile.Name = "MySSizesPMSSOutputFile"
        Me.MySSizesPMSSOutputFile.Size = New System.Drawing.Size(752, 32)
        Me.MySSizesPMSSOutputFile.TabIndex = 3
        Me.MySSizesPMSSOutputFile.TabStop = True
        Me.MySSizesPMSSOutputFile.Text = "PkgName Output File"
        '
        'mainlbl
        '
        Me.mainlbl.Location = New System.Drawing.Point(16, 16)
        Me.mainlbl.Name = "mainlbl"
        Me.mainlbl.Size = New System.Drawing.Size(472, 23)
        Me.mainlbl.TabIndex = 4
        Me.mainlbl.Text = "PkgName output file was saved to file"
        '
        'lblscatterplotMySSizes
        '
        Me.lblscatterplotMySSizes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblscatterplotMySSizes.Location = New System.Drawing.Point(16, 136)
        Me.lblscatterplotMySSizes.Name = "lblscatterplotMySSizes"
        Me.lblscatterplotMySSizes.Size = New System.Drawing.Size(632, 16)
        Me.lblscatterplotMySSizes.TabIndex = 11
        Me.lblscatterplotMySSizes.Text = "Plot of Avg coverage vs Sample size:"
        Me.lblscatterplotMySSizes.Visible = False
        '
        'scatterplotMySSizes
        '
        Me.scatterplotMySSizes.LinkColor = System.Drawing.Color.Navy
        Me.scatterplotMySSizes.Location = New System.Drawing.Point(16, 152)
        Me.scatterplotMySSizes.Name = "scatterplotMySSizes"
        Me.scatterplotMySSizes.Size = New System.Drawing.Size(752, 32)
        Me.scatterplotMySSizes.TabIndex = 9
        Me.scatterplotMySSizes.TabStop = True
        Me.scatterplotMySSizes.Text = "scatterplot"
        Me.scatterplotMySSizes.Visible = False
        '
        'panelSSizeSearch
        '
        Me.panelSSizeSearch.BackColor = System.Drawing.Color.OldLace
        Me.panelSSizeSearch.Controls.Add(Me.lblScatterPlotSSizeSearch)
        Me.panelSSizeSearch.Controls.Add(Me.ScatterPlotSSizeSearch)
        Me.panelSSizeSearch.Controls.Add(Me.lblHist)
        Me.panelSSizeSearch.Controls.Add(Me.OutcomeHist)
        Me.panelSSizeSearch.Controls.Add(Me.SSizeSearchPMSSOutputFile)
        Me.panelSSizeSearch.Controls.Add(Me.Label5)
        Me.panelSSizeSearch.ForeColor = System.Drawing.Color.Navy
        Me.panelSSizeSearch.Location = New System.Drawing.Point(336, 224)
        Me.panelSSizeSearch.Name = "panelSSizeSearch"
        Me.panelSSizeSearch.Size = New System.Drawing.Size(536, 216)
        Me.panelSSizeSearch.TabIndex = 4
        Me.panelSSizeSearch.Visible = False
        '
        'lblScatterPlotSSizeSearch
        '
        Me.lblScatterPlotSSizeSearch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblScatterPlotSSizeSearch.Location = New System.Drawing.Point(16, 64)
        Me.lblScatterPlotSSizeSearch.Name = "lblScatterPlotSSizeSearch"
        Me.lblScatterPlotSSizeSearch.Size = New System.Drawing.Size(504, 16)
        Me.lblScatterPlotSSizeSearch.TabIndex = 15
        Me.lblScatterPlotSSizeSearch.Text = "Plot of Avg coverage vs Sample size:"
        Me.lblScatterPlotSSizeSearch.Visible = False
        '
        'ScatterPlotSSizeSearch
        '
        Me.ScatterPlotSSizeSearch.LinkColor = System.Drawing.Color.Navy
        Me.ScatterPlotSSizeSearch.Location = New System.Drawing.Point(16, 80)
        Me.ScatterPlotSSizeSearch.Name = "ScatterPlotSSizeSearch"
        Me.ScatterPlotSSizeSearch.Size = New System.Drawing.Size(504, 32)
        Me.ScatterPlotSSizeSearch.TabIndex = 14
        Me.ScatterPlotSSizeSearch.TabStop = True
        Me.ScatterPlotSSizeSearch.Text = "scatterplot"
        Me.ScatterPlotSSizeSearch.Visible = False
        '
        'lblHist
        '
        Me.lblHist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHist.Location = New System.Drawing.Point(16, 128)
        Me.lblHist.Name = "lblHist"
        Me.lblHist.Size = New System.Drawing.Size(504, 16)
        Me.lblHist.TabIndex = 8
        Me.lblHist.Visible = False
        '
        'OutcomeHist
        '
        Me.OutcomeHist.LinkColor = System.Drawing.Color.Navy
        Me.OutcomeHist.Location = New System.Drawing.Point(16, 152)
        Me.OutcomeHist.Name = "OutcomeHist"
        Me.OutcomeHist.Size = New System.Drawing.Size(504, 40)
        Me.OutcomeHist.TabIndex = 10
        Me.OutcomeHist.TabStop = True
        Me.OutcomeHist.Text = "Hist.pdf"
        Me.OutcomeHist.Visible = False
        '
        'SSizeSearchPMSSOutputFile
        '
        Me.SSizeSearchPMSSOutputFile.LinkColor = System.Drawing.Color.Navy
        Me.SSizeSearchPMSSOutputFile.Location = New System.Drawing.Point(16, 32)
        Me.SSizeSearchPMSSOutputFile.Name = "SSizeSearchPMSSOutputFile"
        Me.SSizeSearchPMSSOutputFile.Size = New System.Drawing.Size(504, 32)
        Me.SSizeSearchPMSSOutputFile.TabIndex = 3
        Me.SSizeSearchPMSSOutputFile.TabStop = True
        Me.SSizeSearchPMSSOutputFile.Text = "PkgName Output File"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(472, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "PkgName output file was saved to file"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Ok.Location = New System.Drawing.Point(40, 440)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(144, 56)
        Me.Ok.TabIndex = 7
        Me.Ok.Text = "Exit"
        '
        'panelErrorMsg
        '
        Me.panelErrorMsg.BackColor = System.Drawing.Color.OldLace
        Me.panelErrorMsg.Controls.Add(Me.ErrorMsg)
        Me.panelErrorMsg.Location = New System.Drawing.Point(336, 16)
        Me.panelErrorMsg.Name = "panelErrorMsg"
        Me.panelErrorMsg.Size = New System.Drawing.Size(536, 128)
        Me.panelErrorMsg.TabIndex = 9
        Me.panelErrorMsg.Visible = False
        '
        'ErrorMsg
        '
        Me.ErrorMsg.ForeColor = System.Drawing.Color.Navy
        Me.ErrorMsg.Location = New System.Drawing.Point(16, 24)
        Me.ErrorMsg.Name = "ErrorMsg"
        Me.ErrorMsg.Size = New System.Drawing.Size(504, 56)
        Me.ErrorMsg.TabIndex = 0
        Me.ErrorMsg.Text = "ErrorMsg"
        Me.ErrorMsg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelTrap060
        '
        Me.panelTrap060.BackColor = System.Drawing.Color.OldLace
        Me.panelTrap060.Controls.Add(Me.PictureBox1)
        Me.panelTrap060.Controls.Add(Me.Label7)
        Me.panelTrap060.Controls.Add(Me.lblThisPkg)
        Me.panelTrap060.Controls.Add(Me.Label8)
        Me.panelTrap060.Controls.Add(Me.Label9)
        Me.panelTrap060.Location = New System.Drawing.Point(216, 416)
        Me.panelTrap060.Name = "panelTrap060"
        Me.panelTrap060.Size = New System.Drawing.Size(616, 162)
        Me.panelTrap060.TabIndex = 18
        Me.panelTrap060.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(456, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(152, 136)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(32, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(416, 16)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "please reinstall WinBUGS in a directory where you have write permission."
        '
        'lblThisPkg
        '
        Me.lblThisPkg.Location = New System.Drawing.Point(32, 88)
        Me.lblThisPkg.Name = "lblThisPkg"
        Me.lblThisPkg.Size = New System.Drawing.Size(416, 16)
        Me.lblThisPkg.TabIndex = 11
        Me.lblThisPkg.Text = "this.package.name"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Impact", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(32, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(416, 32)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Trap 060 WinBUGS error message"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(32, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(416, 16)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "To avoid this Trap #060 message the next time you run"
        '
        'ViewOutputFiles
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(888, 541)
        Me.Controls.Add(Me.panelPosteriorApproxValidation)
        Me.Controls.Add(Me.panelSSizeSearch)
        Me.Controls.Add(Me.panelErrorMsg)
        Me.Controls.Add(Me.panelMySSizes)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.panelTrap060)
        Me.Name = "ViewOutputFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SampleSizeRegression Output Files"
        Me.panelPosteriorApproxValidation.ResumeLayout(False)
        Me.panelMySSizes.ResumeLayout(False)
        Me.panelSSizeSearch.ResumeLayout(False)
        Me.panelErrorMsg.ResumeLayout(False)
        Me.panelTrap060.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
