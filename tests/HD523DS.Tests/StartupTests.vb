' Start-up configuration, texts and the code tables of moduleCoverti.
<Collection("Globals")>
Public Class StartupTests

    ''' <summary>
    ''' Runs Startup.Main three more times after the first, each time on files it changed. The file
    ''' qfe_qnh.txt holds the two altitudes in hundredths: "25000;1200" reads back as Level_airport
    ''' 250 and Level_sensor 12.
    ''' </summary>
    <Fact>
    Public Sub Main_CreatesConfigurationFilesAndReadsThemBack()
        Dim ini As String = TestEnv.NewIniFolder()

        Startup.Main()

        Assert.Equal(ini, Variabili.DirectoryIni)
        For Each f In {"DirUser.txt", "Language.txt", "TimeServer.txt", "View.txt", "ColorList.txt",
                       "ColorGraph.txt", "LastCOM.txt", "SetupMonitor.txt", "qfe_qnh.txt", "resolution.txt"}
            Assert.True(File.Exists(ini & f), f)
        Next
        Assert.Equal("ITA", Variabili.Language)
        Assert.Equal(1000.0, Variabili.Level_airport)
        Assert.Equal(30.0, Variabili.Level_sensor)
        Assert.Equal(2, Convert.ToInt32(Variabili.decimali_ms))
        Assert.Equal(2, Convert.ToInt32(Variabili.decimali_F))
        Assert.True(Directory.Exists(Variabili.DirectoryMonitor))
        Assert.StartsWith(Variabili.DirectoryDati, Variabili.DirectoryMonitor)

        ' A second start reads what the user changed.
        File.WriteAllText(ini & "qfe_qnh.txt", "25000;1200")
        ' Written with a trailing carriage return, which must not end up in Variabili.Language,
        ' since the assert expects exactly "ENG".
        File.WriteAllText(ini & "Language.txt", "ENG" & vbCr)
        ' Each later start gets DirectoryMonitor set again to the test's monitor subfolder before
        ' Main runs.
        Variabili.DirectoryMonitor = TestEnv.MonitorSubfolder
        Startup.Main()
        Assert.Equal(250.0, Variabili.Level_airport)
        Assert.Equal(12.0, Variabili.Level_sensor)
        Assert.Equal("ENG", Variabili.Language)

        ' A data folder set in DirUser.txt that does not exist yet is made, used and kept.
        Dim nuova = Path.Combine(Path.GetDirectoryName(ini.TrimEnd(Path.DirectorySeparatorChar)), "nuova") & Path.DirectorySeparatorChar
        ' A folder that does not exist yet, beside the ini folder; Main must create it and must
        ' leave DirUser.txt as it was written.
        File.WriteAllText(ini & "DirUser.txt", "USERPATH=" & nuova)
        Variabili.DirectoryMonitor = TestEnv.MonitorSubfolder
        Startup.Main()
        Assert.Equal(nuova, Variabili.DirectoryDati)
        Assert.True(Directory.Exists(nuova))
        Assert.Equal("USERPATH=" & nuova, File.ReadAllText(ini & "DirUser.txt"))
        ' With no path after the key, the default data folder.
        File.WriteAllText(ini & "DirUser.txt", "USERPATH=")
        Variabili.DirectoryMonitor = TestEnv.MonitorSubfolder
        Startup.Main()
        Assert.EndsWith("\Galdetix\HD52.3D-S\", Variabili.DirectoryDati)
    End Sub

    <Fact>
    Public Sub CaricaLabel_FollowsLanguage_AndThrowsWithoutItsFile()
        Variabili.Language = "ITA"
        Dizionario.CaricaLabel()
        Dim ita As String = Dizionario.StringaTesto(1170)
        Variabili.Language = "ENG"
        Dizionario.CaricaLabel()
        Dim eng As String = Dizionario.StringaTesto(1170)
        Assert.NotEqual("", ita)
        Assert.NotEqual("", eng)
        Assert.NotEqual(ita, eng)

        ' With no text file for "XXX", CaricaLabel throws. The dictionary loaded for ENG must
        ' survive the failure, so 1170 still returns the English text.
        Variabili.Language = "XXX"
        Assert.ThrowsAny(Of Exception)(Sub() Dizionario.CaricaLabel())
        ' The texts already loaded stay.
        Assert.Equal(eng, Dizionario.StringaTesto(1170))
        ' The language and texts are shared by every test in the "Globals" collection, so ITA is
        ' reloaded before leaving.
        Variabili.Language = "ITA"
        Dizionario.CaricaLabel()
    End Sub

    ' A text asked for before any load, as FormDownload's error message is when the form is made,
    ' is that of Variabili.Language; without its file it is "".
    <Fact>
    Public Sub StringaTesto_BeforeAnyLoad_LoadsTheLanguage()
        Variabili.Language = "ENG"
        Dizionario.CaricaLabel()
        Dim eng As String = Dizionario.StringaTesto(1113)
        ' The private static "testi" dictionary is emptied through reflection, which gives the
        ' state before any load. StringaTesto then loads Variabili.Language on its own: for "XXX"
        ' it yields "", and for ENG it yields the same text as the explicit load.
        Dim testi = GetType(Dizionario).GetField("testi", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Try
            testi.SetValue(Nothing, New Dictionary(Of Integer, String))
            Variabili.Language = "XXX"
            Assert.Equal("", Dizionario.StringaTesto(1113))

            Variabili.Language = "ENG"
            Gui.Esegui(Sub()
                           Using f As New FormDownload()
                               Assert.Equal(eng, TestEnv.Privato(f, "m_ErrorMessage"))
                           End Using
                       End Sub)
        Finally
            Variabili.Language = "ITA"
            Dizionario.CaricaLabel()
        End Try
    End Sub

    <Fact>
    Public Sub CodeTables_KnownAndUnknown()
        ' Both directions of the code table. An unknown code maps to "Generico", and an unknown
        ' name maps to "00", instead of failing.
        Assert.Equal("samplemax", ModuleCoverti.ConvertiCodiciToStringhe("3"))
        Assert.Equal("NTC beta", ModuleCoverti.ConvertiCodiciToStringhe("11"))
        Assert.Equal("Generico", ModuleCoverti.ConvertiCodiciToStringhe("ZZ"))
        Assert.Equal("11", ModuleCoverti.ConvertiStringheToCodici("NTC beta"))
        Assert.Equal("00", ModuleCoverti.ConvertiStringheToCodici("unknown sensor"))
    End Sub

End Class
