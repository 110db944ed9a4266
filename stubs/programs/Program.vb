' Stand-in for the programs that HD52.3D-S starts and that cannot be had here: "Firmware Loader.exe"
' (Tools menu, started by MDIParent1 with "PORT;BAUD;LANG;8N2") and AutoUpdateSW.exe (the updater
' that FormDownload unpacks from the update zip and starts with the program's own arguments).
' It does nothing of theirs: it adds a line "<its file name><TAB><its arguments>" to programs.log
' beside itself, prints the same line, and ends.

Module Program

    Sub Main()
        Dim exe As String = Reflection.Assembly.GetEntryAssembly().Location
        Dim argomenti As String = String.Join(" ", Environment.GetCommandLineArgs().Skip(1))
        Dim riga As String = Path.GetFileName(exe) & vbTab & argomenti
        File.AppendAllText(Path.Combine(Path.GetDirectoryName(exe), "programs.log"), riga & Environment.NewLine)
        Console.WriteLine(riga)
    End Sub

End Module
