' The forms that draw through the third-party stand-ins, and the help viewer.
<Collection("Globals")>
Public Class DisplayFormsTests

    <Fact>
    Public Sub FormMonitor_NuovoRecord_UpdatesGaugesAndChart()
        Gui.Esegui(Sub()
                   Variabili.fg_panel_data_monitor = True
                   Variabili.fg_panel_monitor_monitor = True
                   ' ReDim without Preserve resets every monitor array to nine empty slots, 0 to
                   ' 8, so nothing is left over from earlier tests; only slot 0 is filled below.
                   ReDim Variabili.varMonitor(8), Variabili.varMonitorMIN(8), Variabili.varMonitorMAX(8)
                   ReDim Variabili.varDecimali(8), Variabili.varMonitorAuto(8), Variabili.varErrore(8)
                   ReDim Variabili.varTestoMonitor(8), Variabili.counter(8)
                   ReDim Variabili.varMonitorScalaMin(8), Variabili.varMonitorScalaMax(8)
                   Variabili.indiceMonitor = 0
                   Variabili.varMonitorAuto(0) = True
                   Variabili.varDecimali(0) = 2
                   Variabili.varTestoMonitor(0) = "Wind Speed"
                   Variabili.varErrore(0) = ""

                   Using f As New FormMonitor()
                       Dim gauges = CType(TestEnv.Privato(f, "gaugeContainer1"), Dundas.Gauges.WinControl.GaugeContainer)
                       Dim zg1 = CType(TestEnv.Privato(f, "zg1"), ZedGraph.ZedGraphControl)
                       f.SettingGraphic()
                       ' First record: value, minimum and maximum are all 3.456.
                       Variabili.varMonitor(0) = 3.456 : Variabili.varMonitorMIN(0) = 3.456 : Variabili.varMonitorMAX(0) = 3.456
                       f.NuovoRecord()
                       ' Second record: the minimum stays 3.456 and the maximum rises to 5.1.
                       Variabili.varMonitor(0) = 5.1 : Variabili.varMonitorMIN(0) = 3.456 : Variabili.varMonitorMAX(0) = 5.1
                       f.NuovoRecord()

                       Assert.Equal(5.1, gauges.NumericIndicators("Indicator4").Value)
                       ' The minimum 3.456, shown with varDecimali(0) = 2 decimals, reads 3.46.
                       Assert.Equal(3.46, gauges.NumericIndicators("NumericIndicator1").Value)
                       Assert.Equal(5.1, gauges.NumericIndicators("NumericIndicator2").Value)
                       ' Two records give two chart points; the first one's Y is 3.46, so the
                       ' chart holds the rounded value, not 3.456.
                       Assert.Equal(2, zg1.GraphPane.CurveList(0).Points.Count)
                       Assert.Equal(3.46, zg1.GraphPane.CurveList(0).Points(0).Y)

                       ' An error shows its text instead of the value and adds no point.
                       Variabili.varErrore(0) = "ERR 03"
                       ' A third record with an error set while the value is still 5.1.
                       f.NuovoRecord()
                       Assert.False(gauges.NumericIndicators("Indicator4").Visible)
                       Assert.Equal("ERR 03", gauges.Labels("Label2").Text)
                       ' Still two points after the error record.
                       Assert.Equal(2, zg1.GraphPane.CurveList(0).Points.Count)
                   End Using
                   End Sub)
    End Sub

    ' Mono's WebBrowser has no HTML engine here (its Url stays Nothing), so the page it loads
    ' cannot be read back: the form opens, and every language's page ships beside the program.
    <Fact>
    Public Sub FormHelpView_OpensWithTheHelpPagesBesideTheProgram()
        Gui.Esegui(Sub()
                   For Each lingua In {"ITA", "ENG", "FRA", "ESP"}
                       ' The language code is the message, so a failure names the missing page.
                       Assert.True(File.Exists(Path.Combine(Startup.GetAppDir(), "Help_HD52.3D-S", lingua, "Home.htm")), lingua)
                   Next
                   ' A code that is not one of the four shipped languages; the asserts below check
                   ' only the title and the client size.
                   Variabili.Language = "XXX"
                   Using f As New FormHelpView()
                       f.Show()
                       Assert.Equal("Help HD52.3D-S", f.Text)
                       Assert.Equal(New Drawing.Size(800, 600), f.ClientSize)
                   End Using
                   ' The language goes back to ITA so that the later tests in the Globals
                   ' collection start from it.
                   Variabili.Language = "ITA"
                   End Sub)
    End Sub

End Class
