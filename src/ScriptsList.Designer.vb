Partial Class ScriptsList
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
    Friend WithEvents ScriptsListBox As System.Windows.Forms.ListBox
    Friend WithEvents SelectAll As System.Windows.Forms.Button
    Friend WithEvents Delete As System.Windows.Forms.Button
    Friend WithEvents Run As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents View As System.Windows.Forms.Button
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents DeleteAfterSubmission As System.Windows.Forms.CheckBox
    Friend WithEvents Sort As System.Windows.Forms.Button
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mscripts As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents LargerView As System.Windows.Forms.Label
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents panelScriptsFilter As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnScriptsFilter As System.Windows.Forms.Button
    Friend WithEvents String2Match As System.Windows.Forms.TextBox
    Friend WithEvents cbWithout As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ScriptsList))
        Me.ScriptsListBox = New System.Windows.Forms.ListBox
        Me.SelectAll = New System.Windows.Forms.Button
        Me.Delete = New System.Windows.Forms.Button
        Me.Run = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.View = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.DeleteAfterSubmission = New System.Windows.Forms.CheckBox
        Me.Sort = New System.Windows.Forms.Button
        Me.mscripts = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.panel = New System.Windows.Forms.Panel
        Me.LargerView = New System.Windows.Forms.Label
        Me.panelScriptsFilter = New System.Windows.Forms.Panel
        Me.String2Match = New System.Windows.Forms.TextBox
        Me.btnScriptsFilter = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbWithout = New System.Windows.Forms.CheckBox
        Me.panel.SuspendLayout()
        Me.panelScriptsFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'ScriptsListBox
        '
        Me.ScriptsListBox.Location = New System.Drawing.Point(56, 104)
        Me.ScriptsListBox.Name = "ScriptsListBox"
        Me.ScriptsListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ScriptsListBox.Size = New System.Drawing.Size(160, 277)
        Me.ScriptsListBox.TabIndex = 0
        '
        'SelectAll
        '
        Me.SelectAll.BackColor = System.Drawing.Color.Navy
        Me.SelectAll.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectAll.ForeColor = System.Drawing.Color.White
        Me.SelectAll.Location = New System.Drawing.Point(56, 384)
        Me.SelectAll.Name = "SelectAll"
        Me.SelectAll.Size = New System.Drawing.Size(160, 24)
        Me.SelectAll.TabIndex = 1
        Me.SelectAll.Text = "Select all"
        '
        'Delete
        '
        Me.Delete.BackColor = System.Drawing.Color.DarkBlue
        Me.Delete.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Delete.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Delete.Location = New System.Drawing.Point(232, 344)
        Me.Delete.Name = "Delete"
        Me.Delete.Size = New System.Drawing.Size(96, 32)
        Me.Delete.TabIndex = 2
        Me.Delete.Text = "Delete >>"
        '
        'Run
        '
        Me.Run.BackColor = System.Drawing.Color.DarkBlue
        Me.Run.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Run.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Run.Location = New System.Drawing.Point(232, 96)
        Me.Run.Name = "Run"
        Me.Run.Size = New System.Drawing.Size(96, 32)
        Me.Run.TabIndex = 3
        Me.Run.Text = "Run >>"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 48)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Please pick from the list below a series of scripts to run or delete"
        '
        'View
        '
        Me.View.BackColor = System.Drawing.Color.DarkBlue
        Me.View.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.View.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.View.Location = New System.Drawing.Point(232, 304)
        Me.View.Name = "View"
        Me.View.Size = New System.Drawing.Size(96, 32)
        Me.View.TabIndex = 5
        Me.View.Text = "View >>"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem1, Me.MenuItem5})
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem3, Me.MenuItem4})
        Me.MenuItem2.Text = "Sort"
        '
        'MenuItem3
        '
        Me.MenuItem3.Checked = True
        Me.MenuItem3.Index = 0
        Me.MenuItem3.Text = "by date of entry"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "in alphabetical order"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 1
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewInstructions})
        Me.MenuItem1.Text = "Help"
        '
        'ViewInstructions
        '
        Me.ViewInstructions.Index = 0
        Me.ViewInstructions.Text = "View instructions (.pdf)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 2
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem6})
        Me.MenuItem5.Text = "Select scripts"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 0
        Me.MenuItem6.Text = "On string match.."
        '
        'DeleteAfterSubmission
        '
        Me.DeleteAfterSubmission.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.DeleteAfterSubmission.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DeleteAfterSubmission.Location = New System.Drawing.Point(232, 128)
        Me.DeleteAfterSubmission.Name = "DeleteAfterSubmission"
        Me.DeleteAfterSubmission.Size = New System.Drawing.Size(96, 48)
        Me.DeleteAfterSubmission.TabIndex = 6
        Me.DeleteAfterSubmission.Text = "Delete script(s) after completion"
        Me.DeleteAfterSubmission.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'Sort
        '
        Me.Sort.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.Sort.Font = New System.Drawing.Font("Wingdings", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Sort.Location = New System.Drawing.Point(24, 96)
        Me.Sort.Name = "Sort"
        Me.Sort.Size = New System.Drawing.Size(24, 280)
        Me.Sort.TabIndex = 7
        Me.Sort.Text = "ô"
        '
        'mscripts
        '
        Me.mscripts.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mscripts.Location = New System.Drawing.Point(104, 80)
        Me.mscripts.Name = "mscripts"
        Me.mscripts.Size = New System.Drawing.Size(104, 16)
        Me.mscripts.TabIndex = 8
        Me.mscripts.Text = "#scripts"
        Me.mscripts.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'panel
        '
        Me.panel.BackColor = System.Drawing.Color.OldLace
        Me.panel.Controls.Add(Me.LargerView)
        Me.panel.Controls.Add(Me.Sort)
        Me.panel.Controls.Add(Me.Run)
        Me.panel.Controls.Add(Me.ScriptsListBox)
        Me.panel.Controls.Add(Me.DeleteAfterSubmission)
        Me.panel.Controls.Add(Me.Label1)
        Me.panel.Controls.Add(Me.SelectAll)
        Me.panel.Controls.Add(Me.View)
        Me.panel.Controls.Add(Me.Delete)
        Me.panel.Controls.Add(Me.mscripts)
        Me.panel.ForeColor = System.Drawing.Color.Navy
        Me.panel.Location = New System.Drawing.Point(40, 32)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(352, 440)
        Me.panel.TabIndex = 9
        '
        'LargerView
        '
        Me.LargerView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LargerView.Location = New System.Drawing.Point(256, 416)
        Me.LargerView.Name = "LargerView"
        Me.LargerView.Size = New System.Drawing.Size(80, 16)
        Me.LargerView.TabIndex = 9
        Me.LargerView.Text = "Larger View"
        Me.LargerView.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'panelScriptsFilter
        '
        Me.panelScriptsFilter.BackColor = System.Drawing.Color.OldLace
        Me.panelScriptsFilter.Controls.Add(Me.String2Match)
        Me.panelScriptsFilter.Controls.Add(Me.btnScriptsFilter)
        Me.panelScriptsFilter.Controls.Add(Me.Label2)
        Me.panelScriptsFilter.Controls.Add(Me.cbWithout)
        Me.panelScriptsFilter.Location = New System.Drawing.Point(40, 488)
        Me.panelScriptsFilter.Name = "panelScriptsFilter"
        Me.panelScriptsFilter.Size = New System.Drawing.Size(352, 56)
        Me.panelScriptsFilter.TabIndex = 10
        Me.panelScriptsFilter.Visible = False
        '
        'String2Match
        '
        Me.String2Match.Location = New System.Drawing.Point(16, 24)
        Me.String2Match.Name = "String2Match"
        Me.String2Match.Size = New System.Drawing.Size(216, 20)
        Me.String2Match.TabIndex = 7
        Me.String2Match.Text = ""
        '
        'btnScriptsFilter
        '
        Me.btnScriptsFilter.BackColor = System.Drawing.Color.DarkBlue
        Me.btnScriptsFilter.Enabled = False
        Me.btnScriptsFilter.Font = New System.Drawing.Font("Calibri", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScriptsFilter.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnScriptsFilter.Location = New System.Drawing.Point(248, 24)
        Me.btnScriptsFilter.Name = "btnScriptsFilter"
        Me.btnScriptsFilter.Size = New System.Drawing.Size(96, 24)
        Me.btnScriptsFilter.TabIndex = 6
        Me.btnScriptsFilter.Text = "Select >>"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 20)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Select scripts matching string"
        '
        'cbWithout
        '
        Me.cbWithout.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbWithout.Location = New System.Drawing.Point(208, 0)
        Me.cbWithout.Name = "cbWithout"
        Me.cbWithout.Size = New System.Drawing.Size(72, 24)
        Me.cbWithout.TabIndex = 8
        Me.cbWithout.Text = "or not matching"
        Me.cbWithout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ScriptsList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(432, 569)
        Me.Controls.Add(Me.panelScriptsFilter)
        Me.Controls.Add(Me.panel)
        Me.Menu = Me.MainMenu1
        Me.Name = "ScriptsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Scripts List"
        Me.panel.ResumeLayout(False)
        Me.panelScriptsFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
