' Stand-in for the SDK's studiomdl.exe (the SDK's tools are a host program that can't be had here):
' it compiles nothing, but reads the QC file named by its last argument and prints one line with the
' -game folder, the QC file and the QC's $modelname. A QC file it can't read, or one without
' $modelname, prints an error and exits with 1.
Imports System.IO

Module Studiomdl

    Function Main(ByVal args As String()) As Integer
        Dim game As String = ""
        Dim gameAt As Integer = Array.IndexOf(args, "-game")
        If gameAt >= 0 AndAlso gameAt + 1 < args.Length Then game = args(gameAt + 1)
        Dim qc As String = If(args.Length > 0, args(args.Length - 1), "")
        Dim lines As String()
        Try
            lines = File.ReadAllLines(qc)
        Catch ex As Exception
            Console.Error.WriteLine("studiomdl: can't read QC file """ & qc & """: " & ex.Message)
            Return 1
        End Try
        For Each line As String In lines
            Dim words As String() = line.Trim().Split(New Char() {" "c, ControlChars.Tab}, 2)
            If words.Length = 2 AndAlso String.Equals(words(0), "$modelname", StringComparison.OrdinalIgnoreCase) Then
                Console.WriteLine("studiomdl: -game """ & game & """ QC """ & qc & """ $modelname """ & words(1).Trim().Trim(""""c) & """")
                Return 0
            End If
        Next
        Console.Error.WriteLine("studiomdl: no $modelname in QC file """ & qc & """")
        Return 1
    End Function

End Module
