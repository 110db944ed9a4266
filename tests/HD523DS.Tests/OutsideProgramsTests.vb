' The jobs that reach programs outside this one, each with its stand-in from stubs/ started by the
' test: the update server (stubs/updateserver), Excel (stubs/ThirdParty/Excel.vb), the programs the
' main window starts (stubs/programs, beside the program as "Firmware Loader.exe") and the time
' server (stubs/timeserver). The update check and the time query run in the program itself, started
' as a process from the tests' folder (the update check needs the entry assembly, which a test host
' lacks, and MDIParent1 asks the time server only in its Load).
<Collection("Globals")>
Public Class OutsideProgramsTests

    ' The update server offers a newer version: the question, then the download, the unpacking,
    ' and AutoUpdateSW.exe started beside the program with the program's arguments; the program ends.
    ' The updater carries 22 MB of data after its code, so the download is past 21 MB.
    <Fact>
    Public Sub Update_NewerVersion_DownloadsUnpacksAndStartsTheUpdater()
        NuovaConfigurazione()
        Dim grande = Path.Combine(Path.GetTempPath(), "hd52tests", Guid.NewGuid().ToString("N") & ".exe")
        Dim dati(22 * 1024 * 1024 - 1) As Byte
        Call New Random(52).NextBytes(dati)
        File.WriteAllBytes(grande, File.ReadAllBytes(Cartella & "Firmware Loader.exe").Concat(dati).ToArray())
        Using server As New Sostituto("updateserver/update_server.py", "--port 0 --version 1.0.0.1 --exe """ & grande & """")
            Dim p = AvviaProgramma("/input=False;upd", server)
            Try
                Assert.True(Clicca("Yes", 60), "question")
                Assert.True(p.WaitForExit(60000), "the program ends")
                Assert.True(Attendi(Function() File.Exists(Cartella & "programs.log"), 30), "updater started")
                Assert.Equal({"AutoUpdateSW.exe" & vbTab & "/input=False;upd"}, File.ReadAllLines(Cartella & "programs.log"))
                Assert.Equal(New FileInfo(grande).Length, New FileInfo(Path.Combine(Cartella, "Update", "AutoUpdateSW.exe")).Length)
                Assert.Contains("/HD52.3D-S_Ver_1001.zip HTTP/1.0"" 200", server.Testo())
            Finally
                Ferma(p)
                File.Delete(grande)
            End Try
        End Using
    End Sub

    ' The same version as the program's own: no question, straight to the main window.
    <Fact>
    Public Sub Update_SameVersion_GoesToTheMainWindow()
        NuovaConfigurazione()
        Using server As New Sostituto("updateserver/update_server.py", "--port 0 --version 1.0.0.0")
            Dim prima = Finestre("HD52.3D-S")
            Dim p = AvviaProgramma("", server)
            Try
                Assert.True(FinestraPrincipale(prima, 60), "main window")
                Assert.Contains("/MyUpdate.dat HTTP/1.0"" 200", server.Testo())
                Assert.DoesNotContain(".zip HTTP", server.Testo())
            Finally
                Ferma(p)
            End Try
        End Using
    End Sub

    ' Cancel during a slow download, confirmed: the partial zip is deleted, the cancel is told, the
    ' program ends and no updater is started.
    <Fact>
    Public Sub Update_CancelDuringTheDownload_DeletesTheZipAndEnds()
        NuovaConfigurazione()
        Variabili.Language = "ITA"
        Dizionario.CaricaLabel()
        Using server As New Sostituto("updateserver/update_server.py", "--port 0 --version 1.0.0.1 --rate 200 --exe """ & Cartella & "Firmware Loader.exe""")
            Dim p = AvviaProgramma("/input=False;upd", server)
            Try
                Assert.True(Clicca("Yes", 60), "question")
                Assert.True(Attendi(Function() server.Testo().Contains(".zip HTTP"), 30), "download started")
                Assert.True(Clicca(StringaTesto(1145), 30), "cancel button")
                Assert.True(Clicca("Yes", 30), "cancel confirmed")
                Assert.True(Clicca("OK", 30), "cancel told")
                Assert.True(p.WaitForExit(30000), "the program ends")
                Assert.False(File.Exists(Path.Combine(Cartella, "Update", "HD52.3D-S_Ver_1001.zip")), "partial zip deleted")
                Assert.False(File.Exists(Cartella & "programs.log"), "no updater started")
            Finally
                Ferma(p)
            End Try
        End Using
    End Sub

    ' Excel export of a graph's table: the stand-in writes the cells the viewer sets to the .xls
    ' file, as tab-separated text: the heading, the column titles, then user code, serial number and
    ' the grid's cells for each row; then message 1297 names the file.
    <Fact>
    Public Sub ExcelExport_WritesTheTitleHeadersAndRows()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia("/dev/ttyUSB15")
                           Try
                               Dim d32 = Variabili.DirectoryDati & "prova.d32"
                               File.WriteAllText(d32, "[scarta],HD52.3D-S,19012345,0120000000SITE7,48,MONITOR,1,5,1,,AVG Wind Speed,,,m/s,,AVG Wind Direction,,,deg" & vbCrLf &
                                                 "Err Code,Date,AVG Wind Speed [m/s],AVG Wind Direction [deg]" & vbCrLf &
                                                 "00,24/05/01 10:00:00,1.50,180" & vbLf & "00,24/05/01 10:00:05,1.70,ERR" & vbLf)
                               Assert.True(CreaGrafico(d32, "prova.d32"))
                               Using f As New FormDisegnaGrafico()
                                   f.Show()
                                   Dim messaggi = d.Visti.Count
                                   ' The export touches the window's controls only from its own thread.
                                   Control.CheckForIllegalCrossThreadCalls = True
                                   f.Button3.PerformClick()
                                   ' The workbook is saved, then a message is shown.
                                   Dim xls = Variabili.DirectoryDati & "prova.xls"
                                   Assert.True(Gui.Attendi(Function() File.Exists(xls) AndAlso d.Visti.Count > messaggi, 30000), "exported")
                                   Assert.Equal(Dizionario.StringaTesto(1297) & "'" & xls & "'", d.Visti.Last())
                                   Dim righe = File.ReadAllLines(xls)
                                   Assert.Equal(Variabili.IntestazioneExcel, righe(0))
                                   ' Then the grid's five column titles: counter, error code, date and the two variables.
                                   Assert.StartsWith(" User Code " & vbTab & " Serial Number " & vbTab, righe(1))
                                   Assert.Equal(7, righe(1).Split(CChar(vbTab)).Length)
                                   Assert.Equal({"SITE7" & vbTab & "19012345" & vbTab & "1" & vbTab & "00" & vbTab & "24/05/01 10:00:00" & vbTab & "1.50" & vbTab & "180",
                                                 "SITE7" & vbTab & "19012345" & vbTab & "2" & vbTab & "00" & vbTab & "24/05/01 10:00:05" & vbTab & "1.70" & vbTab & "ERR"}, righe.Skip(2))
                               End Using
                           Finally
                               Control.CheckForIllegalCrossThreadCalls = False
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Tools / Firmware loader starts "Firmware Loader.exe" beside the program with
    ' "PORT;BAUD;LANG;8N2" from LastCOM.txt; the loader's name for Spanish is SPA.
    <Fact>
    Public Sub FirmwareLoader_StartsWithPortBaudAndLanguage()
        ' The program looks for GetAppDir() & "Firmware Loader.exe": for the test host's application
        ' base, without its final separator, the stand-in is put at that name too.
        Dim caricatore = Startup.GetAppDir() & "Firmware Loader.exe"
        If Not File.Exists(caricatore) Then File.Copy(Cartella & "Firmware Loader.exe", caricatore)
        Dim nome = Path.GetFileName(caricatore)
        Dim log = Path.Combine(Path.GetDirectoryName(caricatore), "programs.log")
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia("/dev/ttyUSB15")
                           Try
                               File.Delete(log)
                               Main.ToolStripMenuItem7.PerformClick()
                               Assert.True(Gui.Attendi(Function() File.Exists(log), 30000), "loader started")
                               Variabili.Language = "ESP"
                               Main.ToolStripMenuItem7.PerformClick()
                               Assert.True(Gui.Attendi(Function() File.ReadAllLines(log).Length = 2, 30000), "loader started again")
                               Assert.Equal({nome & vbTab & "/dev/ttyUSB15;115200;ITA;8N2",
                                             nome & vbTab & "/dev/ttyUSB15;115200;SPA;8N2"}, File.ReadAllLines(log))
                           Finally
                               Variabili.Language = "ITA"
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' With TimeServer.txt "True|127.0.0.1" the main window's Load asks the time server and gets its
    ' answer; setting the clock (a Windows call) fails here and the Load goes on to the main window.
    <Fact>
    Public Sub TimeServer_IsAskedAtStart()
        Dim ini = NuovaConfigurazione()
        Using server As New Sostituto("timeserver/sntp_server.py", "--port 123")
            File.WriteAllText(ini & "TimeServer.txt", "True|127.0.0.1")
            Dim prima = Finestre("HD52.3D-S")
            Dim p = AvviaProgramma("/input=True;x", Nothing)
            Try
                Assert.True(FinestraPrincipale(prima, 60), "main window")
                Assert.True(Attendi(Function() server.Testo().Contains("answer to 127.0.0.1"), 10), "answered")
                Assert.Matches("query from 127\.0\.0\.1:\d+, version 3, mode 3", server.Testo())
            Finally
                Ferma(p)
            End Try
        End Using
    End Sub

    ' The program's folder beside the tests (the test host's application base lacks the final
    ' separator).
    Private Shared ReadOnly Cartella As String = Startup.GetAppDir().TrimEnd("/"c, "\"c) & Path.DirectorySeparatorChar

    ' A fresh configuration folder named in the HD52.3D-S.txt beside the program, and no updater
    ' or log left from an earlier run. Returns the configuration folder.
    Friend Shared Function NuovaConfigurazione() As String
        Dim ini = TestEnv.NewIniFolder()
        File.WriteAllText(Cartella & "HD52.3D-S.txt", "EXCHANGEPATH=" & ini)
        File.Delete(Cartella & "programs.log")
        File.Delete(Cartella & "AutoUpdateSW.exe")
        Return ini
    End Function

    ' The program beside the tests, as its users start it, with the update stand-in as its proxy
    ' (without one, a closed port).
    Friend Shared Function AvviaProgramma(ByVal argomenti As String, ByVal server As Sostituto) As Process
        Dim exe = Cartella & "HD52.3D-S.exe"
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ " & argomenti) With {.UseShellExecute = False}
        Dim porta = If(server Is Nothing, "9", Text.RegularExpressions.Regex.Match(server.Testo(), "ready on 127\.0\.0\.1:(\d+)").Groups(1).Value)
        psi.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & porta & "/"
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    Friend Shared Sub Ferma(ByVal p As Process)
        If Not p.HasExited Then p.Kill()
        p.WaitForExit()
    End Sub

    Private Shared Function Attendi(ByVal condizione As Func(Of Boolean), ByVal secondi As Integer) As Boolean
        Dim fine = Now.AddSeconds(secondi)
        Do
            If condizione() Then Return True
            Threading.Thread.Sleep(200)
        Loop While Now < fine
        Return False
    End Function

    ' Clicks the visible X window (a button) whose name is the text, once it shows.
    Private Shared Function Clicca(ByVal testo As String, ByVal secondi As Integer) As Boolean
        Dim id As String = Nothing
        If Not Attendi(Function()
                           id = Finestre(testo).FirstOrDefault()
                           Return id IsNot Nothing
                       End Function, secondi) Then Return False
        Xdotool("mousemove --window " & id & " 5 5 click 1")
        Attendi(Function() Not Finestre(testo).Contains(id), 5)
        Return True
    End Function

    ' The program's main window: a new visible window titled like the start-up form but as wide as
    ' the maximised window (the test host may show its own main window on the same display).
    Friend Shared Function FinestraPrincipale(ByVal prima() As String, ByVal secondi As Integer) As Boolean
        Return Attendi(Function() Finestre("HD52.3D-S").Except(prima).Any(Function(id) Text.RegularExpressions.Regex.IsMatch(Xdotool("getwindowgeometry " & id), "Geometry: \d{4,}x")), secondi)
    End Function

    Friend Shared Function Finestre(ByVal nome As String) As String()
        Return Xdotool("search --onlyvisible --name ""^" & Text.RegularExpressions.Regex.Escape(nome) & "$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    Private Shared Function Xdotool(ByVal argomenti As String) As String
        Dim psi As New ProcessStartInfo("xdotool", argomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p = Process.Start(psi)
            Dim testo = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return testo
        End Using
    End Function

End Class

' A stand-in server from stubs/ (Python), started for one test; the lines it prints are kept.
Friend Class Sostituto
    Implements IDisposable

    Private ReadOnly processo As Process
    Private ReadOnly righe As New Concurrent.ConcurrentQueue(Of String)

    Public Sub New(ByVal script As String, ByVal argomenti As String)
        Dim psi As New ProcessStartInfo("python3", """" & Path.Combine(TestEnv.Radice(), "stubs", script) & """ " & argomenti) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        processo = New Process With {.StartInfo = psi}
        Dim riga As DataReceivedEventHandler = Sub(s, e)
                                                   If e.Data IsNot Nothing Then righe.Enqueue(e.Data)
                                               End Sub
        AddHandler processo.OutputDataReceived, riga
        AddHandler processo.ErrorDataReceived, riga
        processo.Start()
        processo.BeginOutputReadLine()
        processo.BeginErrorReadLine()
        Dim fine = Now.AddSeconds(10)
        Do Until Testo().Contains("ready") OrElse processo.HasExited OrElse Now > fine
            Threading.Thread.Sleep(100)
        Loop
        If Not Testo().Contains("ready") Then Dispose()
        Assert.True(Testo().Contains("ready"), script & " ready: " & Testo())
    End Sub

    Public Function Testo() As String
        Return String.Join(vbLf, righe)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        processo.Dispose()
    End Sub
End Class
