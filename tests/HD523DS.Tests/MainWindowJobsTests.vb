' The jobs of the main window that need no instrument data (the data folder, opening and
' deleting files, the Tools and Help dialogs, the languages, the View toggles and Exit), run
' through the main window as a user runs them.
<Collection("Globals")>
Public Class MainWindowJobsTests

    Private Const PORTA As String = "/dev/ttyUSB11"

    Private Shared Function Nomi() As String()
        Return Main.lv1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ' The user picks a folder in the upper tree (ExpTree2); the lower tree takes it as its root and
    ' the list shows what it holds.
    Private Shared Sub Mostra(ByVal cartella As String)
        Main.lv1.Items.Clear()
        Main.ExpTree2.ExpandANode(ExpTreeLib.CShItem.GetCShItem(cartella), True)
        Assert.True(Gui.Attendi(Function() Main.lv1.Items.Count > 0), "folder listed")
    End Sub

    Private Shared Sub Seleziona(ParamArray ByVal nomiScelti() As String)
        For Each i As ListViewItem In Main.lv1.Items
            i.Selected = nomiScelti.Contains(i.Text)
        Next
    End Sub

    Private Shared Sub ClicColonna(ByVal colonna As Integer)
        GetType(ListView).GetMethod("OnColumnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(Main.lv1, {New ColumnClickEventArgs(colonna)})
    End Sub

    ' Runs the click that opens a modal window of type T. A timer made on the GUI thread finds the
    ' window while its modal loop runs, hands it to controlla and closes it; a window of another
    ' type is closed after 20 s. Returns whether a T was shown.
    Private Shared Function Modale(Of T As Form)(ByVal clic As Action, Optional ByVal controlla As Action(Of T) = Nothing) As Boolean
        Dim visto As Boolean = False
        Dim errore As Exception = Nothing
        Dim fine = Now.AddSeconds(20)
        Using orologio As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler orologio.Tick,
                Sub()
                    Dim aperte = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.Modal).ToList()
                    Dim f = aperte.OfType(Of T).FirstOrDefault()
                    If f IsNot Nothing Then
                        orologio.Stop()
                        visto = True
                        Try
                            If controlla IsNot Nothing Then controlla(f)
                        Catch ex As Exception
                            errore = ex
                        End Try
                        If f.Visible Then f.Close()
                    ElseIf Now > fine Then
                        orologio.Stop()
                        aperte.ForEach(Sub(x) x.Close())
                    End If
                End Sub
            orologio.Start()
            clic()
            orologio.Stop()
        End Using
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
        Return visto
    End Function

    ' A monitor file as FormStartStopMonitor records it for an HD52.3D (model code 0: wind speed and
    ' direction, averages then min/max pairs), with three records.
    Private Shared Function ScriviD32(ByVal cartella As String) As String
        Dim percorso = Path.Combine(cartella, "19012345 240501_100000.d32")
        File.WriteAllText(percorso,
            "[scarta],HD52.3D,19012345,0120000000USER01,48,MONITOR,1,5,1," &
            ",AVG Wind speed,,,m/s,,AVG Wind direction,,,°,,MIN Wind speed,,,m/s,,MAX Wind speed,,,m/s" &
            ",,MIN Wind direction,,,°,,MAX Wind direction,,,°" & vbCrLf &
            "Err Code,Date,AVG Wind speed  ( m/s ),AVG Wind direction  ( ° ),MIN Wind speed  ( m/s )," &
            "MAX Wind speed  ( m/s ),MIN Wind direction  ( ° ),MAX Wind direction  ( ° )" & vbCrLf, Text.Encoding.UTF8)
        File.AppendAllText(percorso,
            "00,24/05/01 10:00:00,      1.23,       180,      1.00,      1.50,       170,       190" & vbCrLf &
            "00,24/05/01 10:00:05,      2.34,       185,      2.00,      2.80,       175,       195" & vbCrLf &
            "00,24/05/01 10:00:10,      3.45,       190,      3.10,      3.90,       180,       200" & vbCrLf, Text.Encoding.ASCII)
        Return percorso
    End Function

    ' Browsing, with ListViewColumnSorter: the tree takes the data folder, the list shows folders then
    ' files with size, type and date, a column sorts by its text ignoring case both ways, and a .d32
    ' fills the preview.
    <Fact>
    Public Sub Browse_ListsTheDataFolder_SortsColumnsBothWays_AndPreviewsAD32()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Try
                               Dim dati = Variabili.DirectoryDati
                               Directory.CreateDirectory(dati & "Vecchi")
                               File.WriteAllText(dati & "b.txt", New String("x"c, 3000))
                               File.WriteAllText(dati & "A.rpt", "r")
                               Dim d32 = ScriviD32(Variabili.DirectoryMonitor)

                               Mostra(dati)
                               Assert.Equal(dati.TrimEnd("/"c), Main.ExpTree1.RootItem.Path.TrimEnd("/"c))
                               Assert.Equal({"Monitor", "Vecchi", "A.rpt", "b.txt"}, Nomi())
                               Dim b = Main.lv1.Items(3)
                               Assert.Equal({"b.txt", "3 KB", "TXT File", CStr(File.GetLastWriteTime(dati & "b.txt"))},
                                            b.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray())
                               Assert.Equal("1 Bytes", Main.lv1.Items(2).SubItems(1).Text)

                               ClicColonna(0)
                               Assert.Equal({"A.rpt", "b.txt", "Monitor", "Vecchi"}, Nomi())
                               ClicColonna(0)
                               Assert.Equal({"Vecchi", "Monitor", "b.txt", "A.rpt"}, Nomi())
                               ' Another column starts ascending again.
                               ClicColonna(2)
                               Assert.Equal({"File folder", "File folder", "RPT File", "TXT File"},
                                            Main.lv1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray())

                               Main.IconeToolStripMenuItem.PerformClick()
                               Assert.Equal(View.LargeIcon, Main.lv1.View)
                               Main.DettagliToolStripMenuItem.PerformClick()
                               Assert.Equal(View.Details, Main.lv1.View)
                               Main.ToolStripButton3.PerformClick()
                               Assert.Equal(4, Main.lv1.Items.Count)

                               ' Open on a folder goes down into it.
                               Seleziona("Monitor")
                               Main.ToolStripMenuItem2.PerformClick()
                               Assert.True(Gui.Attendi(Function() Nomi().SequenceEqual({Path.GetFileName(d32)})), "Monitor listed")
                               Seleziona(Path.GetFileName(d32))
                               Assert.True(Main.Panel2.Visible)
                               Assert.Equal(d32, Main.Label50.Text)
                               Assert.Equal({"HD52.3D", "19012345", "01.20", "USER01", "24/05/01 10:00:00", "24/05/01 10:00:10", "3"},
                                            {Main.Label2.Text, Main.Label4.Text, Main.Label6.Text, Main.Label8.Text, Main.Label10.Text, Main.Label12.Text, Main.Label14.Text})
                               Assert.Equal(8, Main.ListBox1.Items.Count)
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Open sends a .d32 to the graph viewer and a .rpt to the report view. Any other file
    ' goes to Process.Start, which under Mono 6.8 opens no document (Win32Exception "Access denied",
    ' mono/mono#17204, even with xdg-open present); the handler swallows it, so nothing opens.
    <Fact>
    Public Sub OpenFile_D32OpensTheGraph_RptTheReport_OtherFilesNeither()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Try
                               Dim dati = Variabili.DirectoryDati
                               Dim d32 = ScriviD32(dati)
                               File.WriteAllText(dati & "prova.rpt", "Report di prova")
                               File.WriteAllText(dati & "note.txt", "nota")
                               Mostra(dati)

                               Seleziona("prova.rpt")
                               Assert.True(Modale(Of FormVisualizzaReport)(Sub() Main.ToolStripMenuItem2.PerformClick(),
                                   Sub(f)
                                       Assert.Equal(Dizionario.StringaTesto(272), f.Text)
                                       Assert.Equal("Report di prova", f.TextBox1.Text)
                                   End Sub), "report view")

                               Seleziona(Path.GetFileName(d32))
                               Assert.True(Modale(Of FormDisegnaGrafico)(Sub() Main.ToolStripMenuItem2.PerformClick(),
                                   Sub(f) Assert.Contains(Path.GetFileName(d32), f.Text)), "graph viewer")
                               ' The wait cursor of the loading goes once the viewer is closed.
                               Assert.Equal(Cursors.Default, Main.Cursor)

                               Seleziona("note.txt")
                               Assert.False(Modale(Of Form)(Sub() Main.ToolStripMenuItem2.PerformClick()))
                               Assert.Empty(d.Visti)
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Delete: the question names what goes; No keeps it, Yes removes a file, a folder with
    ' what it holds, every selected file, or every selected folder and file.
    <Fact>
    Public Sub Delete_AsksFirst_ThenRemovesTheFileTheFolderOrEverySelectedFile()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           d.Dispose()
                           Try
                               Dim dati = Variabili.DirectoryDati
                               For Each f In {"a.txt", "b.txt", "c.txt", "d.txt"}
                                   File.WriteAllText(dati & f, f)
                               Next
                               For Each c In {"Nuovi", "Vecchi"}
                                   Directory.CreateDirectory(dati & c)
                                   File.WriteAllText(dati & c & "/x.txt", "x")
                               Next

                               Dim casi = {
                                   (Scelti:={"a.txt"}, Risposta:="No", Nominato:="'a.txt'", Restano:={"a.txt", "b.txt", "c.txt", "d.txt", "Nuovi", "Vecchi"}),
                                   (Scelti:={"a.txt"}, Risposta:="Yes", Nominato:="'a.txt'", Restano:={"b.txt", "c.txt", "d.txt", "Nuovi", "Vecchi"}),
                                   (Scelti:={"Vecchi"}, Risposta:="Yes", Nominato:="'Vecchi'", Restano:={"b.txt", "c.txt", "d.txt", "Nuovi"}),
                                   (Scelti:={"b.txt", "Nuovi"}, Risposta:="Yes", Nominato:=" 2 ", Restano:={"c.txt", "d.txt"}),
                                   (Scelti:={"c.txt", "d.txt"}, Risposta:="Yes", Nominato:=" 2 ", Restano:=New String() {})}
                               For Each c In casi
                                   Mostra(dati)
                                   Seleziona(c.Scelti)
                                   Using domande As New Dialoghi(c.Risposta)
                                       Main.ToolStripMenuItem4.PerformClick()
                                       Assert.Contains(c.Nominato, domande.Visti.Single())
                                   End Using
                                   Dim presenti = Directory.GetFileSystemEntries(dati).Select(Function(p) Path.GetFileName(p)).Where(Function(n) n <> "Monitor")
                                   Assert.Equal(c.Restano, presenti.OrderBy(Function(n) n).ToArray())
                               Next
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Serial settings: the dialog writes LastCOM.txt in the form the main window
    ' reads, so the status bar shows the chosen port and the next Connect opens it; connected, the
    ' instrument info shows what the instrument told.
    <Fact>
    Public Sub SerialSettings_StatusBarAndNextConnectUseThePort_ThenInstrumentInfo()
        Using s As New Strumento("--model 5", PORTA)
            Gui.Esegui(Sub()
                           Using d = ProgramTests.Avvia("/dev/ttyHA0")
                               Try
                                   Assert.True(Gui.Attendi(Function() Main.toolStripSerialStatus.Text = "/dev/ttyHA0 115200-8N2"), "old port shown")
                                   Main.ToolStripMenuItem1.PerformClick()
                                   Dim f = HD52_3D_S.My.MyProject.Forms.FormImpostaConnessioneSeriale
                                   Assert.True(f.Visible)
                                   Assert.Equal("/dev/ttyHA0", f.ComboBox1.Text)
                                   Assert.Contains(PORTA, f.ComboBox1.Items.Cast(Of String))
                                   f.ComboBox1.Text = PORTA
                                   f.ComboBox2.Text = "115200"
                                   f.Button1.PerformClick()
                                   Assert.True(Gui.Attendi(Function() Main.toolStripSerialStatus.Text = PORTA & " 115200-8N2"), "new port shown")

                                   ProgramTests.Connetti()
                                   Assert.Equal(PORTA, Main.SerialPort1.PortName)
                                   Assert.True(Modale(Of FormInfoStrumento)(Sub() Main.InfoStrumentoToolStripMenuItem.PerformClick(),
                                       Sub(i)
                                           Dim valori = i.ListView1.Items.Cast(Of ListViewItem).Select(Function(x) x.SubItems(1).Text).ToList()
                                           Assert.Contains(Variabili.model(4), valori)
                                           Assert.Contains("19012345", valori)
                                           Assert.Contains(valori, Function(v) v.Contains("01.20"))
                                           i.Button1.PerformClick()
                                       End Sub), "instrument info")
                                   ProgramTests.Disconnetti()
                               Finally
                                   ProgramTests.Chiudi()
                               End Try
                           End Using
                       End Sub)
        End Using
    End Sub

    ' Working folder: the dialog writes DirUser.txt in the form Startup reads, the
    ' tree moves to the folder, and the next start keeps it (Startup resets DirUser.txt to its
    ' default when it cannot find the folder).
    <Fact>
    Public Sub WorkingFolder_MovesTheTree_AndTheNextStartReadsIt()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Try
                               Dim ini = Variabili.DirectoryIni
                               Dim nuova = Path.Combine(Path.GetDirectoryName(ini.TrimEnd("/"c)), "altrove")
                               Directory.CreateDirectory(nuova)
                               File.WriteAllText(Path.Combine(nuova, "x.txt"), "x")
                               Assert.True(Modale(Of FormCartellaDiLavoro)(Sub() Main.CartellaDiLavoroToolStripMenuItem.PerformClick(),
                                   Sub(f)
                                       Assert.Equal(Variabili.DirectoryDati, f.TextBox1.Text)
                                       f.TextBox1.Text = nuova
                                       f.Button1.PerformClick()
                                   End Sub), "working folder dialog")
                               Dim scelta = nuova & "\"
                               Assert.Equal(scelta, Variabili.DirectoryDati)
                               Assert.True(Gui.Attendi(Function() Nomi().SequenceEqual({"Monitor", "x.txt"})), "tree moved")

                               Variabili.DirectoryMonitor = TestEnv.MonitorSubfolder
                               Variabili.DirectoryDati = ""
                               Startup.Main()
                               Assert.Equal(scelta, Variabili.DirectoryDati)
                               Assert.Equal("USERPATH=" & scelta, File.ReadAllText(ini & "DirUser.txt"))
                               Assert.Equal(scelta & TestEnv.MonitorSubfolder, Variabili.DirectoryMonitor)
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' About and Licence: the About box is the splash screen with its close button; the
    ' licence is the Italian text in Italian and the English one in any other language.
    <Fact>
    Public Sub AboutAndLicence()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Try
                               Assert.True(Modale(Of FormSplashScreen)(Sub() Main.AboutToolStripMenuItem.PerformClick(),
                                   Sub(f)
                                       Assert.True(f.Button1.Visible)
                                       Assert.StartsWith("V", f.Label2.Text)
                                       f.Button1.PerformClick()
                                   End Sub), "about")

                               Dim ini = Variabili.DirectoryIni
                               File.WriteAllText(ini & "License_ITA.txt", "Licenza d'uso")
                               File.WriteAllText(ini & "License_ENG.txt", "Licence")
                               For Each c In {("ITA", "Licenza d'uso"), ("ENG", "Licence"), ("ESP", "Licence")}
                                   Variabili.Language = c.Item1
                                   Assert.True(Modale(Of FormLicenza)(Sub() Main.LicenzaToolStripMenuItem.PerformClick(),
                                       Sub(f) Assert.Equal(c.Item2, f.TextBox1.Text)), c.Item1)
                               Next
                           Finally
                               Variabili.Language = "ITA"
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Each language item, in the Tools menu and in the toolbar's flag menu, switches the texts
    ' of the main window at once and writes Language.txt, which the next start reads.
    <Fact>
    Public Sub Language_EachItemSwitchesTheTexts_AndTheNextStartUsesIt()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Try
                               Dim testi = New Dictionary(Of String, String()) From {
                                   {"ITA", {"Visualizza", "Nome", "Connetti", "Primo campione"}},
                                   {"ENG", {"View", "Name", "Connect", "First sample"}},
                                   {"FRA", {"Affichage", "Nom", "Connecter", "Premier échantillon"}},
                                   {"ESP", {"Ver", "Nombre", "Conectar", "Primera muestra"}}}
                               Dim casi = {
                                   (Main.FranchToolStripMenuItem, "FRA"), (Main.SpanishToolStripMenuItem, "ESP"),
                                   (Main.EnglishToolStripMenuItem, "ENG"), (Main.ItalianToolStripMenuItem, "ITA"),
                                   (Main.FrenchToolStripMenuItem, "FRA"), (Main.SpainToolStripMenuItem, "ESP"),
                                   (Main.EnglishToolStripMenuItem1, "ENG"), (Main.ItalyToolStripMenuItem, "ITA")}
                               For Each c In casi
                                   c.Item1.PerformClick()
                                   Assert.Equal(testi(c.Item2), {Main.ViewMenu.Text, Main.ColumnHeaderName.Text, Main.toolStripButton12.Text, Main.Label9.Text})
                                   Assert.Equal(c.Item2, File.ReadAllText(Variabili.DirectoryIni & "Language.txt").Trim())

                                   Variabili.DirectoryMonitor = TestEnv.MonitorSubfolder
                                   Startup.Main()
                                   Assert.Equal(c.Item2, Variabili.Language)
                                   Assert.Equal(testi(c.Item2)(1), Dizionario.StringaTesto(581))
                               Next
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' The View items hide and show the toolbar, the status bar and the tree, and they stay
    ' so while the disconnected window refreshes itself every tick.
    <Fact>
    Public Sub ViewToggles_HideAndShowToolbarStatusBarAndTree()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Try
                               Dim casi = {
                                   (Main.ToolBarToolStripMenuItem, New Func(Of Boolean)(Function() Main.ToolStrip1.Visible)),
                                   (Main.StatusBarToolStripMenuItem, New Func(Of Boolean)(Function() Main.StatusStrip.Visible)),
                                   (Main.TreeviewToolStripMenuItem, New Func(Of Boolean)(Function() Not Main.SplitContainer1.Panel1Collapsed))}
                               For Each c In casi
                                   Assert.True(c.Item2(), c.Item1.Name)
                                   c.Item1.PerformClick()
                                   Gui.Pompa(300)
                                   Assert.False(c.Item1.Checked, c.Item1.Name)
                                   Assert.False(c.Item2(), c.Item1.Name)
                                   c.Item1.PerformClick()
                                   Gui.Pompa(300)
                                   Assert.True(c.Item2(), c.Item1.Name)
                               Next
                           Finally
                               ProgramTests.Chiudi()
                           End Try
                       End Using
                   End Sub)
    End Sub

    ' Exit: View.txt keeps the list's view for the next start and the temporary files of
    ' the configuration folder go; the rest stays. (Exit closes every open form of the process.)
    <Fact>
    Public Sub Exit_WritesViewTxt_AndRemovesTheTemporaryFiles()
        Gui.Esegui(Sub()
                       Using d = ProgramTests.Avvia(PORTA)
                           Dim ini = Variabili.DirectoryIni
                           Dim temporanei = {Path.Combine("graph", "g.png"), "a.img", "b.ini", "c.bas", "d.d32"}
                           For Each t In temporanei
                               File.WriteAllText(ini & t, "x")
                           Next
                           Main.IconeToolStripMenuItem.PerformClick()
                           Dim finestra = Main
                           finestra.ToolStripButton4.PerformClick()
                           Assert.True(Gui.Attendi(Function() finestra.IsDisposed), "main window closed")
                           Assert.Equal("False" & Environment.NewLine, File.ReadAllText(ini & "View.txt"))
                           Assert.DoesNotContain(temporanei, Function(t) File.Exists(ini & t))
                           Assert.True(File.Exists(ini & "LastCOM.txt"))
                           Assert.True(Directory.Exists(ini & "graph"))
                       End Using
                   End Sub)
    End Sub

End Class
