<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class nvalues
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(nvalues))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Ok = New System.Windows.Forms.Button()
        Me.nboxlbl = New System.Windows.Forms.Label()
        Me.nbox = New System.Windows.Forms.ComboBox()
        Me.acceptnewnvalue = New System.Windows.Forms.Button()
        Me.ndrop = New System.Windows.Forms.Button()
        Me.nvalues2drop = New System.Windows.Forms.ListBox()
        Me.drop = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.reachedmaxnn = New System.Windows.Forms.Label()
        Me.nlist = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.ViewInstructions = New System.Windows.Forms.MenuItem()
        Me.OptSSizeNote = New System.Windows.Forms.Label()
        Me.noteButton = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ViewNote = New System.Windows.Forms.Button()
        Me.panelNote = New System.Windows.Forms.Panel()
        Me.panelSeq = New System.Windows.Forms.Panel()
        Me.lnkClearAllEntries = New System.Windows.Forms.LinkLabel()
        Me.lblMaxLen = New System.Windows.Forms.Label()
        Me.cbEquallySpaced = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tbLen = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tbBy = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tbTo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tbFrom = New System.Windows.Forms.TextBox()
        Me.lnk2PanelSeq = New System.Windows.Forms.LinkLabel()
        Me.btnOKSeq = New System.Windows.Forms.Button()
        Me.drop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panelNote.SuspendLayout()
        Me.panelSeq.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.OldLace
        Me.Label1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Series of sample sizes for which outcome is to be estimated:"
        '
        'Ok
        '
        Me.Ok.BackColor = System.Drawing.Color.Navy
        Me.Ok.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ok.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Ok.Location = New System.Drawing.Point(368, 408)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(176, 64)
        Me.Ok.TabIndex = 3
        Me.Ok.Text = "Next >>"
        '
        'nboxlbl
        '
        Me.nboxlbl.BackColor = System.Drawing.Color.OldLace
        Me.nboxlbl.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nboxlbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nboxlbl.Location = New System.Drawing.Point(152, 152)
        Me.nboxlbl.Name = "nboxlbl"
        Me.nboxlbl.Size = New System.Drawing.Size(136, 16)
        Me.nboxlbl.TabIndex = 4
        Me.nboxlbl.Text = "Add a sample size:"
        Me.nboxlbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nbox
        '
        Me.nbox.Location = New System.Drawing.Point(200, 176)
        Me.nbox.Name = "nbox"
        Me.nbox.Size = New System.Drawing.Size(88, 27)
        Me.nbox.TabIndex = 5
        '
        'acceptnewnvalue
        '
        Me.acceptnewnvalue.BackColor = System.Drawing.Color.Sienna
        Me.acceptnewnvalue.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.acceptnewnvalue.ForeColor = System.Drawing.Color.White
        Me.acceptnewnvalue.Location = New System.Drawing.Point(144, 216)
        Me.acceptnewnvalue.Name = "acceptnewnvalue"
        Me.acceptnewnvalue.Size = New System.Drawing.Size(144, 56)
        Me.acceptnewnvalue.TabIndex = 6
        Me.acceptnewnvalue.Text = "Click this button to register new sample sizes entered above"
        Me.acceptnewnvalue.Visible = False
        '
        'ndrop
        '
        Me.ndrop.BackColor = System.Drawing.Color.Sienna
        Me.ndrop.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ndrop.ForeColor = System.Drawing.Color.White
        Me.ndrop.Location = New System.Drawing.Point(16, 200)
        Me.ndrop.Name = "ndrop"
        Me.ndrop.Size = New System.Drawing.Size(120, 40)
        Me.ndrop.TabIndex = 10
        Me.ndrop.Text = "Drop sample size >>"
        Me.ndrop.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nvalues2drop
        '
        Me.nvalues2drop.ItemHeight = 19
        Me.nvalues2drop.Location = New System.Drawing.Point(16, 88)
        Me.nvalues2drop.Name = "nvalues2drop"
        Me.nvalues2drop.Size = New System.Drawing.Size(120, 99)
        Me.nvalues2drop.TabIndex = 11
        '
        'drop
        '
        Me.drop.BackColor = System.Drawing.Color.OldLace
        Me.drop.Controls.Add(Me.nvalues2drop)
        Me.drop.Controls.Add(Me.ndrop)
        Me.drop.Controls.Add(Me.Label3)
        Me.drop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.drop.Location = New System.Drawing.Point(304, 40)
        Me.drop.Name = "drop"
        Me.drop.Size = New System.Drawing.Size(152, 256)
        Me.drop.TabIndex = 12
        Me.drop.TabStop = False
        Me.drop.Text = "Drop list"
        Me.drop.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.OldLace
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 56)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Select sample sizes to be dropped from list"
        '
        'reachedmaxnn
        '
        Me.reachedmaxnn.BackColor = System.Drawing.Color.Firebrick
        Me.reachedmaxnn.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reachedmaxnn.Location = New System.Drawing.Point(24, 152)
        Me.reachedmaxnn.Name = "reachedmaxnn"
        Me.reachedmaxnn.Size = New System.Drawing.Size(272, 128)
        Me.reachedmaxnn.TabIndex = 13
        Me.reachedmaxnn.Text = "You have reached the maximum number of sample sizes allowed; you will have to drop" & _
            " one if you wish to enter a value not included in the list above."
        Me.reachedmaxnn.Visible = False
        '
        'nlist
        '
        Me.nlist.BackColor = System.Drawing.Color.OldLace
        Me.nlist.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nlist.ForeColor = System.Drawing.Color.Navy
        Me.nlist.Location = New System.Drawing.Point(40, 72)
        Me.nlist.Name = "nlist"
        Me.nlist.Size = New System.Drawing.Size(256, 72)
        Me.nlist.TabIndex = 14
        Me.nlist.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'OptSSizeNote
        '
        Me.OptSSizeNote.ForeColor = System.Drawing.Color.DarkBlue
        Me.OptSSizeNote.Location = New System.Drawing.Point(48, 88)
        Me.OptSSizeNote.Name = "OptSSizeNote"
        Me.OptSSizeNote.Size = New System.Drawing.Size(376, 144)
        Me.OptSSizeNote.TabIndex = 2
        Me.OptSSizeNote.Text = "OptSSizeNote"
        '
        'noteButton
        '
        Me.noteButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.noteButton.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noteButton.ForeColor = System.Drawing.Color.DarkBlue
        Me.noteButton.Location = New System.Drawing.Point(176, 256)
        Me.noteButton.Name = "noteButton"
        Me.noteButton.Size = New System.Drawing.Size(248, 23)
        Me.noteButton.TabIndex = 1
        Me.noteButton.Text = "Close note [add sample sizes]"
        Me.noteButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Blackadder ITC", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(32, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 40)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Note"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.OldLace
        Me.Panel1.Controls.Add(Me.reachedmaxnn)
        Me.Panel1.Controls.Add(Me.nlist)
        Me.Panel1.Controls.Add(Me.drop)
        Me.Panel1.Controls.Add(Me.ViewNote)
        Me.Panel1.Controls.Add(Me.acceptnewnvalue)
        Me.Panel1.Controls.Add(Me.nbox)
        Me.Panel1.Controls.Add(Me.nboxlbl)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(72, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(472, 320)
        Me.Panel1.TabIndex = 16
        '
        'ViewNote
        '
        Me.ViewNote.BackColor = System.Drawing.Color.OldLace
        Me.ViewNote.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ViewNote.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ViewNote.ForeColor = System.Drawing.Color.DarkBlue
        Me.ViewNote.Location = New System.Drawing.Point(384, 0)
        Me.ViewNote.Name = "ViewNote"
        Me.ViewNote.Size = New System.Drawing.Size(88, 24)
        Me.ViewNote.TabIndex = 2
        Me.ViewNote.Text = "View note"
        Me.ViewNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ViewNote.Visible = False
        '
        'panelNote
        '
        Me.panelNote.BackColor = System.Drawing.Color.OldLace
        Me.panelNote.Controls.Add(Me.Label2)
        Me.panelNote.Controls.Add(Me.noteButton)
        Me.panelNote.Controls.Add(Me.OptSSizeNote)
        Me.panelNote.Location = New System.Drawing.Point(136, 56)
        Me.panelNote.Name = "panelNote"
        Me.panelNote.Size = New System.Drawing.Size(472, 320)
        Me.panelNote.TabIndex = 17
        '
        'panelSeq
        '
        Me.panelSeq.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.panelSeq.Controls.Add(Me.lnkClearAllEntries)
        Me.panelSeq.Controls.Add(Me.lblMaxLen)
        Me.panelSeq.Controls.Add(Me.cbEquallySpaced)
        Me.panelSeq.Controls.Add(Me.Label4)
        Me.panelSeq.Controls.Add(Me.tbLen)
        Me.panelSeq.Controls.Add(Me.Label5)
        Me.panelSeq.Controls.Add(Me.tbBy)
        Me.panelSeq.Controls.Add(Me.Label6)
        Me.panelSeq.Controls.Add(Me.tbTo)
        Me.panelSeq.Controls.Add(Me.Label7)
        Me.panelSeq.Controls.Add(Me.tbFrom)
        Me.panelSeq.Controls.Add(Me.lnk2PanelSeq)
        Me.panelSeq.Controls.Add(Me.btnOKSeq)
        Me.panelSeq.Location = New System.Drawing.Point(72, 184)
        Me.panelSeq.Name = "panelSeq"
        Me.panelSeq.Size = New System.Drawing.Size(296, 192)
        Me.panelSeq.TabIndex = 18
        '
        'lnkClearAllEntries
        '
        Me.lnkClearAllEntries.LinkColor = System.Drawing.Color.SaddleBrown
        Me.lnkClearAllEntries.Location = New System.Drawing.Point(0, 152)
        Me.lnkClearAllEntries.Name = "lnkClearAllEntries"
        Me.lnkClearAllEntries.Size = New System.Drawing.Size(144, 16)
        Me.lnkClearAllEntries.TabIndex = 17
        Me.lnkClearAllEntries.TabStop = True
        Me.lnkClearAllEntries.Text = "Clear above entries"
        Me.lnkClearAllEntries.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxLen
        '
        Me.lblMaxLen.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxLen.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lblMaxLen.Location = New System.Drawing.Point(172, 104)
        Me.lblMaxLen.Name = "lblMaxLen"
        Me.lblMaxLen.Size = New System.Drawing.Size(72, 23)
        Me.lblMaxLen.TabIndex = 27
        Me.lblMaxLen.Text = "Max: 30"
        Me.lblMaxLen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbEquallySpaced
        '
        Me.cbEquallySpaced.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbEquallySpaced.ForeColor = System.Drawing.Color.SaddleBrown
        Me.cbEquallySpaced.Location = New System.Drawing.Point(80, 128)
        Me.cbEquallySpaced.Name = "cbEquallySpaced"
        Me.cbEquallySpaced.Size = New System.Drawing.Size(188, 32)
        Me.cbEquallySpaced.TabIndex = 26
        Me.cbEquallySpaced.Text = "equally-spaced on log-scale"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label4.Location = New System.Drawing.Point(4, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 23)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Length:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbLen
        '
        Me.tbLen.Location = New System.Drawing.Point(60, 104)
        Me.tbLen.Name = "tbLen"
        Me.tbLen.TabIndex = 24
        Me.tbLen.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label5.Location = New System.Drawing.Point(4, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 23)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "By:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBy
        '
        Me.tbBy.Location = New System.Drawing.Point(60, 72)
        Me.tbBy.Name = "tbBy"
        Me.tbBy.TabIndex = 22
        Me.tbBy.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label6.Location = New System.Drawing.Point(4, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 23)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "To:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbTo
        '
        Me.tbTo.Location = New System.Drawing.Point(60, 40)
        Me.tbTo.Name = "tbTo"
        Me.tbTo.TabIndex = 20
        Me.tbTo.Text = ""
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label7.Location = New System.Drawing.Point(4, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 23)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "From:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbFrom
        '
        Me.tbFrom.Location = New System.Drawing.Point(60, 8)
        Me.tbFrom.Name = "tbFrom"
        Me.tbFrom.TabIndex = 18
        Me.tbFrom.Text = ""
        '
        'lnk2PanelSeq
        '
        Me.lnk2PanelSeq.LinkColor = System.Drawing.Color.SaddleBrown
        Me.lnk2PanelSeq.Location = New System.Drawing.Point(104, 168)
        Me.lnk2PanelSeq.Name = "lnk2PanelSeq"
        Me.lnk2PanelSeq.Size = New System.Drawing.Size(192, 24)
        Me.lnk2PanelSeq.TabIndex = 0
        Me.lnk2PanelSeq.TabStop = True
        Me.lnk2PanelSeq.Text = "Add Sample Sizes Sequence"
        Me.lnk2PanelSeq.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnOKSeq
        '
        Me.btnOKSeq.BackColor = System.Drawing.Color.Sienna
        Me.btnOKSeq.Enabled = False
        Me.btnOKSeq.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOKSeq.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.btnOKSeq.Location = New System.Drawing.Point(208, 8)
        Me.btnOKSeq.Name = "btnOKSeq"
        Me.btnOKSeq.Size = New System.Drawing.Size(72, 64)
        Me.btnOKSeq.TabIndex = 16
        Me.btnOKSeq.Text = "Ok>>"
        '
        'nvalues
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 20)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(624, 521)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.panelSeq)
        Me.Controls.Add(Me.panelNote)
        Me.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Menu = Me.MainMenu1
        Me.Name = "nvalues"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "List of sample sizes"
        Me.drop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.panelNote.ResumeLayout(False)
        Me.panelSeq.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents nbox As System.Windows.Forms.ComboBox
    Friend WithEvents acceptnewnvalue As System.Windows.Forms.Button
    Friend WithEvents ndrop As System.Windows.Forms.Button
    Friend WithEvents nvalues2drop As System.Windows.Forms.ListBox
    Friend WithEvents nboxlbl As System.Windows.Forms.Label
    Friend WithEvents drop As System.Windows.Forms.GroupBox
    Friend WithEvents reachedmaxnn As System.Windows.Forms.Label
    Friend WithEvents nlist As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewInstructions As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents noteButton As System.Windows.Forms.Button
    Friend WithEvents OptSSizeNote As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ViewNote As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents panelSeq As System.Windows.Forms.Panel
    Friend WithEvents lblMaxLen As System.Windows.Forms.Label
    Friend WithEvents cbEquallySpaced As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbLen As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbBy As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbTo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbFrom As System.Windows.Forms.TextBox
    Friend WithEvents lnkClearAllEntries As System.Windows.Forms.LinkLabel
    Friend WithEvents btnOKSeq As System.Windows.Forms.Button
    Friend WithEvents lnk2PanelSeq As System.Windows.Forms.LinkLabel
    Friend WithEvents panelNote As System.Windows.Forms.Panel
End Class
