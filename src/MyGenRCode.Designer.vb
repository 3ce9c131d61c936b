<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyGenRCode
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MyPreviousRCodeListBox As System.Windows.Forms.ListBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblRCode As System.Windows.Forms.TextBox
    Friend WithEvents lblDoNotIncludeIntercept As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadRCode As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSaveRCode As System.Windows.Forms.MenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblPreviousRCode As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(MyGenRCode))
        Me.RCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblRCode = New System.Windows.Forms.TextBox
        Me.MyPreviousRCodeListBox = New System.Windows.Forms.ListBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblPreviousRCode = New System.Windows.Forms.Label
        Me.lblDoNotIncludeIntercept = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewInstructions = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuLoadRCode = New System.Windows.Forms.MenuItem
        Me.mnuSaveRCode = New System.Windows.Forms.MenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RCode
        '
        Me.RCode.AcceptsReturn = True
        Me.RCode.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RCode.Location = New System.Drawing.Point(64, 112)
        Me.RCode.Multiline = True
        Me.RCode.Name = "RCode"
        Me.RCode.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RCode.Size = New System.Drawing.Size(744, 288)
        Me.RCode.TabIndex = 0
        Me.RCode.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(64, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Enter your own data generating R code"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(64, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 48)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Remember that N is reserved for the predetermined sample size and can be used as" & _
            " such in your code"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Navy
        Me.Button1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Button1.Location = New System.Drawing.Point(624, 448)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 64)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Ok>>"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(64, 424)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(296, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Enter a label for R Code above"
        '
        'lblRCode
        '
        Me.lblRCode.Location = New System.Drawing.Point(64, 448)
        Me.lblRCode.Name = "lblRCode"
        Me.lblRCode.Size = New System.Drawing.Size(472, 20)
        Me.lblRCode.TabIndex = 2
        Me.lblRCode.Text = ""
        '
        'MyPreviousRCodeListBox
        '
        Me.MyPreviousRCodeListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MyPreviousRCodeListBox.ItemHeight = 15
        Me.MyPreviousRCodeListBox.Location = New System.Drawing.Point(64, 512)
        Me.MyPreviousRCodeListBox.Name = "MyPreviousRCodeListBox"
        Me.MyPreviousRCodeListBox.Size = New System.Drawing.Size(472, 94)
        Me.MyPreviousRCodeListBox.TabIndex = 6
        Me.MyPreviousRCodeListBox.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.lblPreviousRCode)
        Me.Panel1.Controls.Add(Me.lblRCode)
        Me.Panel1.Controls.Add(Me.MyPreviousRCodeListBox)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.RCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblDoNotIncludeIntercept)
        Me.Panel1.Location = New System.Drawing.Point(72, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(872, 680)
        Me.Panel1.TabIndex = 8
        '
        'lblPreviousRCode
        '
        Me.lblPreviousRCode.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreviousRCode.Location = New System.Drawing.Point(64, 488)
        Me.lblPreviousRCode.Name = "lblPreviousRCode"
        Me.lblPreviousRCode.Size = New System.Drawing.Size(376, 16)
        Me.lblPreviousRCode.TabIndex = 8
        Me.lblPreviousRCode.Text = "R Code used previously"
        '
        'lblDoNotIncludeIntercept
        '
        Me.lblDoNotIncludeIntercept.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDoNotIncludeIntercept.Location = New System.Drawing.Point(64, 400)
        Me.lblDoNotIncludeIntercept.Name = "lblDoNotIncludeIntercept"
        Me.lblDoNotIncludeIntercept.Size = New System.Drawing.Size(736, 23)
        Me.lblDoNotIncludeIntercept.TabIndex = 7
        Me.lblDoNotIncludeIntercept.Text = "Do NOT include the intercept in your design matrix (it will be added automaticall" & _
            "y by the program)"
        Me.lblDoNotIncludeIntercept.Visible = False
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2})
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
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuLoadRCode, Me.mnuSaveRCode})
        Me.MenuItem2.Text = "R Code"
        '
        'mnuLoadRCode
        '
        Me.mnuLoadRCode.Index = 0
        Me.mnuLoadRCode.Text = "Load from..."
        '
        'mnuSaveRCode
        '
        Me.mnuSaveRCode.Index = 1
        Me.mnuSaveRCode.Text = "Save as..."
        '
        'MyGenRCode
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1032, 838)
        Me.Controls.Add(Me.Panel1)
        Me.Menu = Me.MainMenu1
        Me.Name = "MyGenRCode"
        Me.Text = "Independent variables generating R code"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
