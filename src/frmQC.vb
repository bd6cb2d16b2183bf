''' <summary>
''' Shows the QC file from the model source folder as plain text in txtQCFile, and writes the box's
''' contents back to that file when the form is deactivated, so edits are kept without a separate
''' save step.
''' </summary>
Public Class frmQC

    Private Sub frmQC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtQCFile.LoadFile(Vars.ModelSRCPath & "/" & Vars.QCFile, RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub frmQC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged

    End Sub

    Private Sub txtQCFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtQCFile.TextChanged

    End Sub

    Private Sub frmQC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus

    End Sub

    Private Sub frmQC_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Runs on every deactivation and overwrites the file with whatever the box holds at that
        ' moment.
        txtQCFile.SaveFile(Vars.ModelSRCPath & "\" & Vars.QCFile, RichTextBoxStreamType.PlainText)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
