Partial Class frmMain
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdMDLCompile As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdModelSRCPath As System.Windows.Forms.Button
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtModelSRCPath As System.Windows.Forms.TextBox
    Friend WithEvents fileQCSMD As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu

    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents txtSourceSDK As System.Windows.Forms.TextBox
    Friend WithEvents cmdEditQC As System.Windows.Forms.Button
    Friend WithEvents txtMaterialSRCPath As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdMaterialSRCPath As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents fileTexture As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents checkVMT As System.Windows.Forms.CheckBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents btnQCWizard As System.Windows.Forms.Button
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txtBatch As System.Windows.Forms.RichTextBox
    Friend WithEvents lblCompile As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.txtModelSRCPath = New System.Windows.Forms.TextBox()
        Me.cmdMDLCompile = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fileQCSMD = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdModelSRCPath = New System.Windows.Forms.Button()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.txtSourceSDK = New System.Windows.Forms.TextBox()
        Me.cmdEditQC = New System.Windows.Forms.Button()
        Me.txtMaterialSRCPath = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdMaterialSRCPath = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.fileTexture = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.checkVMT = New System.Windows.Forms.CheckBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnQCWizard = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtOutput = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txtBatch = New System.Windows.Forms.RichTextBox()
        Me.lblCompile = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtModelSRCPath
        '
        Me.txtModelSRCPath.Location = New System.Drawing.Point(104, 8)
        Me.txtModelSRCPath.Name = "txtModelSRCPath"
        Me.txtModelSRCPath.Size = New System.Drawing.Size(376, 20)
        Me.txtModelSRCPath.TabIndex = 0
        Me.txtModelSRCPath.Text = ""
        '
        'cmdMDLCompile
        '
        Me.cmdMDLCompile.Location = New System.Drawing.Point(8, 192)
        Me.cmdMDLCompile.Name = "cmdMDLCompile"
        Me.cmdMDLCompile.Size = New System.Drawing.Size(88, 24)
        Me.cmdMDLCompile.TabIndex = 1
        Me.cmdMDLCompile.Text = "Compile MDL"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Path to Model"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'fileQCSMD
        '
        Me.fileQCSMD.Location = New System.Drawing.Point(96, 80)
        Me.fileQCSMD.Name = "fileQCSMD"
        Me.fileQCSMD.Pattern = "*.qc"
        Me.fileQCSMD.ScrollAlwaysVisible = True
        Me.fileQCSMD.Size = New System.Drawing.Size(416, 134)
        Me.fileQCSMD.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "QC Files :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdModelSRCPath
        '
        Me.cmdModelSRCPath.Location = New System.Drawing.Point(488, 8)
        Me.cmdModelSRCPath.Name = "cmdModelSRCPath"
        Me.cmdModelSRCPath.Size = New System.Drawing.Size(24, 16)
        Me.cmdModelSRCPath.TabIndex = 5
        Me.cmdModelSRCPath.Text = "..."
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem3, Me.MenuItem6, Me.MenuItem5})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2})
        Me.MenuItem1.Text = "&File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "E&xit"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem4, Me.MenuItem8})
        Me.MenuItem3.Text = "Paths"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 0
        Me.MenuItem4.Text = "SourceSDK Path"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.Text = "Mod Base Directory"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 2
        Me.MenuItem6.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem9})
        Me.MenuItem6.Text = "Tools"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 0
        Me.MenuItem9.Text = "QC Generator(coming soon)"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 3
        Me.MenuItem5.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem7})
        Me.MenuItem5.Text = "Other"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 0
        Me.MenuItem7.Text = "About"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(624, 184)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(56, 20)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.Text = "TextBox1"
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(704, 184)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(56, 20)
        Me.TextBox2.TabIndex = 10
        Me.TextBox2.Text = "TextBox2"
        Me.TextBox2.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(776, 184)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(56, 20)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Text = "TextBox3"
        Me.TextBox3.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(616, 216)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(440, 20)
        Me.TextBox4.TabIndex = 12
        Me.TextBox4.Text = "TextBox4"
        Me.TextBox4.Visible = False
        '
        'txtSourceSDK
        '
        Me.txtSourceSDK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtSourceSDK.Location = New System.Drawing.Point(0, 485)
        Me.txtSourceSDK.Name = "txtSourceSDK"
        Me.txtSourceSDK.ReadOnly = True
        Me.txtSourceSDK.Size = New System.Drawing.Size(520, 20)
        Me.txtSourceSDK.TabIndex = 13
        Me.txtSourceSDK.Text = "Please set SourceSDK Path in Tool Paths Menu."
        '
        'cmdEditQC
        '
        Me.cmdEditQC.Location = New System.Drawing.Point(8, 144)
        Me.cmdEditQC.Name = "cmdEditQC"
        Me.cmdEditQC.Size = New System.Drawing.Size(88, 24)
        Me.cmdEditQC.TabIndex = 14
        Me.cmdEditQC.Text = "Edit QC File"
        '
        'txtMaterialSRCPath
        '
        Me.txtMaterialSRCPath.Location = New System.Drawing.Point(104, 40)
        Me.txtMaterialSRCPath.Name = "txtMaterialSRCPath"
        Me.txtMaterialSRCPath.Size = New System.Drawing.Size(376, 20)
        Me.txtMaterialSRCPath.TabIndex = 15
        Me.txtMaterialSRCPath.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Path to Material :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'cmdMaterialSRCPath
        '
        Me.cmdMaterialSRCPath.Location = New System.Drawing.Point(488, 40)
        Me.cmdMaterialSRCPath.Name = "cmdMaterialSRCPath"
        Me.cmdMaterialSRCPath.Size = New System.Drawing.Size(24, 16)
        Me.cmdMaterialSRCPath.TabIndex = 17
        Me.cmdMaterialSRCPath.Text = "..."
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(8, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(504, 8)
        Me.Panel1.TabIndex = 18
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Location = New System.Drawing.Point(8, 224)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(504, 8)
        Me.Panel2.TabIndex = 19
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkGray
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(-1, -1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(496, 8)
        Me.Panel3.TabIndex = 20
        '
        'fileTexture
        '
        Me.fileTexture.Location = New System.Drawing.Point(104, 240)
        Me.fileTexture.Name = "fileTexture"
        Me.fileTexture.Pattern = "*.tga"
        Me.fileTexture.ScrollAlwaysVisible = True
        Me.fileTexture.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.fileTexture.Size = New System.Drawing.Size(408, 134)
        Me.fileTexture.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 280)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Textures:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Location = New System.Drawing.Point(8, 336)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 32)
        Me.Button1.TabIndex = 22
        Me.Button1.Text = "Compile Texture"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 240)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 24)
        Me.Button2.TabIndex = 23
        Me.Button2.Text = "VMT Editor"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkGray
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(8, 384)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(504, 8)
        Me.Panel4.TabIndex = 25
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DarkGray
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(8, 272)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(96, 8)
        Me.Panel5.TabIndex = 26
        '
        'checkVMT
        '
        Me.checkVMT.Location = New System.Drawing.Point(8, 304)
        Me.checkVMT.Name = "checkVMT"
        Me.checkVMT.Size = New System.Drawing.Size(104, 32)
        Me.checkVMT.TabIndex = 27
        Me.checkVMT.Text = "AutoGenerate Basic VMT File"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.DarkGray
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Location = New System.Drawing.Point(8, 176)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(88, 8)
        Me.Panel6.TabIndex = 28
        '
        'btnQCWizard
        '
        Me.btnQCWizard.Location = New System.Drawing.Point(8, 96)
        Me.btnQCWizard.Name = "btnQCWizard"
        Me.btnQCWizard.Size = New System.Drawing.Size(88, 24)
        Me.btnQCWizard.TabIndex = 29
        Me.btnQCWizard.Text = "QC Generator"
        Me.btnQCWizard.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'txtOutput
        '
        Me.txtOutput.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOutput.Location = New System.Drawing.Point(8, 400)
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ReadOnly = True
        Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOutput.Size = New System.Drawing.Size(504, 80)
        Me.txtOutput.TabIndex = 30
        Me.txtOutput.Text = "Output:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(54, 280)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 18)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Refresh"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(44, 120)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(52, 18)
        Me.Button4.TabIndex = 32
        Me.Button4.Text = "Refresh"
        '
        'txtBatch
        '
        Me.txtBatch.Location = New System.Drawing.Point(2000, 2000)
        Me.txtBatch.Name = "txtBatch"
        Me.txtBatch.Size = New System.Drawing.Size(1, 1)
        Me.txtBatch.TabIndex = 34
        Me.txtBatch.Text = ""
        Me.txtBatch.WordWrap = False
        '
        'lblCompile
        '
        Me.lblCompile.AutoSize = True
        Me.lblCompile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompile.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompile.Location = New System.Drawing.Point(160, 280)
        Me.lblCompile.Name = "lblCompile"
        Me.lblCompile.Size = New System.Drawing.Size(293, 61)
        Me.lblCompile.TabIndex = 35
        Me.lblCompile.Text = "Compiling ..."
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 505)
        Me.Controls.Add(Me.fileTexture)
        Me.Controls.Add(Me.txtBatch)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.txtOutput)
        Me.Controls.Add(Me.btnQCWizard)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdMaterialSRCPath)
        Me.Controls.Add(Me.txtMaterialSRCPath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdEditQC)
        Me.Controls.Add(Me.txtSourceSDK)
        Me.Controls.Add(Me.cmdModelSRCPath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fileQCSMD)
        Me.Controls.Add(Me.txtModelSRCPath)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdMDLCompile)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.checkVMT)
        Me.Controls.Add(Me.lblCompile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "Valve SDK Tools GUI"
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
