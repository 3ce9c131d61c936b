<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XVarnames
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

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgXVarnames As System.Windows.Forms.DataGrid
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblPreviousDistrns As System.Windows.Forms.Label
    Friend WithEvents panel As System.Windows.Forms.Panel
    Friend WithEvents lbPreviousXVarnames As System.Windows.Forms.ListBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(XVarnames))
        Me.panel = New System.Windows.Forms.Panel
        Me.lbPreviousXVarnames = New System.Windows.Forms.ListBox
        Me.lblPreviousDistrns = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.dgXVarnames = New System.Windows.Forms.DataGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.panel.SuspendLayout()
        CType(Me.dgXVarnames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panel
        '
        Me.panel.BackColor = System.Drawing.Color.OldLace
        Me.panel.Controls.Add(Me.lbPreviousXVarnames)
        Me.panel.Controls.Add(Me.lblPreviousDistrns)
        Me.panel.Controls.Add(Me.btnOk)
        Me.panel.Controls.Add(Me.dgXVarnames)
        Me.panel.Controls.Add(Me.Label1)
        Me.panel.Location = New System.Drawing.Point(56, 40)
        Me.panel.Name = "panel"
        Me.panel.Size = New System.Drawing.Size(328, 376)
        Me.panel.TabIndex = 0
        '
        'lbPreviousXVarnames
        '
        Me.lbPreviousXVarnames.Location = New System.Drawing.Point(336, 64)
        Me.lbPreviousXVarnames.Name = "lbPreviousXVarnames"
        Me.lbPreviousXVarnames.Size = New System.Drawing.Size(384, 134)
        Me.lbPreviousXVarnames.TabIndex = 58
        Me.lbPreviousXVarnames.TabStop = False
        '
        'lblPreviousDistrns
        '
        Me.lblPreviousDistrns.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviousDistrns.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblPreviousDistrns.Location = New System.Drawing.Point(336, 40)
        Me.lblPreviousDistrns.Name = "lblPreviousDistrns"
        Me.lblPreviousDistrns.Size = New System.Drawing.Size(216, 23)
        Me.lblPreviousDistrns.TabIndex = 57
        Me.lblPreviousDistrns.Text = "Previous variable names used:"
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Navy
        Me.btnOk.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnOk.Location = New System.Drawing.Point(176, 296)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(112, 40)
        Me.btnOk.TabIndex = 56
        Me.btnOk.Text = "Ok>>"
        '
        'dgXVarnames
        '
        Me.dgXVarnames.AllowSorting = False
        Me.dgXVarnames.DataMember = ""
        Me.dgXVarnames.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgXVarnames.Location = New System.Drawing.Point(48, 64)
        Me.dgXVarnames.Name = "dgXVarnames"
        Me.dgXVarnames.Size = New System.Drawing.Size(240, 208)
        Me.dgXVarnames.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkGreen
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(296, 40)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Please fill in alternative variable names or labels (optional)"
        '
        'XVarnames
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(448, 485)
        Me.Controls.Add(Me.panel)
        Me.Name = "XVarnames"
        Me.Text = "Variable names"
        Me.panel.ResumeLayout(False)
        CType(Me.dgXVarnames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
