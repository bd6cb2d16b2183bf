' Lets the user keep four folder settings (model source, mod, material source and SDK root) and
' compile models and textures with the SDK tools. Each setting is stored in the registry under
' LocalMachine, in its own subkey named after its value. Load reads the settings at startup, and
' folder-browser handlers save them again. The path variables are shared by all handlers. Writing
' a source path into its text box fires that box's TextChanged handler, which points the matching
' file list at the folder; list selections then feed the model command line and the texture batch
' file.
Imports Microsoft.Win32

Public Class frmMain

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmMain)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Each setting is read from a subkey whose value has the same name. If the subkey is missing,
    ''' the variable's current value is passed back as the default and so stays unchanged. Setting
    ''' the text boxes here also fills the file lists through their TextChanged handlers. ModPath
    ''' has no text box here; Activated shows it instead.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim key As RegistryKey

        key = Registry.LocalMachine.OpenSubKey("SYSTEM\SDKGUI\ModelSRCPath")
        If Not key Is Nothing Then
            ModelSRCPath = key.GetValue("ModelSRCPath", ModelSRCPath)
            key.Close()
        End If
        txtModelSRCPath.Text = ModelSRCPath

        key = Registry.LocalMachine.OpenSubKey("SYSTEM\SDKGUI\ModPath")
        If Not key Is Nothing Then
            ModPath = key.GetValue("ModPath", ModPath)
            key.Close()
        End If

        key = Registry.LocalMachine.OpenSubKey("SYSTEM\SDKGUI\MaterialSRCPath")
        If Not key Is Nothing Then
            MaterialSRCPath = key.GetValue("MaterialSRCPath", MaterialSRCPath)
            key.Close()
        End If
        txtMaterialSRCPath.Text = MaterialSRCPath

        key = Registry.LocalMachine.OpenSubKey("SYSTEM\SDKGUI\SourceSDKPath")
        If Not key Is Nothing Then
            SourceSDKPath = key.GetValue("SourceSDKPath", SourceSDKPath)
            key.Close()
        End If
        txtSourceSDK.Text = "Source SDK Path: " + SourceSDKPath
    End Sub

    ''' <summary>
    ''' CreateSubKey opens the subkey or creates it, so the first save also works when Load found
    ''' nothing to read. Setting txtModelSRCPath.Text also re-points fileQCSMD.
    ''' </summary>
    Private Sub cmdModelSRCPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModelSRCPath.Click
        Dim key As RegistryKey
        FBD1.RootFolder = Environment.SpecialFolder.MyComputer

        If FBD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtModelSRCPath.Text = FBD1.SelectedPath
            ModelSRCPath = FBD1.SelectedPath

            TextBox1.Text = ModelSRCPath

            key = Registry.LocalMachine.CreateSubKey("SYSTEM\SDKGUI\ModelSRCPath")
            key.SetValue("ModelSRCPath", ModelSRCPath)
            key.Close()
        End If
    End Sub

    Private Sub cmdMaterialSRCPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMaterialSRCPath.Click
        Dim key As RegistryKey
        FBD1.RootFolder = Environment.SpecialFolder.MyComputer

        If FBD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtMaterialSRCPath.Text = FBD1.SelectedPath
            MaterialSRCPath = FBD1.SelectedPath

            TextBox1.Text = MaterialSRCPath

            key = Registry.LocalMachine.CreateSubKey("SYSTEM\SDKGUI\MaterialSRCPath")
            key.SetValue("MaterialSRCPath", MaterialSRCPath)
            key.Close()
        End If
    End Sub

    ''' <summary>
    ''' On Error Resume Next means that if the file list rejects the path, for example while a
    ''' folder name is half typed, the error is ignored and ModelSRCPath still takes the typed text.
    ''' </summary>
    Private Sub txtModelSRCPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtModelSRCPath.TextChanged
        On Error Resume Next
        ModelSRCPath = txtModelSRCPath.Text
        fileQCSMD.Path = txtModelSRCPath.Text
    End Sub

    ''' <summary>
    ''' End stops the whole process at once without closing the form normally.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        End
    End Sub

    Private Sub cmdModPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' QCFile is set by fileQCSMD_SelectedIndexChanged, and the guard keeps an empty QCFile out of
    ''' the command.
    ''' </summary>
    Private Sub cmdMDLCompile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMDLCompile.Click
        If fileQCSMD.SelectedItem = Nothing Then
            MsgBox("Please select a QC file(with corresponding model) to compile", MsgBoxStyle.Information, "Error")
        Else
            ' Every part is quoted so that paths with spaces work. For example, SDK C:\sdk, mod
            ' C:\mod, source C:\src and QC file a.qc give "C:\sdk\bin\studiomdl.exe" -game
            ' "C:\mod" "C:\src\a.qc".
            RunString = """" + SourceSDKPath + "\bin\studiomdl.exe"" -game """ + ModPath + """ """ + ModelSRCPath + "\" + QCFile + """"

            TextBox4.Text = RunString

            ' With Wait set to False, Shell returns at once, so the compiler runs in its own
            ' window and its output is not captured here.
            Shell(RunString, AppWinStyle.NormalNoFocus, False)

        End If
    End Sub

    Private Sub fileQCSMD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fileQCSMD.SelectedIndexChanged
        QCFile = fileQCSMD.SelectedItem
    End Sub

    ''' <summary>
    ''' The browser opens at the current SDK path. With On Error Resume Next, a failed registry
    ''' write is skipped but the variable and text box still change. The box then shows the bare
    ''' path, without the label prefix Load adds.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Dim key As RegistryKey
        On Error Resume Next
        FBD1.RootFolder = Environment.SpecialFolder.MyComputer
        FBD1.SelectedPath = SourceSDKPath

        If FBD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SourceSDKPath = FBD1.SelectedPath
            key = Registry.LocalMachine.CreateSubKey("SYSTEM\SDKGUI\SourceSDKPath")
            key.SetValue("SourceSDKPath", SourceSDKPath)
            key.Close()

            txtSourceSDK.Text = SourceSDKPath
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the form gains focus, for example when the user returns from a QC or VMT
    ''' window, so the three debug boxes show the current shared values.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TextBox1.Text = ModelSRCPath
        TextBox2.Text = ModPath
        TextBox3.Text = QCFile
    End Sub

    Private Sub cmdEditQC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditQC.Click
        If fileQCSMD.SelectedItem = Nothing Then
            MsgBox("Please select a QC file(with corresponding model) to compile", MsgBoxStyle.Information, "Error")
        Else
            ' A new QC window is created on every click and shown without blocking this form.
            Dim tmpfrmQC As New frmQC

            tmpfrmQC.Show()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtSourceSDK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSourceSDK.TextChanged

    End Sub

    ''' <summary>
    ''' Both variables get the same item. When several items are selected, SelectedItem gives only
    ''' one of them, so the batch compile below walks SelectedItems instead.
    ''' </summary>
    Private Sub fileTexture_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fileTexture.SelectedIndexChanged
        VMTFile = fileTexture.SelectedItem
        TexFile = fileTexture.SelectedItem
    End Sub

    ''' <summary>
    ''' Does for textures what txtModelSRCPath_TextChanged does for models, with the same handling
    ''' of bad paths.
    ''' </summary>
    Private Sub txtMaterialSRCPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaterialSRCPath.TextChanged
        On Error Resume Next
        MaterialSRCPath = txtMaterialSRCPath.Text
        fileTexture.Path = txtMaterialSRCPath.Text
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens a new VMT window on each click, without blocking this form.
        Dim tmpForm As New frmVMT

        tmpForm.Show()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' lblCompile is raised as a busy overlay, so both exits below must send it back.
        lblCompile.BringToFront()
        If fileTexture.SelectedItem = Nothing Then
            MsgBox("Please select a texture to compile", MsgBoxStyle.Information, "Error")
            lblCompile.SendToBack()
            Exit Sub
        Else
            ' The batch file is built up in txtBatch. It starts with echo off and cls, then gets
            ' one tool line plus an "echo ." line for each selected texture.
            txtBatch.Text = "echo off" + vbNewLine + _
                            "cls"
            For iLoop As Integer = 0 To fileTexture.SelectedItems.Count - 1
                VMTFile = fileTexture.SelectedItems.Item(iLoop)

                ' Checking checkVMT adds the vertexlitgeneric shader switch. For example, rock.tga
                ' under C:\mat with the box checked gives "C:\sdk\bin\vtex.exe" -nopause -mkdir
                ' -shader vertexlitgeneric "C:\mat\rock.tga".
                If checkVMT.Checked Then

                    RunString = "-nopause -mkdir -shader vertexlitgeneric """ + _
                                MaterialSRCPath + "\" + VMTFile + """"

                Else

                    RunString = "-nopause -mkdir """ + _
                                MaterialSRCPath + "\" + VMTFile + """"

                End If

                txtBatch.Text = txtBatch.Text + vbNewLine + _
                    """" + SourceSDKPath + "\bin\vtex.exe"" " + RunString + vbNewLine + "echo ."
                Application.DoEvents()

            Next
            ' Each run overwrites compile.bat in the user's temp folder, saved as plain text.
            txtBatch.SaveFile(IO.Path.GetTempPath() + "compile.bat", RichTextBoxStreamType.PlainText)
            Dim myProcess As System.Diagnostics.Process

            Try

                myProcess = New System.Diagnostics.Process()
                myProcess.StartInfo.FileName = IO.Path.GetTempPath() + "compile.bat"
                myProcess.StartInfo.CreateNoWindow = True
                myProcess.StartInfo.Arguments = vbNullString
                myProcess.StartInfo.RedirectStandardOutput = True
                ' Redirecting output requires UseShellExecute to be False; with CreateNoWindow the
                ' batch runs without a console window.
                myProcess.StartInfo.UseShellExecute = False
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                myProcess.Start()

                ' WaitForExit waits at most one second, but ReadToEnd then blocks until the batch
                ' closes its output. So the full log is appended even for longer compiles, and the
                ' UI is frozen until then.
                myProcess.WaitForExit(1000)

                txtOutput.Text = txtOutput.Text + vbNewLine + myProcess.StandardOutput.ReadToEnd()
                Application.DoEvents()

            Catch ex As Exception
                ' A failure to start, such as a missing batch file, is shown in the output box
                ' instead of being raised.
                txtOutput.Text = txtOutput.Text + vbNewLine + ex.Message

            Finally

                If Not myProcess Is Nothing Then

                    myProcess.Dispose()
                    myProcess = Nothing
                    Application.DoEvents()

                End If

            End Try
        End If
        Application.DoEvents()
        ' Moves the caret to the end and scrolls to it, so the newest output is visible.
        txtOutput.SelectionStart = txtOutput.Text.Length
        txtOutput.SelectionLength = 0
        txtOutput.ScrollToCaret()
        lblCompile.SendToBack()
    End Sub

    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        MsgBox("Programmed by: Sam Sample for" + vbNewLine + _
                "Example Mod Team: Sample Project, Half Life 2 Mod" + vbNewLine + _
                vbNewLine + "http://mod.example" + vbNewLine + "Version: " + Application.ProductVersion, MsgBoxStyle.Information, "About SDKGUI")
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub checkVMT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkVMT.CheckedChanged

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim key As RegistryKey

        FBD1.RootFolder = Environment.SpecialFolder.MyComputer

        If FBD1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ModPath = FBD1.SelectedPath
            TextBox2.Text = ModPath
            key = Registry.LocalMachine.CreateSubKey("SYSTEM\SDKGUI\ModPath")
            key.SetValue("ModPath", ModPath)
            key.Close()
        End If
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub btnQCWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnQCWizard.Click

    End Sub

    Private Sub Panel6_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel6.Paint

    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub Panel4_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel4.Paint

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Ticker counts 1 to 999 and wraps to 0 when it reaches 1000.
        Ticker += 1
        If Ticker = 1000 Then Ticker = 0
        Dim strTempString As String
        ' The loop is inclusive, so the label gets Ticker + 1 dots; for example, Ticker 3 shows
        ' "Compiling ....". strTempString starts as Nothing, which VB concatenates as an empty
        ' string.
        For Ticks As Integer = 0 To Ticker
            Application.DoEvents()
            strTempString = strTempString + "."
        Next
        lblCompile.Text = "Compiling " + strTempString
        Application.DoEvents()
    End Sub

    Private Sub txtOutput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOutput.TextChanged

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Lets the user refresh the QC list by hand after files change in the model folder.
        fileQCSMD.Refresh()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The same manual refresh, for the texture list.
        fileTexture.Refresh()
    End Sub

    Private Sub txtcompile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
