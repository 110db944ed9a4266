' With the instrument stand-in: the setup window beyond reading and sending
' (save and load of the configuration file, its pages, reset of the wind statistics, test
' overrides, altitudes and decimals), and the live readings (statistics modes, direction sectors,
' zoom, serial command panel).
<Collection("Globals")>
Public Class SetupAndLiveTests

    Private Const Porta As String = "/dev/ttyUSB13"

    ' The setup window as ProgramTests opens it, once the instrument's setup is read into it.
    Private Shared Function ApriSetup() As FormSetup
        Dim setup = HD52_3D_S.My.MyProject.Forms.FormSetup
        Variabili.fg_setup = True
        setup.Show()
        Assert.True(Gui.Attendi(Function() setup.Button_Reload.Enabled AndAlso setup.NumericUpDown5.Value = 0.5D), "setup read")
        Return setup
    End Function

    ' After a test: the overrides off (the main window reads them from the default instance) and
    ' the setup window closed.
    Private Shared Sub ChiudiSetup()
        Dim setup = HD52_3D_S.My.MyProject.Forms.FormSetup
        setup.Check_DirectionTest.Checked = False
        setup.Check_TemperatureTest.Checked = False
        setup.Check_AtmPressureTest.Checked = False
        Variabili.fg_modifyvalue = False
        setup.Close()
    End Sub

    ' A click on a control that has no PerformClick (panels, labels, pictures).
    Private Shared Sub Clicca(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Waits for the next SM record shown (its time in Label26).
    Private Shared Sub ProssimoRecord()
        Dim ora = Main.Label26.Text
        Assert.True(Gui.Attendi(Function() Main.Label26.Text <> ora), "next record")
    End Sub

    ' A rain model (18, HD52.3D/W-T): the rain gauges show the rain total and rate of an SM record
    ' sent; Save writes the configuration file, Load reads it back into the controls; every page
    ' shows from its header; a changed rain unit and resolution go out as CGUR and CRT on Apply.
    <Fact>
    Public Sub SetupWindow_SavesAndLoadsTheConfiguration_AndShowsEveryPage()
        Using s As New Strumento("--model 18", Porta)
            Gui.Esegui(Sub()
                           Using d = ProgramTests.Avvia(s.Porta)
                               Try
                                   ProgramTests.Connetti()
                                   Dim pioggia = Function() (Main.GaugeContainer7.NumericIndicators("Indicator7").Value, Main.GaugeContainer8.NumericIndicators("Indicator8").Value)
                                   Assert.True(Gui.Attendi(Function()
                                                               Dim v = pioggia()
                                                               Return v.Item1 > 0 AndAlso s.RecordSM().Any(Function(c) c.Length = 14 AndAlso MonitorJobsTests.Numero(c(12)) = v.Item1 AndAlso MonitorJobsTests.Numero(c(13)) = v.Item2)
                                                           End Function, 20000), "rain shown: " & pioggia().ToString())
                                   Dim setup = ApriSetup()

                                   ' Header (panel, caption or picture) and the page it shows.
                                   Dim pagine As (Intestazione As Control, Pagina As Panel)() = {
                                       (setup.Panel2, setup.Panel3), (setup.Label6, setup.Panel9), (setup.Panel7, setup.Panel10),
                                       (setup.Label8, setup.Panel11), (setup.Panel12, setup.Panel13), (setup.Label37, setup.Panel15),
                                       (setup.Panel16, setup.Panel19), (setup.PictureBox9, setup.Panel20), (setup.PictureBox2, setup.Panel21),
                                       (setup.Label83, setup.Panel27)}
                                   For Each p In pagine
                                       Clicca(p.Intestazione)
                                       Assert.Equal({p.Pagina.Name}, pagine.Where(Function(x) x.Pagina.Visible).Select(Function(x) x.Pagina.Name))
                                   Next

                                   ' Save: the recognition line, then the user code and the fields read.
                                   Dim cfg = Variabili.DirectoryDati & "setup1.txt"
                                   Using dialogo As New DialoghiComuni(DialoghiComuni.NomeFile(cfg))
                                       setup.Button_Save_Cfg.PerformClick()
                                   End Using
                                   Assert.Equal({"#HD52 CONFIGURATION FILE", "USER01;0;50;1;0;1;1;1;0;0;2;1;5;E;10;4;0;0;1;8;4;0;0;0;1;5;0;3;1;200;N"}, File.ReadAllLines(cfg))

                                   ' Load puts the saved values back over the ones changed.
                                   setup.NumericUpDown5.Value = 0.9D
                                   setup.TextBox1.Text = "OTHER"
                                   setup.NumericUpDown7.Value = 25D
                                   Using dialogo As New DialoghiComuni(DialoghiComuni.NomeFile(cfg))
                                       setup.Button_Load_Cfg.PerformClick()
                                   End Using
                                   Assert.Equal(0.5D, setup.NumericUpDown5.Value)
                                   Assert.Equal("USER01", setup.TextBox1.Text)
                                   Assert.Equal(10D, setup.NumericUpDown7.Value)
                                   Assert.True(setup.Button_Apply.Enabled)

                                   setup.ComboBox32.Text = Variabili.strUmTotalRainFall(1)
                                   setup.NumericUpDown11.Value = 0.5D
                                   setup.Button_Apply.PerformClick()
                                   Assert.True(Gui.Attendi(Function()
                                                               Dim righe = s.Righe()
                                                               Return righe.Contains("CGUR2 -> &") AndAlso righe.Contains("CRT500 -> &")
                                                           End Function, 30000), "CGUR and CRT sent")
                               Finally
                                   ChiudiSetup()
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' An HD51's setup saved by the window is the 35-field line that its Load reads back.
    <Fact>
    Public Sub SetupWindow_HD51_SavedSetupLoadsBack()
        Using s As New Strumento("--hd51 1", Porta)
            Gui.Esegui(Sub()
                           Using d = ProgramTests.Avvia(s.Porta)
                               Try
                                   ProgramTests.Connetti()
                                   Dim setup = ApriSetup()
                                   Dim valori = Function() (setup.TextBox1.Text, setup.NumericUpDown5.Value, setup.RadioButton39.Checked, setup.NumericUpDown3.Value,
                                                            setup.NumericUpDown4.Value, setup.ComboBox5.Text, setup.ComboBox29.Text)
                                   Dim letti = valori()
                                   Dim cfg = Variabili.DirectoryDati & "setup51.txt"
                                   Using dialogo As New DialoghiComuni(DialoghiComuni.NomeFile(cfg))
                                       setup.Button_Save_Cfg.PerformClick()
                                   End Using
                                   Assert.Equal(35, File.ReadAllLines(cfg)(1).Split(";"c).Length)

                                   setup.TextBox1.Text = "OTHER"
                                   setup.NumericUpDown5.Value = 0.9D
                                   setup.RadioButton39.Checked = Not letti.Item3
                                   setup.NumericUpDown3.Value = 24D
                                   setup.NumericUpDown4.Value = 30D
                                   setup.ComboBox5.SelectedIndex = 2
                                   setup.ComboBox29.SelectedIndex = 1
                                   Assert.NotEqual(letti, valori())
                                   Using dialogo As New DialoghiComuni(DialoghiComuni.NomeFile(cfg))
                                       setup.Button_Load_Cfg.PerformClick()
                                   End Using
                                   Assert.Equal(letti, valori())
                               Finally
                                   ChiudiSetup()
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' Test overrides replace the values shown; the altitudes and decimals applied are written to
    ' qfe_qnh.txt and resolution.txt and change QNH and the decimals shown; Reset statistics
    ' (Button5, and Button4 on Yes) restarts the wind statistics.
    <Fact>
    Public Sub SetupWindow_OverridesLevelsAndReset_ChangeTheLiveReadings()
        ' Model 13: wind, temperature and pressure.
        Using s As New Strumento("--model 13", Porta)
            Gui.Esegui(Sub()
                           ProgramTests.Avvia(s.Porta).Dispose()
                           Using d As New Dialoghi("No", "Yes")
                               Try
                                   ProgramTests.Connetti()
                                   Dim setup = ApriSetup()
                                   Dim vento = Main.GaugeContainer1.NumericIndicators("WindSpeed")
                                   Dim pressione = Main.GaugeContainer5.NumericIndicators("Indicator5")
                                   Dim qnh = Main.GaugeContainer1.NumericIndicators("QNH")

                                   ' The overrides and Reset statistics are on the Command mode page.
                                   Clicca(setup.Label77)
                                   setup.Num_DirectionTest.Value = 123D
                                   setup.Check_DirectionTest.Checked = True
                                   setup.Num_TemperatureTest.Value = 15D
                                   setup.Check_TemperatureTest.Checked = True
                                   setup.Num_AtmPressureTest.Value = 900D
                                   setup.Check_AtmPressureTest.Checked = True
                                   Assert.True(Gui.Attendi(Function() Main.GaugeContainer1.NumericIndicators("NumericIndicator1").Value = 123.0 AndAlso
                                                               Main.GaugeContainer2.NumericIndicators("Indicator2").Value = 15.0 AndAlso pressione.Value = 900.0), "overrides shown")
                                   Assert.Equal(2, vento.Decimals)
                                   Dim qnhA1000 = qnh.Value

                                   Clicca(setup.Label83)
                                   setup.NumericUpDown2.Value = 500D
                                   setup.NumericUpDown_res_ms.Value = 1D
                                   setup.NumericUpDown_res_hPa.Value = 2D
                                   setup.Button_Apply.PerformClick()
                                   Assert.Equal("50000;3000", File.ReadAllText(Variabili.DirectoryIni & "qfe_qnh.txt"))
                                   Assert.Equal("1;0;1;1;1;2;1;1;1;1;1;1;2", File.ReadAllText(Variabili.DirectoryIni & "resolution.txt"))
                                   Assert.True(Gui.Attendi(Function() vento.Decimals = 1 AndAlso pressione.Decimals = 2 AndAlso qnh.Value < qnhA1000), "levels and decimals shown")
                                   Assert.True(Gui.Attendi(Function() Not setup.Button_Apply.Enabled AndAlso setup.Button_Reload.Enabled AndAlso Not Variabili.fg_invioSetup, 30000), "setup sent")

                                   ' Reset statistics: Button4 asks first, and No (the first answer)
                                   ' leaves the statistics.
                                   Clicca(setup.Label77)
                                   setup.Button4.PerformClick()
                                   Assert.False(Variabili.fg_primoCampione)
                                   ' Button5, and Button4 on Yes: min, max and the 2/10 minute rings
                                   ' start again from the next record (the direction is the override's).
                                   For Each azione In New Action() {Sub() setup.Button5.PerformClick(), Sub() setup.Button4.PerformClick()}
                                       Assert.True(Gui.Attendi(Function() Variabili.Head_2min >= 2), "records gathered")
                                       azione()
                                       Assert.True(Variabili.fg_reset_buffer OrElse Variabili.fg_primoCampione)
                                       Assert.True(Gui.Attendi(Function() Not Variabili.fg_reset_buffer AndAlso Not Variabili.fg_primoCampione), "reset done")
                                       Assert.Equal(0, Variabili.Head_2min)
                                       Assert.Equal(0, Variabili.Head_10min)
                                       Assert.Equal(Variabili.wind_min, Variabili.wind_max)
                                       Assert.Equal({123.0, 123.0}, {Variabili.wind_dir_min, Variabili.wind_dir_max})
                                   Next
                                   Assert.Equal(2, d.Visti.Count)
                               Finally
                                   ChiudiSetup()
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' INS / AVG 2 min / AVG 10 min switch what the wind gauge shows; the sector of the direction
    ' lights and fades after its time (Timer2); zoom fills the window with the gauges and back; the
    ' serial command panel shows and hides.
    <Fact>
    Public Sub LiveReadings_ModesSectorsZoomAndSerialPanel()
        Using s As New Strumento("--model 5", Porta)
            Gui.Esegui(Sub()
                           Using d = ProgramTests.Avvia(s.Porta)
                               Dim setup = HD52_3D_S.My.MyProject.Forms.FormSetup
                               Try
                                   ProgramTests.Connetti()
                                   Dim g = Main.GaugeContainer1
                                   Assert.True(Gui.Attendi(Function() Variabili.Head_2min >= 3), "records gathered")

                                   ' INS: the current speed as average, the running min and max.
                                   Main.RadioButton_INS.PerformClick()
                                   Assert.Equal("", g.Labels("Label6").Text)
                                   ProssimoRecord()
                                   Assert.Equal(g.NumericIndicators("WindSpeed").Value, g.NumericIndicators("wind_avg").Value)
                                   Assert.Equal({Variabili.wind_min, Variabili.wind_max}, {g.NumericIndicators("wind_min").Value, g.NumericIndicators("wind_max").Value})

                                   ' AVG 2 / 10 min: the statistics of the ring before this record.
                                   Dim modi As (Pulsante As RadioButton, Testo As String, Anello As Double(), Testa As Func(Of Integer))() = {
                                       (Main.RadioButton_AVG2, "2min", Variabili.Buffer_SPEED_2min, Function() Variabili.Head_2min),
                                       (Main.RadioButton_AVG10, "10min", Variabili.Buffer_SPEED_10min, Function() Variabili.Head_10min)}
                                   For Each m In modi
                                       m.Pulsante.PerformClick()
                                       Assert.Equal(m.Testo, g.Labels("Label6").Text)
                                       ProssimoRecord()
                                       Dim prima = m.Anello.Take(m.Testa.Invoke() - 1).ToList()
                                       Assert.Equal(prima.Average(), g.NumericIndicators("wind_avg").Value, 9)
                                       Assert.Equal({prima.Min(), prima.Max()}, {g.NumericIndicators("wind_min").Value, g.NumericIndicators("wind_max").Value})
                                   Next

                                   ' Direction 123 (override): the pointer on the opposite bearing,
                                   ' its 10-degree sector lit in both rings; then 300 lights sector 12.
                                   Dim settore = Function(n As Integer) g.CircularGauges("Default").Ranges("Range" & n).Visible
                                   setup.Num_DirectionTest.Value = 123D
                                   setup.Check_DirectionTest.Checked = True
                                   Assert.True(Gui.Attendi(Function() g.NumericIndicators("NumericIndicator1").Value = 123.0), "override shown")
                                   Assert.Equal(303.0, CType(g.CircularGauges("Default").Pointers("Pointer1"), Dundas.Gauges.WinControl.PointerBase).Value)
                                   Assert.True(settore(30) AndAlso settore(66))
                                   setup.Num_DirectionTest.Value = 300D
                                   Assert.True(Gui.Attendi(Function() settore(12) AndAlso settore(48)), "second sector lit")
                                   ' Sector 30's two minutes, and its 10-minute twin's ten, gone by.
                                   Invecchia(Variabili.tempo_esecuzione_2m(30), 121)
                                   Invecchia(Variabili.tempo_esecuzione_10m(66), 601)
                                   Assert.True(Gui.Attendi(Function() Not settore(30) AndAlso Not settore(66), 3000), "sector faded")
                                   Assert.True(settore(12) AndAlso settore(48))

                                   ' Zoom: the gauges take the whole window, and back.
                                   Dim larghezza = Main.Panel5.Width
                                   Dim altezza = Main.Panel5.Height
                                   Main.Button2.PerformClick()
                                   Gui.Pompa(200)
                                   Assert.True(Main.SplitContainer2.Panel1Collapsed AndAlso Main.SplitContainer3.Panel1Collapsed)
                                   Assert.False(Main.MenuStrip.Visible OrElse Main.ToolStrip1.Visible OrElse Main.StatusStrip.Visible)
                                   Assert.Equal(FormBorderStyle.None, Main.FormBorderStyle)
                                   Assert.True(Main.Panel5.Width > larghezza AndAlso Main.Panel5.Height > altezza)
                                   Main.Button2.PerformClick()
                                   Gui.Pompa(200)
                                   Assert.False(Main.SplitContainer2.Panel1Collapsed OrElse Main.SplitContainer3.Panel1Collapsed)
                                   Assert.True(Main.MenuStrip.Visible AndAlso Main.ToolStrip1.Visible AndAlso Main.StatusStrip.Visible)
                                   Assert.Equal({larghezza, altezza}, {Main.Panel5.Width, Main.Panel5.Height})

                                   ' The serial command panel shows and hides.
                                   Main.ViewSerialCommandToolStripMenuItem.PerformClick()
                                   Assert.False(Main.SplitContainer4.Panel2Collapsed)
                                   Assert.True(Main.ListBox_SerCmd.Visible)
                                   Main.ViewSerialCommandToolStripMenuItem.PerformClick()
                                   Assert.True(Main.SplitContainer4.Panel2Collapsed)
                               Finally
                                   If Not Main.MenuStrip.Visible Then Main.Button2.PerformClick()
                                   Main.SplitContainer4.Panel2Collapsed = True
                                   Main.ViewSerialCommandToolStripMenuItem.Checked = False
                                   Main.RadioButton_AVG2.Checked = True
                                   ChiudiSetup()
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' A running stopwatch made to show the given seconds more (its elapsed field: Mono "elapsed",
    ' .NET "_elapsed").
    Private Shared Sub Invecchia(ByVal orologio As Stopwatch, ByVal secondi As Integer)
        Dim campo = GetType(Stopwatch).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).First(Function(f) f.Name.TrimStart("_"c) = "elapsed")
        campo.SetValue(orologio, CLng(campo.GetValue(orologio)) + secondi * Stopwatch.Frequency)
    End Sub

End Class
