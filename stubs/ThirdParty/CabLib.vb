' Stand-in for CabLib (CabLib.Extract, extraction of Microsoft .cab archives), which no package
' registry serves. It is a plain stand-in written from the callers: it hands the work on to the
' Debian program cabextract (package "cabextract").

Namespace CabLib

    Public Class Extract

        Public Sub New()
        End Sub

        ''' <summary>Extracts every file of cabFile into folder (made if missing); throws when cabextract fails.</summary>
        Public Sub ExtractFile(cabFile As String, folder As String)
            ' cabextract is not a .NET program, so Windows separators are turned into the system's.
            Dim cab As String = cabFile.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim cartella As String = folder.Replace("\"c, IO.Path.DirectorySeparatorChar)
            Dim info As New ProcessStartInfo("cabextract", "-q -d """ & cartella & """ """ & cab & """") With {
                .UseShellExecute = False,
                .RedirectStandardError = True,
                .CreateNoWindow = True}
            Using p As Process = Process.Start(info)
                Dim errori As String = p.StandardError.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode <> 0 Then
                    Throw New Exception("cabextract failed on " & cab & " (exit code " & p.ExitCode & "): " & errori)
                End If
            End Using
        End Sub

    End Class

End Namespace
