' Drives frmMain as the program builds it: its controls, the shared Vars and the files it lists.
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own randomly named folder under the temp path, so tests that add
    ''' files cannot change what another test lists.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As New frmMain

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' Six files are written: two .qc, one .smd, two .tga and one .txt. Each holds a $modelname
        ' line naming itself, which is what the QC editor and compile tests read back.
        For Each name As String In {"crate.qc", "barrel.qc", "crate.smd", "wall.tga", "floor.tga", "notes.txt"}
            File.WriteAllText(Path.Combine(folder, name), "$modelname """ & name & """" & vbNewLine)
        Next
        ' Show raises the form's Load before any test touches its controls.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The recursive delete also removes files that tests add later, such as new.qc, wall.vmt
        ' and copy.vmt.
        Directory.Delete(folder, True)
    End Sub

    ''' <summary>
    ''' Items come back in list order, so Assert.Equal against this array also checks the sort
    ''' order.
    ''' </summary>
    Private Shared Function Listed(ByVal list As ListBox) As String()
        Return list.Items.Cast(Of String)().ToArray()
    End Function

    ' Runs action while a timer answers each dialog that it opens: name goes into the file name box, if
    ' one is given, and the button with the given text is pressed.
    Private Shared Sub Answering(ByVal button As String, ByVal name As String, ByVal action As Action)
        ' The timer ticks on the UI thread, and it keeps ticking inside a modal dialog's message
        ' loop. That is how it can answer a dialog that action opened and is blocked on.
        Dim answer As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler answer.Tick, Sub()
                                    ' ToArray takes a snapshot because pressing a button closes
                                    ' the dialog, which changes OpenForms. The Modal filter leaves
                                    ' the non-modal main form alone.
                                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToArray()
                                        ' The first drop-down combo box is taken as the file name
                                        ' box. First throws if the dialog has none.
                                        If name IsNot Nothing Then dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = name
                                        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
                                    Next
                                End Sub
        action()
        ' Disposing stops the timer, so no dialog opened later gets answered.
        answer.Dispose()
    End Sub

    <Fact>
    Public Sub TypedFoldersListTheirQCAndTgaFilesWhileAPartlyTypedPathIsIgnored()
        ' The first text names a folder that does not exist. The assertions show that the lists
        ' still end up filled from the full path typed next.
        form.txtModelSRCPath.Text = folder & "-partly"
        form.txtModelSRCPath.Text = folder
        form.txtMaterialSRCPath.Text = folder
        ' Only .qc files are listed here and only .tga files below, sorted so that barrel comes
        ' before crate and floor before wall.
        Assert.Equal({"barrel.qc", "crate.qc"}, Listed(form.fileQCSMD))
        Assert.Equal({"floor.tga", "wall.tga"}, Listed(form.fileTexture))
        Assert.Equal(folder, ModelSRCPath)
        Assert.Equal(folder, MaterialSRCPath)
    End Sub

    <Fact>
    Public Sub ChosenFolderIsStoredInItsKeyAndRestoredOnTheNextStart()
        ' The previous value is saved so it can be put back at the end. CreateSubKey makes sure
        ' the key exists before it is read.
        Dim before As Object = Registry.LocalMachine.CreateSubKey("SYSTEM\SDKGUI\ModelSRCPath").GetValue("ModelSRCPath")
        form.FBD1.SelectedPath = folder
        Answering("OK", Nothing, AddressOf form.cmdModelSRCPath.PerformClick)
        Dim stored As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\SDKGUI\ModelSRCPath", True)
        Assert.Equal(folder, stored.GetValue("ModelSRCPath"))
        ' Clearing the shared value forces the new form to take its path from the registry rather
        ' than from Vars.
        ModelSRCPath = Nothing
        Using restarted As New frmMain
            restarted.Show()
            Assert.Equal(folder, restarted.txtModelSRCPath.Text)
        End Using
        If before Is Nothing Then stored.DeleteValue("ModelSRCPath") Else stored.SetValue("ModelSRCPath", before)
    End Sub

    <Fact>
    Public Sub RefreshButtonsPickUpFilesAddedLater()
        form.txtModelSRCPath.Text = folder
        form.txtMaterialSRCPath.Text = folder
        ' These files appear only after the lists were filled, so only the two button presses can
        ' bring them in.
        File.WriteAllText(Path.Combine(folder, "new.qc"), "")
        File.WriteAllText(Path.Combine(folder, "new.tga"), "")
        form.Button4.PerformClick()
        form.Button3.PerformClick()
        Assert.Contains("new.qc", Listed(form.fileQCSMD))
        Assert.Contains("new.tga", Listed(form.fileTexture))
    End Sub

    <Fact>
    Public Sub SelectedQCFileOpensInTheQCEditor()
        form.txtModelSRCPath.Text = folder
        form.fileQCSMD.SelectedItem = "crate.qc"
        ' Selecting a file stores its bare name, not its full path, in the shared QCFile.
        Assert.Equal("crate.qc", QCFile)
        form.cmdEditQC.PerformClick()
        ' Single fails unless exactly one QC editor is open.
        Dim editor As frmQC = Application.OpenForms.OfType(Of frmQC)().Single()
        Assert.Equal("$modelname ""crate.qc""", editor.txtQCFile.Text.Trim())
        editor.Dispose()
    End Sub

    <Fact>
    Public Sub CompileMDLRunsStudiomdlOnTheSelectedQCFile()
        ' GetFullPath turns the relative path into an absolute one, so the expected command line
        ' below can be built from it.
        SourceSDKPath = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../sdk"))
        ModPath = folder
        form.txtModelSRCPath.Text = folder
        form.fileQCSMD.SelectedItem = "crate.qc"
        form.cmdMDLCompile.PerformClick()
        Threading.Thread.Sleep(2000) ' lets the stand-in read the QC file before the folder is deleted
        ' The command text is the quoted studiomdl path, then -game with ModPath, then the full QC
        ' path. ModPath and the model folder are the same here.
        Assert.Equal("""" & SourceSDKPath & "\bin\studiomdl.exe"" -game """ & folder & """ """ & folder & "\crate.qc""", form.TextBox4.Text)
    End Sub

    <Fact>
    Public Sub CompileTextureWritesOneVtexLinePerSelectedTexture()
        SourceSDKPath = "C:\sdk"
        ' Plain concatenation works because GetTempPath ends with a directory separator.
        Dim batch As String = Path.GetTempPath() + "compile.bat"
        form.txtMaterialSRCPath.Text = folder
        ' After sorting, indices 0 and 1 are floor.tga and wall.tga.
        form.fileTexture.SetSelected(0, True)
        form.fileTexture.SetSelected(1, True)
        form.Button1.PerformClick()
        Dim vtex As String = """C:\sdk\bin\vtex.exe"" -nopause -mkdir "
        ' The batch starts with "echo off" and "cls". Each selected texture then adds one vtex
        ' line followed by "echo .".
        Assert.Equal({"echo off", "cls", vtex & """" & folder & "\floor.tga""", "echo .", vtex & """" & folder & "\wall.tga""", "echo ."},
                     File.ReadAllLines(batch))
        form.checkVMT.Checked = True
        form.Button1.PerformClick()
        ' With checkVMT on, each vtex line gains "-shader vertexlitgeneric" before the quoted file
        ' path.
        Assert.Equal({vtex & "-shader vertexlitgeneric """ & folder & "\floor.tga""", vtex & "-shader vertexlitgeneric """ & folder & "\wall.tga"""},
                     File.ReadAllLines(batch).Where(Function(line) line.Contains("vtex")))
    End Sub

    <Fact>
    Public Sub CompileButtonsWithNothingSelectedOnlyAsk()
        Dim asked As New List(Of String)
        ' Every window other than the main form is closed as soon as it appears, and its title is
        ' recorded.
        Dim closer As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot form).ToArray()
                                        asked.Add(box.Text)
                                        box.Close()
                                    Next
                                End Sub
        form.txtModelSRCPath.Text = folder
        form.txtMaterialSRCPath.Text = folder
        form.cmdMDLCompile.PerformClick()
        form.Button1.PerformClick()
        closer.Dispose()
        Assert.Equal({"Error", "Error"}, asked)
        ' TextBox4 still holds its initial text, so no command line was shown, and the batch box
        ' stays empty.
        Assert.Equal("TextBox4", form.TextBox4.Text)
        Assert.Equal("", form.txtBatch.Text)
    End Sub

    <Fact>
    Public Sub VMTEditorWritesEditsBackToTheFileLastOpenedOrSaved()
        Dim wall As String = Path.Combine(folder, "wall.vmt"), copy As String = Path.Combine(folder, "copy.vmt")
        File.WriteAllText(wall, """VertexLitGeneric""")
        Using editor As New VMTEditor
            Answering("Open", wall, AddressOf editor.Show)
            Assert.Equal("""VertexLitGeneric""", editor.txtVMTFile.Text)
            editor.txtVMTFile.Text = "edited"
            ' Deactivation writes the edited text back to wall.vmt, the file last opened.
            editor.Deactivating()
            ' After Save writes to copy.vmt, that file becomes the one the next deactivation
            ' writes to, so wall.vmt keeps "edited".
            Answering("Save", copy, AddressOf editor.MenuItem3.PerformClick)
            editor.txtVMTFile.Text = "edited again"
            editor.Deactivating()
        End Using
        Assert.Equal("edited", File.ReadAllText(wall).Trim())
        Assert.Equal("edited again", File.ReadAllText(copy).Trim())
    End Sub

    ' Stands in for the window manager, which raises Deactivate when another window is picked.
    Private Class VMTEditor
        Inherits frmVMT

        Public Sub Deactivating()
            ' OnDeactivate is protected, so only a subclass like this one can call it directly.
            OnDeactivate(EventArgs.Empty)
        End Sub
    End Class
End Class
