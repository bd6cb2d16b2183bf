' Stand-in for the FileListBox of the Visual Basic 6 compatibility library, which can't be had here:
' a ListBox that lists the bare names of the files in the folder Path that match Pattern.
Imports System.IO

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FileListBox
        Inherits ListBox

        Private folder As String = ""
        Private filePattern As String = "*.*"

        ' A Path that names no folder raises an error and leaves the list as it was.
        Public Property Path() As String
            Get
                Return folder
            End Get
            Set(ByVal value As String)
                If Not Directory.Exists(value) Then Throw New DirectoryNotFoundException("Path not found: " & value)
                folder = value
                Refresh()
            End Set
        End Property

        Public Property Pattern() As String
            Get
                Return filePattern
            End Get
            Set(ByVal value As String)
                filePattern = value
                Refresh()
            End Set
        End Property

        ' Reads the folder again, so files added or removed since show up.
        Public Overrides Sub Refresh()
            Items.Clear()
            If folder <> "" AndAlso Directory.Exists(folder) Then
                Dim names As String() = Directory.GetFiles(folder, filePattern)
                For i As Integer = 0 To names.Length - 1
                    names(i) = IO.Path.GetFileName(names(i))
                Next
                Array.Sort(names, StringComparer.OrdinalIgnoreCase)
                Items.AddRange(names)
            End If
            MyBase.Refresh()
        End Sub
    End Class

End Namespace
