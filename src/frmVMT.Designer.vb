Partial Public Class frmVMT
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

    Friend WithEvents OpenFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtVMTFile As System.Windows.Forms.RichTextBox
    Friend WithEvents savefile1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents menuVMT As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.OpenFile1 = New System.Windows.Forms.OpenFileDialog
        Me.txtVMTFile = New System.Windows.Forms.RichTextBox
        Me.savefile1 = New System.Windows.Forms.SaveFileDialog
        Me.menuVMT = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.SuspendLayout()
        '
        'OpenFile1
        '
        Me.OpenFile1.Filter = "VMT Files|*.vmt"
        '
        'txtVMTFile
        '
        Me.txtVMTFile.Location = New System.Drawing.Point(8, 0)
        Me.txtVMTFile.Name = "txtVMTFile"
        Me.txtVMTFile.Size = New System.Drawing.Size(640, 456)
        Me.txtVMTFile.TabIndex = 0
        Me.txtVMTFile.Text = "No VMT File Loaded!"
        '
        'savefile1
        '
        Me.savefile1.Filter = "VMT Files|*.vmt"
        '
        'menuVMT
        '
        Me.menuVMT.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem2, Me.MenuItem3, Me.MenuItem4})
        Me.MenuItem1.Text = "File"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 0
        Me.MenuItem2.Text = "Open"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "Save"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "Close"
        '
        'frmVMT
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 461)
        Me.Controls.Add(Me.txtVMTFile)
        Me.Menu = Me.menuVMT
        Me.Name = "frmVMT"
        Me.Text = "VMT Editor"
        Me.ResumeLayout(False)

    End Sub

End Class
