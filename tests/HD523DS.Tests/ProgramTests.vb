' The whole program, started as its users start it, with the instrument stand-in.
<Collection("Globals")>
Public Class ProgramTests

    ' No update server is reachable: web requests go to a closed port on this machine.
    Shared Sub New()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:9/")
    End Sub

    ' Start-up as MyApplication does it with "/input=True;...": FormDownload runs Startup.Main and
    ' opens the main window. (The update check needs the entry assembly, which a test host lacks;
    ' it is run by the start-up test below, through the program itself.)
    Friend Shared Function Avvia(ByVal porta As String) As Dialoghi
        Dim ini = TestEnv.NewIniFolder()
        File.WriteAllText(ini & "LastCOM.txt", porta & ";115200" & vbCrLf)
        Variabili.AutoStart = "True"
        Dim d As New Dialoghi()
        HD52_3D_S.My.MyProject.Forms.FormDownload.Show()
        Assert.True(Gui.Attendi(Function() Main.Visible), "main window shown")
        Gui.Pompa(300)
        Return d
    End Function

    Friend Shared Sub Connetti()
        Main.toolStripButton12.PerformClick()
        Assert.True(Gui.Attendi(Function() Variabili.statoConnessione = Variabili.STRUMENTO_CONNESSO, 20000), "connected")
    End Sub

    ' After a test: the port is closed whatever happened, so the next test can connect.
    Friend Shared Sub Chiudi()
        If Main.SerialPort1.IsOpen Then
            Variabili.fg_req_disconnessione = True
            Gui.Attendi(Function() Not Main.SerialPort1.IsOpen, 5000)
        End If
        For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot Main).ToList()
            f.Hide()
        Next
    End Sub

    Friend Shared Sub Disconnetti()
        If Variabili.statoConnessione = Variabili.STRUMENTO_CONNESSO Then Main.toolStripButton12.PerformClick()
        Assert.True(Gui.Attendi(Function() Variabili.statoConnessione = Variabili.STRUMENTO_NON_CONNESSO AndAlso Not Main.SerialPort1.IsOpen), "disconnected")
    End Sub

    ' The program as its users start it: with no update server it reaches the main window.
    <Fact>
    Public Sub Program_StartsToTheMainWindow_WithoutUpdateServer()
        OutsideProgramsTests.NuovaConfigurazione()
        Dim prima = OutsideProgramsTests.Finestre("HD52.3D-S")
        Dim p = OutsideProgramsTests.AvviaProgramma("", Nothing)
        Try
            Assert.True(OutsideProgramsTests.FinestraPrincipale(prima, 60), "main window")
            Assert.False(p.HasExited)
        Finally
            OutsideProgramsTests.Ferma(p)
        End Try
    End Sub

    <Fact>
    Public Sub StartConnectLiveReadingsDisconnect()
        Using s As New Strumento("--model 5")
            Gui.Esegui(Sub()
                           Using d = Avvia(s.Porta)
                               Try
                                   Assert.Equal("HD52.3D-S", Main.Text)
                                   Assert.Contains(s.Porta, Main.toolStripSerialStatus.Text)

                                   Connetti()
                                   Dim stato = Main.ToolStripStatusLabel2.Text
                                   Assert.Contains(Variabili.model(4), stato)
                                   Assert.Contains("19012345", stato)
                                   Assert.Contains("01.20", stato)
                                   Assert.Equal(Color.LawnGreen, Main.toolStripSerialStatus.BackColor)

                                   ' The stand-in's values change from one record to the next.
                                   Dim vento = Function() Main.GaugeContainer1.NumericIndicators("WindSpeed").Value
                                   Dim pressione = Function() Main.GaugeContainer5.NumericIndicators("Indicator5").Value
                                   Assert.True(Gui.Attendi(Function() Not Double.IsNaN(vento()) AndAlso Not Double.IsNaN(pressione())), "values shown")
                                   Dim primo = vento()
                                   Assert.True(Gui.Attendi(Function() vento() <> primo), "values change")
                                   Assert.InRange(pressione(), 1000.0, 1020.0)

                                   Disconnetti()
                                   Assert.Equal(Color.Red, Main.toolStripSerialStatus.BackColor)
                                   Assert.False(Main.Panel5.Visible)
                               Finally
                                   Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SetupWindow_ReadsTheSetup_AndApplySendsIt()
        Using s As New Strumento("--model 1")
            Gui.Esegui(Sub()
                           Using d = Avvia(s.Porta)
                               Try
                                   Connetti()
                                   Dim setup = HD52_3D_S.My.MyProject.Forms.FormSetup
                                   Variabili.fg_setup = True
                                   setup.Show()
                                   ' CWC 50 cm/s is shown in m/s.
                                   Assert.True(Gui.Attendi(Function() setup.Button_Reload.Enabled AndAlso setup.NumericUpDown5.Value = 0.5D), "setup read")
                                   Assert.Equal("USER01", setup.TextBox1.Text)

                                   setup.NumericUpDown5.Value = 0.77D
                                   setup.TextBox1.Text = "SITE7"
                                   Assert.True(setup.Button_Apply.Enabled)
                                   setup.Button_Apply.PerformClick()
                                   Assert.True(Gui.Attendi(Function() Variabili.InfoStrumento.UserID = "SITE7" AndAlso Not setup.Button_Apply.Enabled, 30000), "setup sent")

                                   ' A new read brings back what was sent.
                                   setup.NumericUpDown5.Value = 0.1D
                                   setup.Button_Reload.PerformClick()
                                   Assert.True(Gui.Attendi(Function() setup.Button_Reload.Enabled AndAlso setup.NumericUpDown5.Value = 0.77D, 30000), "setup read back")
                                   Assert.Equal("SITE7", setup.TextBox1.Text)

                                   Variabili.fg_modifyvalue = False
                                   setup.Close()
                                   Disconnetti()
                               Finally
                                   Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

End Class
