Imports System.Globalization

' Jobs 3, 4 and 9 of the main window: monitor setup, the monitor with its recording, and the
' attitude window, with the instrument stand-in.
<Collection("Globals")>
Public Class MonitorJobsTests

    ''' <summary>
    ''' The serial port name given to Strumento and to ProgramTests.Avvia by the setup, monitor and
    ''' attitude tests; the recorder test sets the program's globals directly and does not use it.
    ''' </summary>
    Private Const Porta As String = "/dev/ttyUSB12"

    ' Clicks what opens a modal window and runs the action inside that window's message loop: a
    ' Windows Forms timer made on the GUI thread before the click ticks there too. What the action
    ' raises is raised once the click has returned.
    Private Shared Sub NelModale(ByVal clic As Action, ByVal dentro As Action)
        ' Holds what the action raised, so that it is rethrown here after the click returns
        ' instead of escaping from the timer's handler inside the modal loop. If the window closes
        ' before the first tick, the action never runs and nothing is thrown.
        Dim errore As Exception = Nothing
        ' With 200 ms, the first tick comes after the click has begun the modal window's loop,
        ' which is the loop that pumps it; the actions still wait for the dialog to be visible
        ' before touching it.
        Dim orologio As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler orologio.Tick, Sub()
                                      ' Stopping before the action makes it run once. If the
                                      ' action lets messages run while it waits, a further tick
                                      ' would otherwise start it again inside itself.
                                      orologio.Stop()
                                      Try
                                          dentro()
                                      Catch ex As Exception
                                          errore = ex
                                      End Try
                                  End Sub
        ' The timer has to start before the click, because the click does not return until the
        ' modal window closes; a timer started afterwards would tick only after the window had
        ' gone.
        orologio.Start()
        clic()
        ' Reached once the modal window has closed, whether or not the tick came.
        orologio.Dispose()
        ' The original exception goes in as the inner one and its message is repeated on the outer
        ' one, so the test report shows what failed inside the window.
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
    End Sub

    ''' <summary>
    ''' Parses with the invariant culture so that "270.5" reads as 270.5 on any locale; Trim drops
    ''' the padding before recorded values, so "  1.50" gives 1.5. Text such as "ERR 05" throws,
    ''' which is why the recorder test compares those values as text.
    ''' </summary>
    Friend Shared Function Numero(ByVal campo As String) As Double
        Return Double.Parse(campo.Trim, CultureInfo.InvariantCulture)
    End Function

    ' Tools / Setup monitor lists the quantities of the connected model; a quantity's scale
    ' and the record interval edited there are written by Apply into SetupMonitor.txt.
    <Fact>
    Public Sub MonitorSetup_ListsTheModelsQuantities_ApplyWritesSetupMonitor()
        ' The three quantity names asserted after the dialog closes are the ones expected for this
        ' "--model 5" option.
        Using s As New Strumento("--model 5", Porta)
            ' Through Gui.Esegui the body runs on the thread that pumps the dialogs, so the timers
            ' that NelModale creates tick in their modal loops.
            Gui.Esegui(Sub()
                           Using d = ProgramTests.Avvia(s.Porta)
                               Try
                                   ProgramTests.Connetti()
                                   ' Read before the click, so that the action can reach the same
                                   ' instance the menu item shows.
                                   Dim dlg = HD52_3D_S.My.MyProject.Forms.FormSetupMonitor
                                   Dim grandezze As String() = Nothing
                                   ' The list of quantities is copied out inside the loop and
                                   ' checked only after the dialog has gone, so a wrong list
                                   ' cannot keep the dialog open.
                                   NelModale(Sub() Main.SetupToolStripMenuItem.PerformClick(),
                                             Sub()
                                                 Try
                                                     Assert.True(Gui.Attendi(Function() dlg.Visible), "setup monitor shown")
                                                     grandezze = dlg.ComboBox2.Items.Cast(Of String).ToArray()
                                                     dlg.ComboBox1.SelectedIndex = 0
                                                     ' With the third quantity selected, ComboBox3 index
                                                     ' 1 becomes the "1" at field 15 of the file after
                                                     ' Apply, the automatic pressure of the comment
                                                     ' below.
                                                     dlg.ComboBox2.SelectedIndex = 2
                                                     dlg.ComboBox3.SelectedIndex = 1
                                                     ' Moving back to wind direction only after pressure
                                                     ' has been changed shows that the scale box reloads
                                                     ' the values of the newly selected quantity.
                                                     dlg.ComboBox2.SelectedIndex = 1
                                                     ' The default scale of wind direction, as Startup writes it.
                                                     Assert.Equal(360D, dlg.NumericUpDown2.Value)
                                                     ' Index 0 with 90 and 270.5 is read back below as
                                                     ' "0", "90" and "270.5" in fields 6 to 8.
                                                     dlg.ComboBox3.SelectedIndex = 0
                                                     dlg.NumericUpDown1.Value = 90D
                                                     dlg.NumericUpDown2.Value = 270.5D
                                                     dlg.buttonApply.PerformClick()
                                                     ' Apply disables itself once it has written; the
                                                     ' file is read only after the dialog has exited.
                                                     Assert.False(dlg.buttonApply.Enabled)
                                                 Finally
                                                     ' Exit sits in Finally so a failed assertion still
                                                     ' ends the modal loop and lets the click return;
                                                     ' otherwise the test would block in the dialog.
                                                     dlg.buttonExit.PerformClick()
                                                 End Try
                                             End Sub)
                                   ' The expected names come from the dictionary, so the check
                                   ' follows whatever language is loaded; the order is the combo's
                                   ' own.
                                   Assert.Equal({Dizionario.StringaTesto(1456), Dizionario.StringaTesto(1457), Dizionario.StringaTesto(1463)}, grandezze)
                                   ' Only the second line of the file is checked; split on
                                   ' semicolons it has 30 fields.
                                   Dim riga = File.ReadAllLines(Variabili.DirectoryIni & "SetupMonitor.txt")(1).Split(";"c)
                                   Assert.Equal(30, riga.Length)
                                   Assert.Equal("1", riga(0))
                                   ' Wind direction fixed from 90 to 270.5, pressure automatic.
                                   Assert.Equal({"0", "90", "270.5"}, riga.Skip(6).Take(3))
                                   Assert.Equal("1", riga(15))
                                   ' The new file every hour, in seconds as the recorder counts it.
                                   Assert.Equal("1", riga(1))
                                   Assert.Equal(3600, Variabili.freqMemoFile)

                                   ' Without SetupMonitor.txt the dialog says so and starts from the
                                   ' defaults, which Apply writes again.
                                   File.Delete(Variabili.DirectoryIni & "SetupMonitor.txt")
                                   ' Assigning Nothing to a My.Forms property disposes the old
                                   ' dialog, and the next read builds a new one whose load finds
                                   ' no SetupMonitor.txt.
                                   HD52_3D_S.My.MyProject.Forms.FormSetupMonitor = Nothing
                                   Dim nuovo = HD52_3D_S.My.MyProject.Forms.FormSetupMonitor
                                   NelModale(Sub() Main.SetupToolStripMenuItem.PerformClick(),
                                             Sub()
                                                 Try
                                                     Assert.True(Gui.Attendi(Function() nuovo.Visible), "setup monitor shown")
                                                     nuovo.ComboBox2.SelectedIndex = 1
                                                     nuovo.ComboBox3.SelectedIndex = 1
                                                     nuovo.buttonApply.PerformClick()
                                                 Finally
                                                     nuovo.buttonExit.PerformClick()
                                                 End Try
                                             End Sub)
                                   ' The whole list must be exactly message 586, so the first
                                   ' Apply showed no message at all.
                                   Assert.Equal({Dizionario.StringaTesto(586)}, d.Visti)
                                   riga = File.ReadAllLines(Variabili.DirectoryIni & "SetupMonitor.txt")(1).Split(";"c)
                                   ' The defaults that are written again; fields 6 to 8 now hold
                                   ' "1", "0.0" and "360.0" instead of the values edited earlier.
                                   Assert.Equal({"5", "1", "0000", "0", "0.00", "60.00", "1", "0.0", "360.0"}, riga.Take(9))
                               Finally
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' Monitor from the setup dialog, recording every second from now: one window per
    ' quantity of the model, fed by the SM records, a .d32 file whose MIN/MAX columns bracket their
    ' AVG, a stop that asks first, and the file opened by the graph viewer.
    <Fact>
    Public Sub Monitor_ShowsAndRecordsTheModelsQuantities_StopsWhenConfirmed()
        Using s As New Strumento("--model 5", Porta)
            Gui.Esegui(Sub()
                           ' Only the start is needed here; the two stop questions are answered
                           ' and counted by Dialoghi below.
                           ProgramTests.Avvia(s.Porta).Dispose()
                           ' The answers are used in order: the first stop question gets No, which
                           ' must leave the monitor running, and the second gets Yes, which closes
                           ' it.
                           Using risposte As New Dialoghi("No", "Yes")
                               Try
                                   ProgramTests.Connetti()
                                   Dim dlg = HD52_3D_S.My.MyProject.Forms.FormSetupMonitor
                                   ' Results are captured into these locals inside the modal loops
                                   ' and asserted only after both windows have closed.
                                   Dim monitor As FormStartStopMonitor = Nothing
                                   Dim percorso As String = ""
                                   Dim finestre As String() = Nothing
                                   Dim pressione As Double, punti As Integer
                                   Dim graficoVisibile, apertoDopoNo, setupChiuso As Boolean
                                   NelModale(Sub() Main.SetupToolStripMenuItem.PerformClick(),
                                             Sub()
                                                 Try
                                                     Assert.True(Gui.Attendi(Function() dlg.Visible), "setup monitor shown")
                                                     dlg.ComboBox1.SelectedIndex = 0
                                                     ' The start time is set to the current hour and
                                                     ' minute through the private controls, so that
                                                     ' recording begins at once.
                                                     CType(TestEnv.Privato(dlg, "UpDown_HH"), NumericUpDown).Value = Now.Hour
                                                     CType(TestEnv.Privato(dlg, "UpDown_MIN"), NumericUpDown).Value = Now.Minute
                                                     ' The monitor button opens a second modal window
                                                     ' from inside the first one's loop; this inner timer
                                                     ' ticks in that inner loop.
                                                     NelModale(Sub() dlg.buttonMonitor.PerformClick(),
                                                               Sub()
                                                                   monitor = HD52_3D_S.My.MyProject.Forms.FormStartStopMonitor
                                                                   Try
                                                                       ' Counts the file's lines, giving 0 while the path
                                                                       ' is still empty or the file does not exist yet.
                                                                       Dim scritte = Function() If(percorso = "" OrElse Not File.Exists(percorso), 0, File.ReadAllLines(percorso).Length)
                                                                       Assert.True(Gui.Attendi(Function()
                                                                                                   ' The path is read again on each poll because it is
                                                                                                   ' filled only once recording has started.
                                                                                                   percorso = CStr(TestEnv.Privato(monitor, "pathFile"))
                                                                                                   ' Six lines are the two header lines plus the four
                                                                                                   ' records that the failure message names.
                                                                                                   Return scritte() >= 6
                                                                                               End Function, 20000), "four records written")
                                                                       ' Only the visible MDI children count as the windows
                                                                       ' for each quantity.
                                                                       Dim figli = monitor.MdiChildren.Cast(Of FormMonitor).Where(Function(f) f.Visible).ToList()
                                                                       finestre = figli.Select(Function(f) f.Text).OrderBy(Function(t) t).ToArray()
                                                                       ' After this toolbar click and 1.5 s of message
                                                                       ' pumping, the pressure window's chart panel is
                                                                       ' expected to be open and drawing points.
                                                                       monitor.toolbarMonitor.PerformClick()
                                                                       Gui.Pompa(1500)
                                                                       Dim p = figli.First(Function(f) f.Text = Variabili.strAtmPressure)
                                                                       pressione = CType(TestEnv.Privato(p, "gaugeContainer1"), Dundas.Gauges.WinControl.GaugeContainer).NumericIndicators("Indicator4").Value
                                                                       Dim zg = CType(TestEnv.Privato(p, "zg1"), ZedGraph.ZedGraphControl)
                                                                       punti = zg.GraphPane.CurveList(0).Points.Count
                                                                       graficoVisibile = Not CType(TestEnv.Privato(p, "splitContainer1"), SplitContainer).Panel2Collapsed
                                                                       ' This first stop is answered No, so the monitor and
                                                                       ' fg_monitor are expected to stay as they were.
                                                                       monitor.ExitToolStripButton.PerformClick()
                                                                       apertoDopoNo = monitor.Visible AndAlso Variabili.fg_monitor
                                                                   Finally
                                                                       ' After the No this is the normal path for the
                                                                       ' second stop, the one answered Yes; IsDisposed
                                                                       ' guards against clicking a window that has already
                                                                       ' closed.
                                                                       If Not monitor.IsDisposed Then monitor.ExitToolStripButton.PerformClick()
                                                                   End Try
                                                               End Sub)
                                                     setupChiuso = Not dlg.Visible
                                                 Finally
                                                     ' If the setup dialog is still up, it is enabled
                                                     ' again before Close so that the outer click can
                                                     ' return.
                                                     If dlg.Visible Then
                                                         dlg.Enabled = True
                                                         dlg.Close()
                                                     End If
                                                 End Try
                                             End Sub)
                                   ' Both sides are sorted, so the order in which the MDI children
                                   ' were created does not matter.
                                   Assert.Equal({Variabili.strWindSpeed, Variabili.strWindAzimuth, Variabili.strAtmPressure}.OrderBy(Function(t) t), finestre)
                                   Assert.InRange(pressione, 1010.0, 1016.0)
                                   ' The lower bound is the four records already seen in the file.
                                   Assert.InRange(punti, 4, 900)
                                   Assert.True(graficoVisibile, "chart panel shown")
                                   Assert.True(apertoDopoNo, "No keeps the monitor running")
                                   Assert.Equal(2, risposte.Visti.Count)
                                   Assert.True(monitor.IsDisposed, "Yes closes the monitor")
                                   Assert.False(Variabili.fg_monitor)
                                   Assert.True(setupChiuso, "setup dialog closed with the monitor")

                                   ' The file: in DirectoryMonitor, named after the serial number, one line a second.
                                   Assert.StartsWith(Variabili.DirectoryMonitor & "\19012345 ", percorso)
                                   Dim righe = File.ReadAllLines(percorso)
                                   ' The second line holds the column titles. Columns 2 to 4 are
                                   ' the AVG of varTestoMonitor entries 0, 1 and 4, and 5 and 6
                                   ' are the MIN and MAX of entry 0.
                                   Dim titoli = righe(1).Split(","c)
                                   Assert.Equal({"Err Code", "Date", "AVG " & Variabili.varTestoMonitor(0), "AVG " & Variabili.varTestoMonitor(1), "AVG " & Variabili.varTestoMonitor(4),
                                                 "MIN " & Variabili.varTestoMonitor(0), "MAX " & Variabili.varTestoMonitor(0)}, titoli.Take(7))
                                   ' Column 1 is each record's time. Consecutive gaps must include
                                   ' a 1 s step and none shorter, so a repeated time, a 0 s gap,
                                   ' fails.
                                   Dim ore = righe.Skip(2).Select(Function(r) Date.ParseExact(r.Split(","c)(1), "yy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture)).ToList()
                                   Dim passi = ore.Zip(ore.Skip(1), Function(x, y) (y - x).TotalSeconds).ToList()
                                   Assert.Contains(1.0, passi)
                                   Assert.True(passi.Min() >= 1.0)
                                   For Each r In righe.Skip(2)
                                       Dim c = r.Split(","c)
                                       ' Every data row must have as many fields as there are
                                       ' titles.
                                       Assert.Equal(titoli.Length, c.Length)
                                       ' Wind speed and pressure: MIN <= AVG <= MAX, wind speed with its 2 decimals.
                                       Assert.Matches("^ *\d+\.\d\d$", c(5))
                                       ' For example, an AVG of 1.50 with a MIN of 1.20 and a MAX
                                       ' of 1.80 passes; columns 9 and 10 bracket the pressure AVG
                                       ' of column 4 in the same way.
                                       Assert.InRange(Numero(c(2)), Numero(c(5)), Numero(c(6)))
                                       Assert.InRange(Numero(c(4)), Numero(c(9)), Numero(c(10)))
                                   Next

                                   ' The recorded file opens in the graph viewer, one point a record.
                                   Dim nome = Path.GetFileName(percorso.Replace("\", "/"))
                                   ' The private reader is called by reflection and must return
                                   ' True for the file just recorded.
                                   Assert.True(CBool(Main.GetType().GetMethod("LetturaParametriFile", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Main, {percorso})))
                                   ' The viewer is fed through these globals and CreaGrafico
                                   ' before the form is built.
                                   Variabili.FileNomeReportVisualizza = percorso
                                   Variabili.TestoFileMonitor = nome
                                   Assert.True(CreaGrafico(percorso, nome))
                                   Using grafico As New FormDisegnaGrafico()
                                       grafico.Show()
                                       Gui.Pompa(500)
                                       ' The chart has one point per data row: the file's lines
                                       ' minus the two header lines.
                                       Assert.Equal(righe.Length - 2, grafico.zg1.GraphPane.CurveList(0).Points.Count)
                                   End Using
                               Finally
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' The recorder's data line for every model code: each AVG, MIN and MAX value sits under its
    ' own title of the header's second line, and a measure reading ERR gives its text in all three.
    <Fact>
    Public Sub Recorder_PutsEachValueUnderItsTitle_ForEveryModel()
        Gui.Esegui(Sub()
                       ' A fresh configuration folder and Startup.Main give every run the same
                       ' defaults, and a new temporary folder keeps the .d32 files of different
                       ' runs apart.
                       TestEnv.NewIniFolder()
                       Startup.Main()
                       Dim cartella = Path.Combine(Path.GetTempPath(), "hd52tests", Guid.NewGuid().ToString("N"))
                       Directory.CreateDirectory(cartella)
                       Variabili.DirectoryMonitor = cartella
                       Variabili.InfoStrumento.InstrSN = "19012345"
                       Variabili.InfoStrumento.UserID = "USER01"
                       ' Short names for the quantities keep the titles that are compared below
                       ' small.
                       Variabili.strWindSpeed = "WS" : Variabili.strWindAzimuth = "WD" : Variabili.strT = "T" : Variabili.strRH = "RH" : Variabili.strAtmPressure = "P"
                       Variabili.strPyranometer = "SR" : Variabili.strDP = "DP" : Variabili.strTotalRainFall = "RAIN" : Variabili.strRainRate = "RATE"
                       ' Nine values, one per measure; the fourth reads as ERR so that its text
                       ' must be copied unchanged into every column that carries it.
                       Dim valori = {"11", "22", "33", "ERR 05", "55", "66", "77", "88", "99"}
                       Variabili.newDataMonitor = Now.ToString("yy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture)
                       ' The record is the date followed by the nine values, separated by
                       ' semicolons.
                       Variabili.NewRecord = Variabili.newDataMonitor & ";" & String.Join(";", valori)
                       For codice = 0 To 29
                           Variabili.InfoStrumento.InstrCode = codice
                           ' A different DataFile gives each model code its own file, read back by
                           ' the name built as the serial number, a space, DataFile and ".d32".
                           Variabili.DataFile = "codice" & codice
                           ' Emptied before each code, so every tick starts from the same state
                           ' whatever the previous code's tick left there.
                           Variabili.oldDataMonitor = ""
                           Using m As New FormStartStopMonitor()
                               ' The private tick is called once by reflection instead of waiting
                               ' for the form's timer.
                               m.GetType().GetMethod("timer1_Tick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(m, {Nothing, EventArgs.Empty})
                               Dim righe = File.ReadAllLines(Path.Combine(cartella, "19012345 codice" & codice & ".d32"))
                               Dim titoli = righe(1).Split(","c)
                               Dim dati = righe(2).Split(","c)
                               Assert.True(titoli.Length = dati.Length, "model " & codice & ": " & righe(1) & " / " & righe(2))
                               For j = 2 To titoli.Length - 1
                                   Dim t = titoli(j)
                                   ' Substring(4) drops the four-character "AVG ", "MIN " or "MAX
                                   ' ". The rest is looked up in varTestoMonitor, and its index
                                   ' picks the value sent; for example, a rest found at index 4
                                   ' expects valori(4), "55". A blank title, or a rest that is not
                                   ' found, expects an empty field.
                                   Dim k = If(t = "", -1, Array.IndexOf(Variabili.varTestoMonitor, t.Substring(4)))
                                   Dim atteso = If(k < 0, "", valori(k))
                                   Dim letto = dati(j).Trim
                                   ' Numbers are compared after parsing, so "  22.00" becomes
                                   ' "22"; ERR text and empty fields are compared as they are.
                                   If atteso <> "" AndAlso Not atteso.StartsWith("ERR") Then letto = Numero(letto).ToString(CultureInfo.InvariantCulture)
                                   Assert.True(atteso = letto, "model " & codice & ", column '" & t & "': " & dati(j))
                               Next
                           End Using
                       Next
                   End Sub)
    End Sub

    ' The attitude window of an HD51 with compass follows roll (field 6), pitch (field 7) and
    ' compass (field 10) of the SM records, as the stand-in logs them.
    <Fact>
    Public Sub Attitude_FollowsRollPitchAndCompassOfTheSMRecords()
        ' The options ask for an HD51 with a compass, the case in which the attitude button is
        ' expected to be enabled.
        Using s As New Strumento("--hd51 1 --compass", Porta)
            Gui.Esegui(Sub()
                           Using d = ProgramTests.Avvia(s.Porta)
                               Try
                                   ProgramTests.Connetti()
                                   Assert.True(Gui.Attendi(Function() Main.ToolStripButton7.Enabled), "attitude button enabled")
                                   Main.ToolStripButton7.PerformClick()
                                   Dim a = HD52_3D_S.My.MyProject.Forms.Attitude
                                   Assert.True(a.Visible)
                                   ' The tuple follows the SM fields 6, 7 and 10, so the Y gauge
                                   ' is compared with roll and the X gauge with pitch.
                                   Dim mostrato = Function() (a.GaugeTilt_Y.NumericIndicators("Tilt_Y").Value, a.GaugeTilt_X.NumericIndicators("Tilt_X").Value, a.GaugeCompass.NumericIndicators("Compass").Value)
                                   Dim visti As New HashSet(Of (Double, Double, Double))
                                   ' Each value shown is that of one SM record; at least two different ones go by.
                                   Assert.True(Gui.Attendi(Function()
                                                               ' The records are read again on each poll, since
                                                               ' more of them arrive while waiting.
                                                               Dim inviati = s.RecordSM().Select(Function(c) (Numero(c(6)), Numero(c(7)), Numero(c(10))))
                                                               Dim v = mostrato()
                                                               ' A reading counts only when the three gauges match
                                                               ' one record and the attitude indicator shows the
                                                               ' same roll and pitch. The HashSet counts repeats
                                                               ' once, so two entries mean the display has changed.
                                                               If inviati.Contains(v) AndAlso CDbl(a.AttitudeIndicator1.CurrentRoll) = v.Item1 AndAlso CDbl(a.AttitudeIndicator1.CurrentPitch) = v.Item2 Then visti.Add(v)
                                                               Return visti.Count >= 2
                                                           End Function, 20000), "attitude follows the records: " & mostrato().ToString())
                                   a.Hide()
                               Finally
                                   ' The program is closed in Finally even when the wait fails,
                                   ' before the object Avvia returned is disposed.
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

End Class
