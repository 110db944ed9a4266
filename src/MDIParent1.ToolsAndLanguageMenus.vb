' Handles the main form's tool, setup and language menus, the zoom toggle, the averaging-mode
' radio buttons and a timer that hides gauge ranges. Shared state lives in variabili: setup and
' monitor flags, connection state, language code, data-file stamp and two arrays of stopwatches.
' The Tools menu click enables the loader item only while disconnected, and the loader handler
' then reads port data from LastCOM.txt to start an external program. The language handlers reload
' labels and strings and save the chosen code to Language.txt, and Timer2 checks each range
' stopwatch on every tick.
Imports HD52_3D_S.Variabili
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Drawing

Imports System.Text


Imports System.Security.Permissions
Imports Dundas.Gauges.WinControl

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Plain holder of five public string fields with no logic of its own.
    ''' </summary>
    Class Orders

        Public OrderID As String
        Public OrderDate As String
        Public dato_1 As String
        Public dato_2 As String
        Public dato_3 As String

    End Class

    Public Delegate Sub SetTextCallback(ByVal text As String)

    ''' <summary>
    ''' Reads DateTime.Now once, so the stored stamp and the returned text describe the same
    ''' instant. The year's last two digits come from a four-digit string, so both values have the
    ''' shape yyMMdd_HHmmss in DataFile and yy/MM/dd HH:mm:ss as the return value.
    ''' </summary>
    Private Function DataAggiornata() As String

        Dim mydate As DateTime = DateTime.Now
        variabili.DataFile = mydate.Year.ToString("D4").Substring(2, 2) + mydate.Month.ToString("D2") + mydate.Day.ToString("D2") + "_" + mydate.Hour.ToString("D2") + mydate.Minute.ToString("D2") + mydate.Second.ToString("D2")
        DataAggiornata = mydate.Year.ToString("D4").Substring(2, 2) + "/" + mydate.Month.ToString("D2") + "/" + mydate.Day.ToString("D2") + " " + mydate.Hour.ToString("D2") + ":" + mydate.Minute.ToString("D2") + ":" + mydate.Second.ToString("D2")

    End Function

    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ToolStripButton9.Click, UsercodeToolStripMenuItem.Click

        Dim exc As Exception
        ' Returns when a setup dialog is already marked open or the monitor is active, so only one
        ' of them runs at a time.
        If variabili.fg_setup = True Then Exit Sub
        If variabili.fg_monitor = True Then Exit Sub

        ' The flag is set before the modal dialog opens, so a second click that arrives while it
        ' is shown hits the guard above.
        variabili.fg_setup = True

        ToolStripButton9.Enabled = False
        UsercodeToolStripMenuItem.Enabled = False

        ' ShowDialog blocks until FormSetup closes, and any exception it raises is caught here
        ' rather than reaching the menu.
        Try
            FormSetup.ShowDialog()
        Catch ex As Exception
            exc = ex
        End Try

    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Dim stringa As String
        Dim port As String
        Dim num As Integer


        If startProcess = False Then Return    'controllo se esiste cartella install00
        ' LastCOM.txt must hold at least "port;baud". Without a semicolon the index 1 below
        ' throws, and a non-numeric baud value makes CInt throw.
        stringa = File.ReadAllText(variabili.DirectoryIni + "LastCOM.txt", Encoding.ASCII)   'leggo porta seriale
        Dim port_data As String() = stringa.Split(";")
        port_data(0) = port_data(0).Trim  'nome porta com
        port_data(1) = port_data(1).Trim  'baud rate

        port = port_data(0).Trim
        num = CInt(port_data(1).Trim)

        ' Make the process and set its start information.
        Dim language_ As String = variabili.Language  'linguaggio software di caricamento
        ' The application stores Spanish as ESP, but the loader is passed SPA; the other language
        ' codes go through unchanged.
        If language_ = "ESP" Then language_ = "SPA"

        Dim AppDir As String
        Dim fileName As String

        AppDir = GetAppDir()
        fileName = AppDir + "Firmware Loader.exe"
        Dim argument As String = ""

        ' Builds one semicolon-separated argument, for example COM3 at 9600 baud in Italian gives
        ' "COM3;9600;ITA;8N2".
        argument = port + ";" + CStr(num) + ";" + language_ + ";" + "8N2"

        Dim proc As New Process


        With proc
            ' The loader starts as a separate process and this handler does not wait for it to
            ' exit.
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = argument
            .StartInfo.FileName = fileName
            .Start()
        End With

    End Sub

    Private Sub MDIParent1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Visible = True
        ' Maximizing on Shown happens after the form's first display.
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub ViewSerialCommandToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ViewSerialCommandToolStripMenuItem.Click
        ViewSerialCommandToolStripMenuItem.Checked = Not ViewSerialCommandToolStripMenuItem.Checked
        ' The panel follows the new check state, so a checked item shows the serial command panel
        ' and an unchecked one collapses it.
        SplitContainer4.Panel2Collapsed = Not ViewSerialCommandToolStripMenuItem.Checked
    End Sub

    Private Sub ToolsMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles ToolsMenu.Click
        ' The Tools menu checks this each time it is clicked, so the loader can be started only
        ' while statoConnessione is STRUMENTO_NON_CONNESSO.
        If variabili.statoConnessione > STRUMENTO_NON_CONNESSO Then
            ToolStripMenuItem7.Enabled = False
            Exit Sub
        End If
        ToolStripMenuItem7.Enabled = True
    End Sub

    Private Sub SetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupToolStripMenuItem.Click, SetupMonitorToolStripMenuItem.Click

        ' The dialog is re-enabled before each modal display, so it opens usable even if it was
        ' disabled earlier.
        FormSetupMonitor.Enabled = True
        FormSetupMonitor.ShowDialog()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Label26.DoubleClick
        ' Each click flips the mode. Zooming in hides the left panels of both split containers,
        ' the tool, status and menu strips and the window border, and zooming out restores all of
        ' them.
        fg_zoom_in = Not fg_zoom_in

        ' Layout is suspended on both containers so the collapses and visibility changes are
        ' applied in one pass and resumed together at the end.
        SplitContainer2.SuspendLayout()
        SplitContainer3.SuspendLayout()

        If fg_zoom_in = True Then

            SplitContainer2.Panel1Collapsed = True
            SplitContainer3.Panel1Collapsed = True
            Button2.Image = My.Resources.zoom_out1
            ToolStrip1.Visible = False
            StatusStrip.Visible = False
            MenuStrip.Visible = False
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        Else

            SplitContainer2.Panel1Collapsed = False
            SplitContainer3.Panel1Collapsed = False
            Button2.Image = My.Resources.zoom_in
            ToolStrip1.Visible = True
            StatusStrip.Visible = True
            MenuStrip.Visible = True
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

        End If

        SplitContainer2.ResumeLayout()
        SplitContainer3.ResumeLayout()

    End Sub

    Private Sub SetupFTPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupFTPToolStripMenuItem1.Click

        If startProcess = False Then Return    'controllo se esiste cartella setup00

        ' Make the process and set its start information.

        Dim AppDir As String
        Dim fileName As String

        AppDir = GetAppDir()
        fileName = AppDir
        Dim argument As String = ""

        Dim proc As New Process


        With proc
            .StartInfo.UseShellExecute = True
            .StartInfo.Arguments = argument
            .StartInfo.FileName = fileName
            .Start()
        End With

    End Sub

    Private Sub ItalyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalyToolStripMenuItem.Click, ItalianToolStripMenuItem.Click

        ' All four language handlers follow the same order: set the code, swap both flag images,
        ' reload labels and then strings, and overwrite Language.txt with the code plus CR in
        ' ASCII.
        variabili.Language = "ITA"
        ToolStripButton1.Image = My.Resources.flag_italy1
        LanguageToolStripMenuItem.Image = My.Resources.flag_italy
        Call Dizionario.CaricaLabel()
        CaricaStringhe()

        File.WriteAllText(variabili.DirectoryIni + "Language.txt", "ITA" + variabili.CR, System.Text.Encoding.ASCII)

    End Sub

    Private Sub EnglishToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click, EnglishToolStripMenuItem1.Click
        variabili.Language = "ENG"
        ToolStripButton1.Image = My.Resources.flag_great_britain1
        LanguageToolStripMenuItem.Image = My.Resources.flag_great_britain
        Call Dizionario.CaricaLabel()
        CaricaStringhe()

        File.WriteAllText(variabili.DirectoryIni + "Language.txt", "ENG" + variabili.CR, System.Text.Encoding.ASCII)

    End Sub

    Private Sub FrenchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrenchToolStripMenuItem.Click, FranchToolStripMenuItem.Click

        variabili.Language = "FRA"
        ToolStripButton1.Image = My.Resources.flag_france1
        LanguageToolStripMenuItem.Image = My.Resources.flag_france
        Call Dizionario.CaricaLabel()
        CaricaStringhe()

        File.WriteAllText(variabili.DirectoryIni + "Language.txt", "FRA" + variabili.CR, System.Text.Encoding.ASCII)

    End Sub

    Private Sub SpainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpainToolStripMenuItem.Click, SpanishToolStripMenuItem.Click

        variabili.Language = "ESP"
        ToolStripButton1.Image = My.Resources.flag_spain1
        LanguageToolStripMenuItem.Image = My.Resources.flag_spain
        Call Dizionario.CaricaLabel()
        CaricaStringhe()

        File.WriteAllText(variabili.DirectoryIni + "Language.txt", "ESP" + variabili.CR, System.Text.Encoding.ASCII)

    End Sub

    Private Sub Stop_watch_2min(ByVal index As Integer, ByVal str As String)

        ' A range stays visible until its stopwatch reaches 120000 ms, which is two minutes. After
        ' that the range is hidden and the stopwatch is stopped and reset, so later ticks skip it
        ' until it is started again.
        If (variabili.tempo_esecuzione_2m(index).ElapsedMilliseconds >= 120000) Then
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item(str).Visible = False
            variabili.tempo_esecuzione_2m(index).Stop()
            variabili.tempo_esecuzione_2m(index).Reset()
        End If

    End Sub

    Private Sub Stop_watch_10min(ByVal index As Integer, ByVal str As String)

        ' Same rule with a 600000 ms limit, which is ten minutes.
        If (variabili.tempo_esecuzione_10m(index).ElapsedMilliseconds >= 600000) Then
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item(str).Visible = False
            variabili.tempo_esecuzione_10m(index).Stop()
            variabili.tempo_esecuzione_10m(index).Reset()
        End If

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Dim cnt As Integer

        ' Indexes 0 to 35 use the two-minute stopwatches and 36 to 71 use the ten-minute ones,
        ' each paired with the range of the same number. For example, cnt 40 checks
        ' tempo_esecuzione_10m(40) against "Range40", so that array must hold at least 72 entries.
        For cnt = 0 To 35
            Call Stop_watch_2min(cnt, "Range" & cnt.ToString)
        Next

        For cnt = 36 To 71
            Call Stop_watch_10min(cnt, "Range" & cnt.ToString)
        Next

    End Sub

    Private Sub Show_meas_10m()

    End Sub

    Private Sub Show_meas_2m()

    End Sub

    Private Sub RadioButton_INS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton_INS.CheckedChanged, RadioButton_AVG2.CheckedChanged, RadioButton_AVG10.CheckedChanged

        ' All three buttons share this handler. Unchecking the other two raises CheckedChanged
        ' again, and those nested calls find nothing checked among them, so Label6 ends up showing
        ' the text for the selected mode.
        If RadioButton_INS.Checked = True Then

            GaugeContainer1.Labels.Item("Label6").Text = ""
            RadioButton_AVG2.Checked = False
            RadioButton_AVG10.Checked = False

        End If

        If RadioButton_AVG2.Checked = True Then

            GaugeContainer1.Labels.Item("Label6").Text = "2min"
            RadioButton_INS.Checked = False
            RadioButton_AVG10.Checked = False
            Call Show_meas_2m()

        End If

        If RadioButton_AVG10.Checked = True Then

            GaugeContainer1.Labels.Item("Label6").Text = "10min"
            RadioButton_INS.Checked = False
            RadioButton_AVG2.Checked = False
            Call Show_meas_10m()

        End If

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

        ' Attitude opens modeless, so the main form stays usable while it is shown.
        Attitude.Show()

    End Sub

End Class
