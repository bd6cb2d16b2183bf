<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmQC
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
    Friend WithEvents OpenFile1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtQCFile As System.Windows.Forms.RichTextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents menu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OpenFile1 = New System.Windows.Forms.OpenFileDialog
        Me.txtQCFile = New System.Windows.Forms.RichTextBox
        Me.menu1 = New System.Windows.Forms.MainMenu
        Me.SuspendLayout()
        '
        'txtQCFile
        '
        Me.txtQCFile.Location = New System.Drawing.Point(8, 8)
        Me.txtQCFile.Name = "txtQCFile"
        Me.txtQCFile.Size = New System.Drawing.Size(640, 448)
        Me.txtQCFile.TabIndex = 0
        Me.txtQCFile.Text = "No QC File Loaded!"
        '
        'frmQC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(656, 461)
        Me.Controls.Add(Me.txtQCFile)
        Me.Menu = Me.menu1
        Me.Name = "frmQC"
        Me.Text = "QC Editor"
        Me.ResumeLayout(False)

    End Sub

End Class
