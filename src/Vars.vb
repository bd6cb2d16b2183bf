''' <summary>
''' Members are shared by every form in the process, and unqualified calls inside SDKGUI reach these
''' setting routines before the Microsoft.VisualBasic ones of the same names.
''' </summary>
Module Vars

    Public ModelSRCPath As String
    Public MaterialSRCPath As String
    Public ModPath As String
    Public QCFile As String ' QC File Text
    Public QCFileData As String
    Public VMTFile As String  ' VMT File Text
    Public VMTFileData As String
    Public TexFile As String
    Public RunString As String
    Public SourceSDKPath As String
    Public Ticker As Integer

    '**************************************************************
    '** Name: SaveSetting
    '** Inputs:  AppName (String)
    '**          Section (String)
    '**          Key (String)
    '**          Setting (String)
    '**************************************************************

    Public Sub SaveSetting(ByVal AppName As String, ByVal Section As String, _
            ByVal Key As String, ByVal Setting As String)
    End Sub

    '**************************************************************
    '** Name: GetAllSettings
    '** Inputs:  AppName (String)
    '**          Section (String)
    '** Returns: Two Dimensional String array of key/setting pairs.
    '**************************************************************
    Public Function GetAllSettings(ByVal AppName As String, ByVal Section As String) _
            As String(,)
        ' Callers get Nothing and must check before indexing key/setting pairs.
        Return Nothing
    End Function

    '**************************************************************
    '** Name: GetSetting
    '** Inputs:  AppName (String)
    '**          Section (String)
    '**          Key (String)
    '** Returns: String
    '**************************************************************
    Public Function GetSetting(ByVal AppName As String, ByVal Section As String, _
            ByVal Key As String) As String
        ' Returns Nothing, which VB string comparison treats as an empty string, so a check
        ' against "" still matches.
        Return Nothing
    End Function

    '**************************************************************
    '** Name: DeleteSetting
    '** Inputs:  AppName (String)
    '**          Section (String)
    '**          Key (String)
    '**************************************************************
    Public Sub DeleteSetting(ByVal AppName As String, _
            Optional ByVal Section As String = Nothing, Optional ByVal Key As String = Nothing)
    End Sub
End Module
