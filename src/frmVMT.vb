''' <summary>
''' Lets the user open a text file into a rich text box, edit it and write it back as plain text,
''' with the window title showing the current path. OpenFile1.FileName holds the state that all of
''' the handlers share: Load and the Open menu set it, the Save menu overwrites it with the path
''' chosen there, and Deactivate writes the box's text to whatever path it holds.
''' </summary>
Public Class frmVMT

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The open dialog appears as soon as the form loads; if it is cancelled, the editor starts
    ''' empty and the title gets no path.
    ''' </summary>
    Private Sub frmVMT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If OpenFile1.ShowDialog() = DialogResult.OK Then
            ' Both branches load and retitle the same way, so the extension test does not change
            ' the outcome, and the file is read as plain text rather than RTF.
            If Strings.Right(OpenFile1.FileName, 4) = ".VMT" Then
                txtVMTFile.LoadFile(OpenFile1.FileName, RichTextBoxStreamType.PlainText)
                Me.Text = "VMT File Editor (" & OpenFile1.FileName & ")"
            Else
                txtVMTFile.LoadFile(OpenFile1.FileName, RichTextBoxStreamType.PlainText)
                Me.Text = "VMT File Editor (" & OpenFile1.FileName & ")"
            End If
        End If
    End Sub

    Private Sub frmVMT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged

    End Sub

    Private Sub txtVMTFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtVMTFile.TextChanged

    End Sub

    Private Sub frmVMT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus

    End Sub

    Private Sub frmVMT_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Nothing compares equal to an empty string, so this skips only when no file was opened.
        ' It writes to the file last opened, or last chosen under Save.
        If OpenFile1.FileName <> Nothing Then
            txtVMTFile.SaveFile(OpenFile1.FileName, RichTextBoxStreamType.PlainText)
        End If
    End Sub

    ''' <summary>
    ''' This repeats the Load handler's steps, and LoadFile replaces the box's current text with the
    ''' new file.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If OpenFile1.ShowDialog() = DialogResult.OK Then
            If Strings.Right(OpenFile1.FileName, 4) = ".VMT" Then
                txtVMTFile.LoadFile(OpenFile1.FileName, RichTextBoxStreamType.PlainText)
                Me.Text = "VMT File Editor (" & OpenFile1.FileName & ")"
            Else
                txtVMTFile.LoadFile(OpenFile1.FileName, RichTextBoxStreamType.PlainText)
                Me.Text = "VMT File Editor (" & OpenFile1.FileName & ")"
            End If
        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If savefile1.ShowDialog() = DialogResult.OK Then
            If Strings.Right(savefile1.FileName, 4) = ".VMT" Then
                txtVMTFile.SaveFile(savefile1.FileName, RichTextBoxStreamType.PlainText)
                ' Copying the chosen path into OpenFile1 makes later Deactivate saves go to this
                ' new file instead of the one first opened.
                OpenFile1.FileName = savefile1.FileName
                Me.Text = "VMT File Editor (" & savefile1.FileName & ")"
            Else
                txtVMTFile.SaveFile(savefile1.FileName, RichTextBoxStreamType.PlainText)
                OpenFile1.FileName = savefile1.FileName
                Me.Text = "VMT File Editor (" & savefile1.FileName & ")"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form closes without asking whether to save.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Me.Close()
    End Sub
End Class
