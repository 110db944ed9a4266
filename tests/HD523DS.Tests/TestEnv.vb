' Shared set-up for the tests: each test gets its own configuration folder, named in the
' HD52.3D-S.txt file that Startup reads beside the program.
Public Module TestEnv

    ' The monitor subfolder name as the program presets it; Startup prefixes it with DirectoryDati.
    Public ReadOnly MonitorSubfolder As String = Variabili.DirectoryMonitor

    Public Function NewIniFolder() As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "hd52tests", Guid.NewGuid().ToString("N"))
        Dim ini As String = Path.Combine(root, "ini") & Path.DirectorySeparatorChar
        Directory.CreateDirectory(ini)
        File.WriteAllText(Startup.GetAppDir() & "HD52.3D-S.txt", "EXCHANGEPATH=" & ini)
        File.WriteAllText(ini & "DirUser.txt", "USERPATH=" & Path.Combine(root, "data") & Path.DirectorySeparatorChar)
        Variabili.DirectoryMonitor = MonitorSubfolder
        Return ini
    End Function

    ' The checkout's root folder (the tests run from tests/HD523DS.Tests/bin/<config>/net48/).
    Public Function Radice() As String
        Return Path.GetFullPath(Path.Combine(Startup.GetAppDir(), "..", "..", "..", "..", ".."))
    End Function

    ' A control that the form keeps in a private WithEvents field (a property in VB).
    Public Function Privato(ByVal obj As Object, ByVal name As String) As Object
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim p = obj.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(obj)
        Return obj.GetType().GetField(name, flags).GetValue(obj)
    End Function

End Module

<CollectionDefinition("Globals", DisableParallelization:=True)>
Public Class GlobalsCollection
End Class
