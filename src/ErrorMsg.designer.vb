<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorMsg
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ErrorMsg))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblFromScript = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MainOutputFile = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.logfile = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.lblFromScript)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.MainOutputFile)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.logfile)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(56, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 288)
        Me.Panel1.TabIndex = 0
        '
        'lblFromScript
        '
        Me.lblFromScript.Location = New System.Drawing.Point(32, 136)
        Me.lblFromScript.Name = "lblFromScript"
        Me.lblFromScript.Size = New System.Drawing.Size(456, 40)
        Me.lblFromScript.TabIndex = 14
        Me.lblFromScript.Text = "(launched from script XYZ)"
        Me.lblFromScript.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(464, 23)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Program crashed while running problem described in"
        '
        'MainOutputFile
        '
        Me.MainOutputFile.LinkColor = System.Drawing.Color.Navy
        Me.MainOutputFile.Location = New System.Drawing.Point(32, 96)
        Me.MainOutputFile.Name = "MainOutputFile"
        Me.MainOutputFile.Size = New System.Drawing.Size(456, 40)
        Me.MainOutputFile.TabIndex = 13
        Me.MainOutputFile.TabStop = True
        Me.MainOutputFile.Text = "MainOutputFile"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 23)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "For details, see log file"
        '
        'logfile
        '
        Me.logfile.LinkColor = System.Drawing.Color.Navy
        Me.logfile.Location = New System.Drawing.Point(32, 208)
        Me.logfile.Name = "logfile"
        Me.logfile.Size = New System.Drawing.Size(456, 64)
        Me.logfile.TabIndex = 11
        Me.logfile.TabStop = True
        Me.logfile.Text = "logfile"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Impact", 39.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(352, 64)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Error"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Ok.Location = New System.Drawing.Point(384, 368)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(184, 56)
        Me.Ok.TabIndex = 8
        Me.Ok.Text = "Exit"
        '
        'ErrorMsg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(624, 477)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ErrorMsg"
        Me.Text = "ErrorMsg"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents logfile As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainOutputFile As System.Windows.Forms.LinkLabel
    Friend WithEvents lblFromScript As System.Windows.Forms.Label
End Class
