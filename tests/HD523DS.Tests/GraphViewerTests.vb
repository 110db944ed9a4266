Imports System.Data
Imports System.Globalization

' The graph viewer (CreaGrafico and FormDisegnaGrafico) and its print, line width and colours,
' on a small .d32 made in the test as the monitor recorder writes it.
<Collection("Globals")>
Public Class GraphViewerTests

    ' Two variables, the AVG wind speed and the MAX pressure; the pressure of the second and fourth
    ' records is an error. The header ends its lines with CRLF, the records with LF, as the recorder
    ' does.
    ' Further records, one every 5 seconds, can follow.
    Private Shared Function FileD32(ByVal cartella As String, Optional ByVal altri As Integer = 0) As String
        Dim percorso = Path.Combine(cartella, "19012345 261214_101500.d32")
        File.WriteAllText(percorso,
            "[scarta],HD52.SL,19012345,0120000000USER01,48,MONITOR,1,2,1,,AVG Wind speed,,,m/s,,MAX Atmospheric pressure,,,hPa" & vbCrLf &
            "Err Code,Date,AVG Wind speed  ( m/s ),MAX Atmospheric pressure  ( hPa )" & vbCrLf &
            "00,26/12/14 10:15:00,      1.50,    1014.3" & vbLf &
            "00,26/12/14 10:15:05,      2.25,    ERR" & vbLf &
            "00,26/12/14 10:15:10,      3.00,    1014.9" & vbLf &
            "00,26/12/14 10:15:15,      2.75,    ERR" & vbLf &
            String.Concat(Enumerable.Range(1, altri).Select(Function(k) "00," & New Date(2026, 12, 14, 10, 15, 15).AddSeconds(5 * k).ToString("yy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture) & ",      2.00,    1014.5" & vbLf)))
        Return percorso
    End Function

    <Fact>
    Public Sub CreaGrafico_WritesTheThreeFiles_AndRefusesAFileThatIsNotD32()
        Gui.Esegui(Sub()
                       TestEnv.NewIniFolder()
                       Startup.Main()
                       Dim d32 = FileD32(Variabili.DirectoryDati)
                       Assert.True(CreaGrafico(d32, Path.GetFileName(d32)))

                       Dim base = Variabili.DirectoryIni & "graph/19012345 261214_101500"
                       Assert.Equal(base & ".xml", Variabili.pathXML.Replace("\", "/"))
                       Assert.Equal(d32, Variabili.pathGRAPH)
                       Assert.Equal({"AVG", "MAX"}, Variabili.strNameG)
                       Assert.Equal({"Wind speed", "Atmospheric pressure"}, Variabili.strVarG)
                       Assert.Equal({"m/s", "hPa"}, Variabili.strUnitG)
                       ' Averages start shown, minimums and maximums hidden.
                       Assert.Equal({True, False}, Variabili.fg_graph)
                       Assert.Equal("19012345", Variabili.SerialNumber_setup)
                       Assert.Equal("USER01", Variabili.UserCode_setup)

                       ' The graph's records: the error is a missing point, marked.
                       Dim grafico As New DataSet()
                       grafico.ReadXml(base & ".xml", XmlReadMode.ReadSchema)
                       Dim righe = grafico.Tables("Record").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(";", r.ItemArray.Select(Function(v) Convert.ToString(v, CultureInfo.InvariantCulture)))).ToList()
                       Dim mancante = ZedGraph.PointPair.Missing.ToString(CultureInfo.InvariantCulture)
                       Assert.Equal({"0;1;26/12/14 10:15:00;1.5;1014.3", "1;2;26/12/14 10:15:05;2.25;" & mancante, "0;3;26/12/14 10:15:10;3;1014.9", "1;4;26/12/14 10:15:15;2.75;" & mancante}, righe)
                       ' The table's records: the file's text, the error kept as ERR.
                       Dim tabella As New DataSet()
                       tabella.ReadXml(base & "_v.xml", XmlReadMode.ReadSchema)
                       righe = tabella.Tables("Record").Rows.Cast(Of DataRow)().Select(Function(r) String.Join(";", r.ItemArray)).ToList()
                       Assert.Equal({"1;00;26/12/14 10:15:00;1.50;1014.3", "2;00;26/12/14 10:15:05;2.25;ERR", "3;00;26/12/14 10:15:10;3.00;1014.9", "4;00;26/12/14 10:15:15;2.75;ERR"}, righe)
                       Assert.Equal("var1=AVG Wind speed  ( m/s )" & vbCrLf & "var2=MAX Atmospheric pressure  ( hPa )", File.ReadAllText(base & ".txt"))

                       ' A file that is not a .d32 is refused with a message.
                       Dim altro = Path.Combine(Variabili.DirectoryDati, "note.d32")
                       File.WriteAllText(altro, "just some notes" & vbCrLf & "on two lines" & vbCrLf)
                       Using d As New Dialoghi()
                           Assert.False(CreaGrafico(altro, "note.d32"))
                           Assert.Equal(1, d.Visti.Count)
                       End Using
                   End Sub)
    End Sub

    ' Opens the .d32 from the main window (Open data file), as a user does, and runs the checks
    ' while the viewer is on screen; the viewer is closed afterwards.
    Private Shared Sub ApriDaFinestraPrincipale(ByVal d32 As String, ByVal controlli As Action(Of FormDisegnaGrafico))
        Dim errore As Exception = Nothing
        Dim visto As Boolean = False
        Using file As New DialoghiComuni(DialoghiComuni.NomeFile(d32))
            Using orologio As New System.Windows.Forms.Timer With {.Interval = 200}
                AddHandler orologio.Tick, Sub()
                                              Dim f = Application.OpenForms.OfType(Of FormDisegnaGrafico).FirstOrDefault(Function(x) x.Visible)
                                              If f Is Nothing Then Exit Sub
                                              orologio.Stop()
                                              visto = True
                                              Try
                                                  controlli(f)
                                              Catch ex As Exception
                                                  errore = ex
                                              End Try
                                              If Not f.IsDisposed Then f.Close()
                                          End Sub
                orologio.Start()
                Main.ToolStripButton5.PerformClick()
            End Using
        End Using
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
        Assert.True(visto, "graph viewer shown")
    End Sub

    ' The file opens from the main window into the graph and the table; the
    ' variables can be hidden, shown and rescaled; the error row is listed and selectable.
    <Fact>
    Public Sub GraphViewer_OpensFromTheMainWindow_WithCurvesTableAndErrorRow()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia("/dev/ttyUSB13")
                           Try
                               Dim d32 = FileD32(Variabili.DirectoryMonitor)
                               ApriDaFinestraPrincipale(d32,
                                   Sub(f)
                                       Dim riquadro = f.zg1.GraphPane
                                       Assert.Equal(2, riquadro.CurveList.Count)
                                       Assert.Equal(4, riquadro.CurveList(0).Points.Count)
                                       Assert.True(riquadro.CurveList(0).IsVisible)
                                       Assert.False(riquadro.CurveList(1).IsVisible)

                                       ' The table, with the error as the file gives it; rows high
                                       ' enough for Mono to draw their text.
                                       Assert.Equal(4, f.dataGridView1.RowCount)
                                       Assert.Equal({"2", "00", "26/12/14 10:15:05", "2.25", "ERR"}, f.dataGridView1.Rows(1).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.FormattedValue)))
                                       Assert.InRange(f.dataGridView1.Rows(0).Height, 18, 100)

                                       ' The error rows are listed for the pressure only, and each
                                       ' one chosen selects its row of the table.
                                       Assert.False(f.cmb(0).Enabled)
                                       Assert.Equal({"[1]  2 @ 26/12/14 10:15:05", "[2]  4 @ 26/12/14 10:15:15"}, f.cmb(1).Items.Cast(Of String))
                                       Assert.Equal("2", f.lbl(1).Text)
                                       f.cmb(1).SelectedIndex = 1
                                       Assert.Equal(3, f.dataGridView1.CurrentCell.RowIndex)
                                       f.cmb(1).SelectedIndex = 0
                                       Assert.Equal(1, f.dataGridView1.CurrentCell.RowIndex)

                                       ' Hidden and shown.
                                       f.chk(1).Checked = True
                                       f.chk(0).Checked = False
                                       Assert.False(riquadro.CurveList(0).IsVisible)
                                       Assert.False(riquadro.YAxisList(0).IsVisible)
                                       Assert.True(riquadro.CurveList(1).IsVisible)
                                       Assert.True(riquadro.YAxisList(1).IsVisible)

                                       ' Rescaled: the axis chosen with its radio button takes the
                                       ' limits typed, and keeps them when hidden and shown again.
                                       f.rdb(1).Checked = True
                                       f.NumericUpDownMAX.Value = 1100D
                                       f.NumericUpDownMIN.Value = 900D
                                       Assert.Equal(1100.0, riquadro.YAxisList(1).Scale.Max)
                                       Assert.Equal(900.0, riquadro.YAxisList(1).Scale.Min)
                                       f.chk(1).Checked = False
                                       f.chk(1).Checked = True
                                       Assert.Equal(1100.0, riquadro.YAxisList(1).Scale.Max)
                                       Assert.Equal(900.0, riquadro.YAxisList(1).Scale.Min)

                                       ' Resized, the window lays its panels out again.
                                       f.Width += 100
                                       Assert.Equal(f.ClientSize.Width, f.splitContainer1.Width)
                                   End Sub)
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Print (the print dialog, the centring question, the preview of the table in pages),
    ' line width, curve, background and grid colours; the colours are kept for the next opening.
    ' Mono prints through a print server (CUPS) and has none here: the print server stand-in
    ' (stubs/printserver) gives it one printer with A4 pages.
    <Fact>
    Public Sub GraphViewer_PrintLineWidthAndColours_KeptForTheNextOpening()
        Gui.Esegui(Sub()
                       Dim d = ProgramTests.Avvia("/dev/ttyUSB13")
                       d.Dispose()
                       Try
                           ' 100 records: two pages of table.
                           Dim d32 = FileD32(Variabili.DirectoryMonitor, 96)
                           Dim viola = Color.FromArgb(128, 0, 128)
                           Dim sfondo = Color.FromArgb(255, 255, 224)
                           Dim griglia = Color.FromArgb(0, 0, 139)
                           ApriDaFinestraPrincipale(d32,
                               Sub(f)
                                   Dim dialogo = CType(TestEnv.Privato(f, "colorDialog1"), ColorDialog)
                                   Dim anteprima As PrintPreviewDialog = Nothing
                                   ' Print: the dialog confirmed, Yes to centring, then the
                                   ' preview of the table, closed.
                                   Using stampa As New ServerStampa()
                                       Using risposte As New Dialoghi("Yes")
                                           Using comuni As New DialoghiComuni(DialoghiComuni.Conferma(),
                                                                              Sub(p)
                                                                                  anteprima = CType(p, PrintPreviewDialog)
                                                                                  p.Close()
                                                                              End Sub)
                                               f.ToolStripButton1.PerformClick()
                                           End Using
                                           Assert.Equal({StringaTesto(1421)}, risposte.Visti)
                                       End Using
                                       Dim documento = CType(TestEnv.Privato(f, "MyPrintDocument"), Printing.PrintDocument)
                                       Assert.NotNull(anteprima)
                                       Assert.Same(documento, anteprima.Document)
                                       Assert.True(CBool(TestEnv.Privato(TestEnv.Privato(f, "MyDataGridViewPrinter"), "IsCenterOnPage")))

                                       ' The preview's pages, made again through the document's
                                       ' PrintPage: the title and the first rows on page 1, the
                                       ' rest on page 2; a second run gives the same pages.
                                       For volta = 1 To 2
                                           Dim pagine As New Printing.PreviewPrintController()
                                           documento.PrintController = pagine
                                           documento.Print()
                                           Dim inchiostro = pagine.GetPreviewPageInfo().Select(Function(p) Scuri(p.Image)).ToList()
                                           Assert.Equal(2, inchiostro.Count)
                                           Assert.InRange(inchiostro(1), 1, inchiostro(0) - 1)
                                       Next
                                   End Using

                                   ' Line width up and down for every curve.
                                   f.PiuToolStripMenuItem.PerformClick()
                                   Assert.All(f.myCurve, Sub(c) Assert.Equal(2.0F, c.Line.Width))
                                   f.MenoToolStripMenuItem.PerformClick()
                                   Assert.All(f.myCurve, Sub(c) Assert.Equal(1.0F, c.Line.Width))

                                   ' Curve, background and grid colours from the colour dialog.
                                   Using comuni As New DialoghiComuni(DialoghiComuni.Colore(dialogo, viola), DialoghiComuni.Colore(dialogo, sfondo), DialoghiComuni.Colore(dialogo, griglia))
                                       f.btn(0).PerformClick()
                                       f.ToolStripButton3.PerformClick()
                                       f.ToolStripButton4.PerformClick()
                                   End Using
                                   Dim riquadro = f.zg1.GraphPane
                                   Assert.Equal(viola.ToArgb, riquadro.CurveList(0).Color.ToArgb)
                                   Assert.Equal(viola.ToArgb, f.btn(0).BackColor.ToArgb)
                                   Assert.Equal(sfondo.ToArgb, riquadro.Chart.Fill.Color.ToArgb)
                                   Assert.Equal(griglia.ToArgb, riquadro.XAxis.MajorGrid.Color.ToArgb)
                                   Assert.All(riquadro.YAxisList, Sub(a) Assert.Equal(griglia.ToArgb, a.Color.ToArgb))
                                   f.ToolStripButton6.PerformClick()
                               End Sub)
                           Assert.Equal(viola.ToArgb.ToString, File.ReadAllText(Variabili.DirectoryIni & "ColorList.txt").Split(","c)(0))
                           Assert.Equal(sfondo.ToArgb & "," & griglia.ToArgb, File.ReadAllText(Variabili.DirectoryIni & "ColorGraph.txt"))

                           ' The next opening takes the curve and background colours back.
                           ApriDaFinestraPrincipale(d32,
                               Sub(f)
                                   Assert.Equal(viola.ToArgb, f.zg1.GraphPane.CurveList(0).Color.ToArgb)
                                   Assert.Equal(sfondo.ToArgb, f.zg1.GraphPane.Chart.Fill.Color.ToArgb)
                               End Sub)
                       Finally
                           ProgramTests.Chiudi()
                       End Try
                   End Sub)
    End Sub

    ' The dark pixels of a preview page, drawn on white.
    Private Shared Function Scuri(ByVal pagina As Image) As Integer
        Using immagine As New Bitmap(pagina.Width \ 4, pagina.Height \ 4)
            Using g = Graphics.FromImage(immagine)
                g.Clear(Color.White)
                g.DrawImage(pagina, 0, 0, immagine.Width, immagine.Height)
            End Using
            Dim n = 0
            For x = 0 To immagine.Width - 1
                For y = 0 To immagine.Height - 1
                    If immagine.GetPixel(x, y).GetBrightness() < 0.5F Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

End Class

' The print server stand-in (stubs/printserver), made the print server of this thread's libcups,
' which keeps one per thread.
Friend Class ServerStampa
    Implements IDisposable

    Private ReadOnly processo As Process

    <Runtime.InteropServices.DllImport("libcups.so.2")>
    Private Shared Sub cupsSetServer(<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal server As String)
    End Sub

    Public Sub New()
        Dim script = Path.Combine(TestEnv.Radice(), "stubs", "printserver", "cups_server.py")
        processo = Process.Start(New ProcessStartInfo("python3", """" & script & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        cupsSetServer("127.0.0.1:" & processo.StandardOutput.ReadLine().Split(" "c)(1))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' An empty name: the default server again.
        cupsSetServer("")
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        processo.Dispose()
    End Sub
End Class

' Answers the common dialogs that Mono draws as forms of its own (file, colour and print dialogs,
' print preview): each one shown gets the next queued answer, run inside its modal loop.
Friend Class DialoghiComuni
    Implements IDisposable

    Private ReadOnly risposte As New Queue(Of Action(Of Form))
    Private WithEvents orologio As New System.Windows.Forms.Timer With {.Interval = 200}

    Public Sub New(ParamArray ByVal risposte() As Action(Of Form))
        For Each r In risposte
            Me.risposte.Enqueue(r)
        Next
        orologio.Start()
    End Sub

    Private Sub orologio_Tick(sender As Object, e As EventArgs) Handles orologio.Tick
        ' A message box over the dialog is answered first (by Dialoghi).
        If Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().FullName.Contains("MessageBoxForm")) Then Exit Sub
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim nome = f.GetType().FullName
            If Not (nome.EndsWith("DialogForm") OrElse TypeOf f Is PrintPreviewDialog) OrElse Not f.Visible Then Continue For
            If risposte.Count = 0 Then Exit Sub
            risposte.Dequeue()(f)
        Next
    End Sub

    ' The file name typed in a file dialog, then Save or Open.
    Public Shared Function NomeFile(ByVal percorso As String) As Action(Of Form)
        Return Sub(f)
                   Dialoghi.Tutti(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = percorso
                   Dialoghi.Tutti(f).OfType(Of Button).First(Function(b) b.Visible AndAlso (b.Text = "Save" OrElse b.Text = "Open")).PerformClick()
               End Sub
    End Function

    ' The dialog confirmed as it is.
    Public Shared Function Conferma() As Action(Of Form)
        Return Sub(f) Dialoghi.Tutti(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
    End Function

    ' A colour chosen in the colour dialog (it shows the colour given to its component), then OK.
    Public Shared Function Colore(ByVal dialogo As ColorDialog, ByVal c As Color) As Action(Of Form)
        Return Sub(f)
                   dialogo.Color = c
                   Dialoghi.Tutti(f).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        orologio.Stop()
        orologio.Dispose()
    End Sub
End Class
