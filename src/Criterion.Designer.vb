Partial Class Criterion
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

    Friend WithEvents Compute As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblgamma1 As System.Windows.Forms.Label
    Friend WithEvents lblgamma20 As System.Windows.Forms.Label
    Friend WithEvents lblcovg2 As System.Windows.Forms.Label
    Friend WithEvents lblgamma21 As System.Windows.Forms.Label
    Friend WithEvents lbllen1 As System.Windows.Forms.Label
    Friend WithEvents lblcovg1 As System.Windows.Forms.Label
    Friend WithEvents MWOC As System.Windows.Forms.RadioButton
    Friend WithEvents ACC As System.Windows.Forms.RadioButton
    Friend WithEvents ALC As System.Windows.Forms.RadioButton
    Friend WithEvents hpdgamma As System.Windows.Forms.TextBox
    Friend WithEvents hpdcovg As System.Windows.Forms.TextBox
    Friend WithEvents hpdlen As System.Windows.Forms.TextBox
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MainMenu2 As System.Windows.Forms.MainMenu
    Friend WithEvents grpbxCriterion As System.Windows.Forms.GroupBox
    Friend WithEvents lblMWOC As System.Windows.Forms.Label
    Friend WithEvents lblACC As System.Windows.Forms.Label
    Friend WithEvents lblALC As System.Windows.Forms.Label
    Friend WithEvents grpbxTargets As System.Windows.Forms.GroupBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents lbllen01 As System.Windows.Forms.Label
    Friend WithEvents lbllen00 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents MCC As System.Windows.Forms.RadioButton
    Friend WithEvents MLC As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMBLALC As System.Windows.Forms.Label
    Friend WithEvents MBL As System.Windows.Forms.CheckBox
    Friend WithEvents lblMBLACC As System.Windows.Forms.Label
    Friend WithEvents lblMBLMLC As System.Windows.Forms.Label
    Friend WithEvents lblMBLMCC As System.Windows.Forms.Label
    Friend WithEvents lblMBLMWOC As System.Windows.Forms.Label
    Friend WithEvents cbMonitoredParm As System.Windows.Forms.ComboBox
    Friend WithEvents cbMonitorLinearCombination As System.Windows.Forms.CheckBox
    Friend WithEvents panelLinearCombination As System.Windows.Forms.Panel
    Friend WithEvents lblLinearCombinationTerm0 As System.Windows.Forms.Label
    Friend WithEvents lbVarsList As System.Windows.Forms.ListBox
    Friend WithEvents lblLinearCombinationTerm As System.Windows.Forms.Label
    Friend WithEvents tbLinearCombinationWt As System.Windows.Forms.TextBox
    Friend WithEvents lblThetaExpression As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Criterion))
        Me.grpbxCriterion = New System.Windows.Forms.GroupBox()
        Me.MBL = New System.Windows.Forms.CheckBox()
        Me.lblMBLALC = New System.Windows.Forms.Label()
        Me.lblMBLACC = New System.Windows.Forms.Label()
        Me.lblMBLMLC = New System.Windows.Forms.Label()
        Me.lblMBLMCC = New System.Windows.Forms.Label()
        Me.lblMBLMWOC = New System.Windows.Forms.Label()
        Me.lblALC = New System.Windows.Forms.Label()
        Me.lblACC = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MWOC = New System.Windows.Forms.RadioButton()
        Me.lblMWOC = New System.Windows.Forms.Label()
        Me.MCC = New System.Windows.Forms.RadioButton()
        Me.MLC = New System.Windows.Forms.RadioButton()
        Me.ACC = New System.Windows.Forms.RadioButton()
        Me.ALC = New System.Windows.Forms.RadioButton()
        Me.grpbxTargets = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblgamma21 = New System.Windows.Forms.Label()
        Me.lblcovg1 = New System.Windows.Forms.Label()
        Me.lbllen1 = New System.Windows.Forms.Label()
        Me.hpdgamma = New System.Windows.Forms.TextBox()
        Me.lbllen00 = New System.Windows.Forms.Label()
        Me.lblgamma20 = New System.Windows.Forms.Label()
        Me.lblgamma1 = New System.Windows.Forms.Label()
        Me.lblcovg2 = New System.Windows.Forms.Label()
        Me.hpdcovg = New System.Windows.Forms.TextBox()
        Me.hpdlen = New System.Windows.Forms.TextBox()
        Me.lbllen01 = New System.Windows.Forms.Label()
        Me.Compute = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.ViewInstructions = New System.Windows.Forms.MenuItem()
        Me.MainMenu2 = New System.Windows.Forms.MainMenu()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.panelLinearCombination = New System.Windows.Forms.Panel()
        Me.lblLinearCombinationTerm0 = New System.Windows.Forms.Label()
        Me.lbVarsList = New System.Windows.Forms.ListBox()
        Me.cbMonitorLinearCombination = New System.Windows.Forms.CheckBox()
        Me.cbMonitoredParm = New System.Windows.Forms.ComboBox()
        Me.lblLinearCombinationTerm = New System.Windows.Forms.Label()
        Me.tbLinearCombinationWt = New System.Windows.Forms.TextBox()
        Me.lblThetaExpression = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grpbxCriterion.SuspendLayout()
        Me.grpbxTargets.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.panelLinearCombination.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpbxCriterion
        '
        Me.grpbxCriterion.BackColor = System.Drawing.Color.OldLace
        Me.grpbxCriterion.Controls.Add(Me.MBL)
        Me.grpbxCriterion.Controls.Add(Me.lblMBLALC)
        Me.grpbxCriterion.Controls.Add(Me.lblMBLACC)
        Me.grpbxCriterion.Controls.Add(Me.lblMBLMLC)
        Me.grpbxCriterion.Controls.Add(Me.lblMBLMCC)
        Me.grpbxCriterion.Controls.Add(Me.lblMBLMWOC)
        Me.grpbxCriterion.Controls.Add(Me.lblALC)
        Me.grpbxCriterion.Controls.Add(Me.lblACC)
        Me.grpbxCriterion.Controls.Add(Me.Label4)
        Me.grpbxCriterion.Controls.Add(Me.Label3)
        Me.grpbxCriterion.Controls.Add(Me.MWOC)
        Me.grpbxCriterion.Controls.Add(Me.lblMWOC)
        Me.grpbxCriterion.Controls.Add(Me.MCC)
        Me.grpbxCriterion.Controls.Add(Me.MLC)
        Me.grpbxCriterion.Controls.Add(Me.ACC)
        Me.grpbxCriterion.Controls.Add(Me.ALC)
        Me.grpbxCriterion.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbxCriterion.Location = New System.Drawing.Point(24, 24)
        Me.grpbxCriterion.Name = "grpbxCriterion"
        Me.grpbxCriterion.Size = New System.Drawing.Size(440, 184)
        Me.grpbxCriterion.TabIndex = 1
        Me.grpbxCriterion.TabStop = False
        Me.grpbxCriterion.Text = "Criterion"
        '
        'MBL
        '
        Me.MBL.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MBL.Location = New System.Drawing.Point(24, 160)
        Me.MBL.Name = "MBL"
        Me.MBL.Size = New System.Drawing.Size(280, 16)
        Me.MBL.TabIndex = 25
        Me.MBL.Text = "Use Mixed Bayesian/Likelihood approach"
        '
        'lblMBLALC
        '
        Me.lblMBLALC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMBLALC.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMBLALC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMBLALC.Location = New System.Drawing.Point(24, 32)
        Me.lblMBLALC.Name = "lblMBLALC"
        Me.lblMBLALC.Size = New System.Drawing.Size(40, 16)
        Me.lblMBLALC.TabIndex = 20
        Me.lblMBLALC.Text = "MBL"
        Me.lblMBLALC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMBLALC.Visible = False
        '
        'lblMBLACC
        '
        Me.lblMBLACC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMBLACC.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMBLACC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMBLACC.Location = New System.Drawing.Point(24, 56)
        Me.lblMBLACC.Name = "lblMBLACC"
        Me.lblMBLACC.Size = New System.Drawing.Size(40, 16)
        Me.lblMBLACC.TabIndex = 21
        Me.lblMBLACC.Text = "MBL"
        Me.lblMBLACC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMBLACC.Visible = False
        '
        'lblMBLMLC
        '
        Me.lblMBLMLC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMBLMLC.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMBLMLC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMBLMLC.Location = New System.Drawing.Point(24, 80)
        Me.lblMBLMLC.Name = "lblMBLMLC"
        Me.lblMBLMLC.Size = New System.Drawing.Size(40, 16)
        Me.lblMBLMLC.TabIndex = 23
        Me.lblMBLMLC.Text = "MBL"
        Me.lblMBLMLC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMBLMLC.Visible = False
        '
        'lblMBLMCC
        '
        Me.lblMBLMCC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMBLMCC.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMBLMCC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMBLMCC.Location = New System.Drawing.Point(24, 106)
        Me.lblMBLMCC.Name = "lblMBLMCC"
        Me.lblMBLMCC.Size = New System.Drawing.Size(40, 16)
        Me.lblMBLMCC.TabIndex = 24
        Me.lblMBLMCC.Text = "MBL"
        Me.lblMBLMCC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMBLMCC.Visible = False
        '
        'lblMBLMWOC
        '
        Me.lblMBLMWOC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMBLMWOC.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblMBLMWOC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMBLMWOC.Location = New System.Drawing.Point(24, 132)
        Me.lblMBLMWOC.Name = "lblMBLMWOC"
        Me.lblMBLMWOC.Size = New System.Drawing.Size(40, 16)
        Me.lblMBLMWOC.TabIndex = 22
        Me.lblMBLMWOC.Text = "MBL"
        Me.lblMBLMWOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMBLMWOC.Visible = False
        '
        'lblALC
        '
        Me.lblALC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblALC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblALC.Location = New System.Drawing.Point(64, 32)
        Me.lblALC.Name = "lblALC"
        Me.lblALC.Size = New System.Drawing.Size(40, 16)
        Me.lblALC.TabIndex = 3
        Me.lblALC.Text = "ALC"
        Me.lblALC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblACC
        '
        Me.lblACC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblACC.Location = New System.Drawing.Point(64, 56)
        Me.lblACC.Name = "lblACC"
        Me.lblACC.Size = New System.Drawing.Size(40, 16)
        Me.lblACC.TabIndex = 4
        Me.lblACC.Text = "ACC"
        Me.lblACC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label4.Location = New System.Drawing.Point(64, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 16)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "MLC"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label3.Location = New System.Drawing.Point(64, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "MCC"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MWOC
        '
        Me.MWOC.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MWOC.Location = New System.Drawing.Point(112, 128)
        Me.MWOC.Name = "MWOC"
        Me.MWOC.Size = New System.Drawing.Size(256, 24)
        Me.MWOC.TabIndex = 3
        Me.MWOC.Text = "Modified worst outcome criterion"
        '
        'lblMWOC
        '
        Me.lblMWOC.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMWOC.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblMWOC.Location = New System.Drawing.Point(64, 132)
        Me.lblMWOC.Name = "lblMWOC"
        Me.lblMWOC.Size = New System.Drawing.Size(56, 16)
        Me.lblMWOC.TabIndex = 5
        Me.lblMWOC.Text = "MWOC"
        Me.lblMWOC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MCC
        '
        Me.MCC.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MCC.ForeColor = System.Drawing.Color.Black
        Me.MCC.Location = New System.Drawing.Point(112, 104)
        Me.MCC.Name = "MCC"
        Me.MCC.Size = New System.Drawing.Size(224, 24)
        Me.MCC.TabIndex = 17
        Me.MCC.Text = "Median coverage criterion"
        '
        'MLC
        '
        Me.MLC.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MLC.Location = New System.Drawing.Point(112, 80)
        Me.MLC.Name = "MLC"
        Me.MLC.Size = New System.Drawing.Size(216, 24)
        Me.MLC.TabIndex = 16
        Me.MLC.Text = "Median  length criterion"
        '
        'ACC
        '
        Me.ACC.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ACC.ForeColor = System.Drawing.Color.Black
        Me.ACC.Location = New System.Drawing.Point(112, 56)
        Me.ACC.Name = "ACC"
        Me.ACC.Size = New System.Drawing.Size(216, 24)
        Me.ACC.TabIndex = 2
        Me.ACC.Text = "Average coverage criterion"
        '
        'ALC
        '
        Me.ALC.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ALC.Location = New System.Drawing.Point(112, 32)
        Me.ALC.Name = "ALC"
        Me.ALC.Size = New System.Drawing.Size(216, 24)
        Me.ALC.TabIndex = 1
        Me.ALC.Text = "Average length criterion"
        '
        'grpbxTargets
        '
        Me.grpbxTargets.BackColor = System.Drawing.Color.OldLace
        Me.grpbxTargets.Controls.Add(Me.Label5)
        Me.grpbxTargets.Controls.Add(Me.lblgamma21)
        Me.grpbxTargets.Controls.Add(Me.lblcovg1)
        Me.grpbxTargets.Controls.Add(Me.lbllen1)
        Me.grpbxTargets.Controls.Add(Me.hpdgamma)
        Me.grpbxTargets.Controls.Add(Me.lbllen00)
        Me.grpbxTargets.Controls.Add(Me.lblgamma20)
        Me.grpbxTargets.Controls.Add(Me.lblgamma1)
        Me.grpbxTargets.Controls.Add(Me.lblcovg2)
        Me.grpbxTargets.Controls.Add(Me.hpdcovg)
        Me.grpbxTargets.Controls.Add(Me.hpdlen)
        Me.grpbxTargets.Controls.Add(Me.lbllen01)
        Me.grpbxTargets.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpbxTargets.ForeColor = System.Drawing.Color.Black
        Me.grpbxTargets.Location = New System.Drawing.Point(488, 24)
        Me.grpbxTargets.Name = "grpbxTargets"
        Me.grpbxTargets.Size = New System.Drawing.Size(176, 400)
        Me.grpbxTargets.TabIndex = 2
        Me.grpbxTargets.TabStop = False
        Me.grpbxTargets.Text = "Targets"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 24)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "length"
        '
        'lblgamma21
        '
        Me.lblgamma21.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.lblgamma21.ForeColor = System.Drawing.Color.Indigo
        Me.lblgamma21.Location = New System.Drawing.Point(96, 208)
        Me.lblgamma21.Name = "lblgamma21"
        Me.lblgamma21.Size = New System.Drawing.Size(56, 24)
        Me.lblgamma21.TabIndex = 5
        Me.lblgamma21.Text = "1-g"
        Me.lblgamma21.Visible = False
        '
        'lblcovg1
        '
        Me.lblcovg1.Location = New System.Drawing.Point(24, 120)
        Me.lblcovg1.Name = "lblcovg1"
        Me.lblcovg1.Size = New System.Drawing.Size(128, 24)
        Me.lblcovg1.TabIndex = 9
        Me.lblcovg1.Text = "HPD"
        '
        'lbllen1
        '
        Me.lbllen1.Location = New System.Drawing.Point(24, 48)
        Me.lbllen1.Name = "lbllen1"
        Me.lbllen1.Size = New System.Drawing.Size(128, 24)
        Me.lbllen1.TabIndex = 8
        Me.lbllen1.Text = "HPD"
        '
        'hpdgamma
        '
        Me.hpdgamma.Location = New System.Drawing.Point(24, 232)
        Me.hpdgamma.Name = "hpdgamma"
        Me.hpdgamma.Size = New System.Drawing.Size(128, 27)
        Me.hpdgamma.TabIndex = 3
        Me.hpdgamma.Text = ""
        Me.hpdgamma.Visible = False
        '
        'lbllen00
        '
        Me.lbllen00.ForeColor = System.Drawing.Color.Indigo
        Me.lbllen00.Location = New System.Drawing.Point(8, 24)
        Me.lbllen00.Name = "lbllen00"
        Me.lbllen00.Size = New System.Drawing.Size(48, 16)
        Me.lbllen00.TabIndex = 10
        Me.lbllen00.Text = "95"
        Me.lbllen00.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbllen00.Visible = False
        '
        'lblgamma20
        '
        Me.lblgamma20.Location = New System.Drawing.Point(24, 208)
        Me.lblgamma20.Name = "lblgamma20"
        Me.lblgamma20.Size = New System.Drawing.Size(80, 24)
        Me.lblgamma20.TabIndex = 7
        Me.lblgamma20.Text = "coverage"
        Me.lblgamma20.Visible = False
        '
        'lblgamma1
        '
        Me.lblgamma1.Location = New System.Drawing.Point(24, 184)
        Me.lblgamma1.Name = "lblgamma1"
        Me.lblgamma1.Size = New System.Drawing.Size(72, 16)
        Me.lblgamma1.TabIndex = 6
        Me.lblgamma1.Text = "MWOC"
        Me.lblgamma1.Visible = False
        '
        'lblcovg2
        '
        Me.lblcovg2.Location = New System.Drawing.Point(24, 136)
        Me.lblcovg2.Name = "lblcovg2"
        Me.lblcovg2.Size = New System.Drawing.Size(72, 24)
        Me.lblcovg2.TabIndex = 4
        Me.lblcovg2.Text = "coverage"
        '
        'hpdcovg
        '
        Me.hpdcovg.Location = New System.Drawing.Point(24, 160)
        Me.hpdcovg.Name = "hpdcovg"
        Me.hpdcovg.Size = New System.Drawing.Size(128, 27)
        Me.hpdcovg.TabIndex = 2
        Me.hpdcovg.Text = ""
        '
        'hpdlen
        '
        Me.hpdlen.Location = New System.Drawing.Point(24, 88)
        Me.hpdlen.Name = "hpdlen"
        Me.hpdlen.Size = New System.Drawing.Size(128, 27)
        Me.hpdlen.TabIndex = 1
        Me.hpdlen.Text = ""
        '
        'lbllen01
        '
        Me.lbllen01.Location = New System.Drawing.Point(64, 8)
        Me.lbllen01.Name = "lbllen01"
        Me.lbllen01.Size = New System.Drawing.Size(96, 40)
        Me.lbllen01.TabIndex = 11
        Me.lbllen01.Text = "th percentile for"
        Me.lbllen01.Visible = False
        '
        'Compute
        '
        Me.Compute.BackColor = System.Drawing.Color.Navy
        Me.Compute.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Compute.ForeColor = System.Drawing.Color.Snow
        Me.Compute.Location = New System.Drawing.Point(24, 464)
        Me.Compute.Name = "Compute"
        Me.Compute.Size = New System.Drawing.Size(176, 56)
        Me.Compute.TabIndex = 3
        Me.Compute.Text = "Next >>"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3})
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 0
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewInstructions})
        Me.MenuItem3.Text = "Help"
        '
        'ViewInstructions
        '
        Me.ViewInstructions.Index = 0
        Me.ViewInstructions.Text = "View instructions (.pdf)"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.OldLace
        Me.GroupBox1.Controls.Add(Me.panelLinearCombination)
        Me.GroupBox1.Controls.Add(Me.cbMonitorLinearCombination)
        Me.GroupBox1.Controls.Add(Me.cbMonitoredParm)
        Me.GroupBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(24, 232)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(440, 192)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Monitored parameter"
        '
        'panelLinearCombination
        '
        Me.panelLinearCombination.Controls.Add(Me.Label2)
        Me.panelLinearCombination.Controls.Add(Me.lblThetaExpression)
        Me.panelLinearCombination.Controls.Add(Me.tbLinearCombinationWt)
        Me.panelLinearCombination.Controls.Add(Me.lblLinearCombinationTerm)
        Me.panelLinearCombination.Controls.Add(Me.lblLinearCombinationTerm0)
        Me.panelLinearCombination.Controls.Add(Me.lbVarsList)
        Me.panelLinearCombination.Location = New System.Drawing.Point(8, 24)
        Me.panelLinearCombination.Name = "panelLinearCombination"
        Me.panelLinearCombination.Size = New System.Drawing.Size(424, 136)
        Me.panelLinearCombination.TabIndex = 2
        Me.panelLinearCombination.Visible = False
        '
        'lblLinearCombinationTerm0
        '
        Me.lblLinearCombinationTerm0.Location = New System.Drawing.Point(8, 8)
        Me.lblLinearCombinationTerm0.Name = "lblLinearCombinationTerm0"
        Me.lblLinearCombinationTerm0.Size = New System.Drawing.Size(120, 40)
        Me.lblLinearCombinationTerm0.TabIndex = 71
        Me.lblLinearCombinationTerm0.Text = "Regression term weight for"
        '
        'lbVarsList
        '
        Me.lbVarsList.ItemHeight = 19
        Me.lbVarsList.Location = New System.Drawing.Point(208, 8)
        Me.lbVarsList.Name = "lbVarsList"
        Me.lbVarsList.Size = New System.Drawing.Size(208, 80)
        Me.lbVarsList.TabIndex = 70
        '
        'cbMonitorLinearCombination
        '
        Me.cbMonitorLinearCombination.Location = New System.Drawing.Point(8, 160)
        Me.cbMonitorLinearCombination.Name = "cbMonitorLinearCombination"
        Me.cbMonitorLinearCombination.Size = New System.Drawing.Size(424, 40)
        Me.cbMonitorLinearCombination.TabIndex = 1
        Me.cbMonitorLinearCombination.Text = "infer on a linear combination of regression parameters"
        '
        'cbMonitoredParm
        '
        Me.cbMonitoredParm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMonitoredParm.Location = New System.Drawing.Point(72, 40)
        Me.cbMonitoredParm.Name = "cbMonitoredParm"
        Me.cbMonitoredParm.Size = New System.Drawing.Size(304, 27)
        Me.cbMonitoredParm.TabIndex = 0
        '
        'lblLinearCombinationTerm
        '
        Me.lblLinearCombinationTerm.Location = New System.Drawing.Point(8, 48)
        Me.lblLinearCombinationTerm.Name = "lblLinearCombinationTerm"
        Me.lblLinearCombinationTerm.Size = New System.Drawing.Size(192, 40)
        Me.lblLinearCombinationTerm.TabIndex = 72
        Me.lblLinearCombinationTerm.Text = "b(xvar)"
        '
        'tbLinearCombinationWt
        '
        Me.tbLinearCombinationWt.Location = New System.Drawing.Point(128, 16)
        Me.tbLinearCombinationWt.Name = "tbLinearCombinationWt"
        Me.tbLinearCombinationWt.Size = New System.Drawing.Size(72, 27)
        Me.tbLinearCombinationWt.TabIndex = 73
        Me.tbLinearCombinationWt.Text = ""
        '
        'lblThetaExpression
        '
        Me.lblThetaExpression.Location = New System.Drawing.Point(32, 96)
        Me.lblThetaExpression.Name = "lblThetaExpression"
        Me.lblThetaExpression.Size = New System.Drawing.Size(384, 32)
        Me.lblThetaExpression.TabIndex = 74
        Me.lblThetaExpression.Text = "parameter of interest (linear combination of b()'s)"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 32)
        Me.Label2.TabIndex = 75
        Me.Label2.Text = "q ="
        '
        'Criterion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 20)
        Me.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(696, 585)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpbxCriterion)
        Me.Controls.Add(Me.Compute)
        Me.Controls.Add(Me.grpbxTargets)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Menu = Me.MainMenu1
        Me.Name = "Criterion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Criterion"
        Me.grpbxCriterion.ResumeLayout(False)
        Me.grpbxTargets.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.panelLinearCombination.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
