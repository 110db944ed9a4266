' Sets up, runs and shuts down the main MDI window: on Load it prepares the gauge display,
' stopwatch arrays, time-server sync, split-container layout, the saved list view mode and the
' explorer tree root, then starts two timers. Settings persist as small text files under
' DirectoryIni: Load reads View.txt and TimeServer.txt, and FormClosing writes View.txt back and
' deletes temporary files there. List view icon indexes are filled on a separate thread that
' signals Event1 when its loop ends, so anything waiting on Event1 must follow LoadLV1Images.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports ExpTreeLib

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    Public WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Public WithEvents GaugeContainer1 As Dundas.Gauges.WinControl.GaugeContainer

#Region "Threads to load the ListView with Speed"

    '' load the ListView with images in a background thread


    Private Sub LoadLV1Images()
        ' The apartment state must be set before Start, and Event1 is reset first so a waiter
        ' cannot pass on a signal left over from an earlier load.
        Dim oChildThread1 As New System.Threading.ThreadStart(AddressOf DoLoadLv)
        Dim oChild As New System.Threading.Thread(oChildThread1)
        oChild.SetApartmentState(Threading.ApartmentState.STA)
        Event1.Reset()
        oChild.Start()
    End Sub


    ''' <summary>
    ''' Runs on the worker thread but reads and writes lv1 directly, which is why the cross-thread
    ''' check is turned off first. Every item's Tag must hold a CShItem; if the DirectCast throws,
    ''' the loop stops and Event1 is never set.
    ''' </summary>
    Private Sub DoLoadLv()

        ' do no check cross-threading during initialization
        Control.CheckForIllegalCrossThreadCalls = False

        '' rather than load the ImageList(s) of the ListView from the
        '' System ImageList(s), we load the icon indexes on demand.
        '' The SystemImageListManager will ensure that only one instance
        '' of Large/SmallImageLists are loaded and re-used.

        Dim li As ListViewItem
        For Each li In lv1.Items
            '' set the ListView item's ImageIndex to that
            '' for the System ImageList
            li.ImageIndex = ExpTreeLib.SystemImageListManager.GetIconIndex(DirectCast(li.Tag, CShItem), False, False)
        Next

        ' Signals that every item now has its icon index.
        Event1.Set()
    End Sub

#End Region

#Region "MenuBar"
    ''' <summary>
    ''' Application.Exit raises FormClosing with reason ApplicationExitCall, so the closing handler
    ''' does not call Exit a second time.
    ''' </summary>
    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        Application.[Exit]()
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    ''' <summary>
    ''' The toolbar's visibility follows the menu item's checked state after the click.
    ''' </summary>
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolBarToolStripMenuItem.Click
        ToolStrip1.Visible = ToolBarToolStripMenuItem.Checked
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StatusBarToolStripMenuItem.Click
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
    End Sub
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Saves the view mode and clears temporary files; every failure is swallowed so closing always
    ''' goes ahead.
    ''' </summary>
    Private Sub MDIParent1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            ' The Boolean is written as "True" or "False" plus a newline, which Load strips before
            ' passing to CBool. DirectoryIni is joined straight to file names, so it is expected
            ' to end with a path separator.
            File.WriteAllText(DirectoryIni & "View.txt", DettagliToolStripMenuItem.Checked & Environment.NewLine, System.Text.Encoding.ASCII)
        Catch ex As Exception

        End Try

        ' One Try covers all deletions, so the first file that cannot be deleted stops every
        ' deletion after it.
        Try

            If Directory.Exists(DirectoryIni & "\graph") Then
                Dim di As New DirectoryInfo(DirectoryIni & "\graph")
                ' Every file in the graph subfolder is deleted, but the folder itself is kept.
                For Each file As FileInfo In di.GetFiles("*.*")
                    file.Delete()
                Next
            End If

            ' Only the top level of DirectoryIni is searched; View.txt and TimeServer.txt are .txt
            ' files and survive, so the next Load can read them.
            Dim dir As New DirectoryInfo(DirectoryIni)
            Dim fil As FileInfo() = dir.GetFiles("*.img")
            For Each s As FileInfo In fil
                s.Delete()
            Next

            fil = dir.GetFiles("*.ini")
            For Each s As FileInfo In fil
                s.Delete()
            Next

            fil = dir.GetFiles("*.bas")
            For Each s As FileInfo In fil
                s.Delete()
            Next

            fil = dir.GetFiles("*.d32")
            For Each s As FileInfo In fil
                s.Delete()
            Next

        Catch ex As Exception

        End Try

        ' Under Mono, Application.Exit raises FormClosing again (reason ApplicationExitCall) with no
        ' guard against re-entry, so it is called only from a close that it did not start.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()

    End Sub


#End Region

    ''' <summary>
    ''' Points the explorer tree at the data directory; the root is left unchanged when the path is
    ''' not a folder.
    ''' </summary>
    Private Sub CaricaDirectory()
        Dim sh As CShItem

        ' "Desktop" is replaced with a fixed path on the application's drive: an application base
        ' of "C:\Programs\App\" splits so that S(0) is "C:".
        If DirectoryDati = "Desktop" Then
            Dim S() As String
            S = GetAppDir.Split("\")
            DirectoryDati = S(0) & "\Galdetix\HD52.3D-S\"
        End If
        sh = CShItem.GetCShItem(DirectoryDati)
        If sh.IsFolder = True Then
            ExpTree1.RootItem = sh
        End If
    End Sub

    ''' <summary>
    ''' Returns the directory the current application domain loads from.
    ''' </summary>
    Function GetAppDir() As String


            Return AppDomain.CurrentDomain.SetupInformation.ApplicationBase

    End Function


    ''' <summary>
    ''' The "/input=" prefix is matched case-insensitively, but the value keeps its case and is
    ''' trimmed: "/INPUT= D:\data " gives "D:\data". If several arguments match, the last wins; with
    ''' none, RigaDiComando is empty.
    ''' </summary>
    Private Sub ParseCommandLineArgs()

        Dim tagInput As String = "/input="
        Dim DirectoryDatiestratto As String = String.Empty

        For Each arg As String In My.Application.CommandLineArgs
            If arg.ToLower.StartsWith(tagInput) Then
                DirectoryDatiestratto = arg.Remove(0, tagInput.Length)
            End If
        Next

        RigaDiComando = DirectoryDatiestratto.Trim
    End Sub


    ''' <summary>
    ''' Clears the instrument's identity fields so no details from a previous instrument remain
    ''' before a new connection.
    ''' </summary>
    Private Sub FlushInfoStrumento()

        InfoStrumento.InstrDataCal = ""
        InfoStrumento.InstrFirmVer = ""
        InfoStrumento.InstrModel = ""
        InfoStrumento.InstrSubModel = ""
        InfoStrumento.InstrSN = ""
        InfoStrumento.InstrType = ""
        InfoStrumento.UserID = ""

    End Sub

    Private Sub MDIParent1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim PathFileSetIn As String
        Dim letto As String
        Dim risultato() As String

        ' Missing gauge pointers or range errors are ignored so the rest of Load still runs.
        Try
            GaugeContainer1.CircularGauges("Default").Pointers("Pointer1").Visible = False
            GaugeContainer1.CircularGauges("Default").Pointers("Default").Visible = False
            InitRanges()

        Catch ex As Exception

        End Try

        ' Fills 36 and 72 stopwatches, so the arrays need upper bounds of at least 35 and 71.
        For i = 0 To 35
            tempo_esecuzione_2m(i) = New System.Diagnostics.Stopwatch
        Next i

        For i = 0 To 71
            tempo_esecuzione_10m(i) = New System.Diagnostics.Stopwatch
        Next i


        GaugeContainer1.Labels("Label_QFE").Text = "QFE"
        GaugeContainer1.Labels("Label_QNH").Text = "QNH"
        GaugeContainer1.NumericIndicators("QFE").Visible = True
        GaugeContainer1.Labels("Label_ERR_QFE").Visible = False
        GaugeContainer1.NumericIndicators("QNH").Visible = True
        GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
        GaugeContainer1.NumericIndicators("QFE").Visible = True
        GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

        ' TimeServer.txt must hold "flag|server", such as "True | timehost". It is read outside
        ' any Try, so a missing file or a line without "|" throws here. Only the exact text "True"
        ' enables NTP, and connection errors are ignored.
        PathFileSetIn = DirectoryIni & "TimeServer.txt"
        letto = File.ReadAllText(PathFileSetIn)

        risultato = letto.Split("|")
        risultato(0) = risultato(0).Trim
        risultato(1) = risultato(1).Trim

        If risultato(0) = "True" Then
            TimeServer = risultato(1)
            Try
                Dim time_client As New NTPClient(TimeServer)
                time_client.Connect(True)
            Catch ex As Exception

            End Try
        End If


        SplitContainer2.Panel2.BackColor = Color.Gray
        SplitContainer2.Panel2.BackgroundImageLayout = ImageLayout.Center
        SplitContainer2.Size = New Size(1016, 373)
        SplitContainer2.SplitterDistance = 250
        SplitContainer2.TabIndex = 38

        ' With width 1016 and splitter distance 250, Panel2 keeps about 766 pixels, above the 400
        ' minimum.
        SplitContainer2.Panel2MinSize = 400

        SplitContainer3.Panel2.Controls.Add(SplitContainer2)
        SplitContainer3.Size = New Size(1016, 541)
        SplitContainer3.SplitterDistance = 164
        SplitContainer3.TabIndex = 40
        SplitContainer3.Panel2MinSize = 200
        With FormSetup

            ' Fills the setup form's combo box with the 18 values at indexes 0 to 17 of
            ' AirSpeedMaxOut_ms.
            .ComboBox28.Items.Clear()
            For i = 0 To 17
                .ComboBox28.Items.Add(AirSpeedMaxOut_ms(i))
            Next

        End With

        Label26.Text = ""

        fg_zoom_in = False
        Me.Visible = False
        Me.ViewSerialCommandToolStripMenuItem.Checked = False

        ' Visibilita  della seriale RS232
        SplitContainer4.Panel2Collapsed = Not ViewSerialCommandToolStripMenuItem.Checked

        fg_connesso = False
        Panel2.Visible = False
        FlushInfoStrumento()

        Me.SplitContainer2.Panel2Collapsed = False

        fg_error_download = False

        nuovaConnessione = True
        counterCloseMonitor = counterCloseMonitor - 1
        ' Setting TopMost on and then off brings the window to the front without keeping it above
        ' others.
        Me.TopMost = True
        Me.TopMost = False
        fg_FACTORY = False

        lvwColumnSorter = New ListViewColumnSorter()
        lv1.ListViewItemSorter = lvwColumnSorter

        '***********************************
        'Set this property to prevent problems that related to... "potential cross threading calls". Check for the property value later.  
        Control.CheckForIllegalCrossThreadCalls = False

        fg_about = False
        fg_stato_RS = False


        ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, False, False)

        ' now show the icons
        ExpTreeLib.SystemImageListManager.SetListViewImageList(lv1, True, False)


        Control.CheckForIllegalCrossThreadCalls = False

        fg_serialPort = 0

        Me.Text = "HD52.3D-S"

        Dim letto2 As String
        ' Reads the mode that FormClosing saved: "True" plus a newline becomes "True", and CBool
        ' gives True, so Details view is shown. A missing file or text that is not a Boolean
        ' throws here.
        letto2 = File.ReadAllText(DirectoryIni & "View.txt", System.Text.Encoding.ASCII)
        letto2 = letto2.Replace(Environment.NewLine, "")
        DettagliToolStripMenuItem.Checked = CBool(letto2)
        IconeToolStripMenuItem.Checked = Not DettagliToolStripMenuItem.Checked

        ' Sets the tree root only after the view mode and image lists are in place.
        CaricaDirectory()


        Me.Width = My.Computer.Screen.Bounds.Width
        Me.Height = My.Computer.Screen.Bounds.Height
        StartPosition = FormStartPosition.CenterScreen


        TextInfoStrumento = ""

        Label1.Text = "Mod.:"
        Label3.Text = "SN:"
        Label5.Text = "FW:"
        Label7.Text = "UC:"

        Label2.Text = ""
        Label4.Text = ""
        Label6.Text = ""
        Label8.Text = ""
        Label10.Text = ""
        Label12.Text = ""
        Label14.Text = ""

        Panel1.Visible = True
        Button1.Image = My.Resources.arrow_down_blue

        StatusStrip.ShowItemToolTips = True

        stato.temp_corr = False
        stato.user_corr = False
        stato.log_act = False
        stato.log_dil = False
        ConfiguraTasti_Disable()


        ' Shows Details or LargeIcon to match the mode restored from View.txt.
        If DettagliToolStripMenuItem.Checked Then
            lv1.View = View.Details
        Else
            lv1.View = View.LargeIcon
        End If
        Label50.Text = ""
        Me.Enabled = True
        ToolStripStatusLabel2.Text = "                         "

        toolStripSerialStatus.BackColor = Color.Red
        toolStripSerialStatus.ForeColor = Color.White
        toolStripSerialStatus.Text = StringaTesto(27)

        AggiornaImpostazioneSeriale()

        start_Timer = Now
        end_Timer = start_Timer
        SerialTimeOut = 20

        ' Timer1 ticks every 100 ms and Timer2 every second; Enabled = True already starts each
        ' timer, so Start changes nothing.
        Timer1.Interval = 100
        Timer1.Enabled = True
        Timer1.Start()

        Timer2.Interval = 1000
        Timer2.Enabled = True
        Timer2.Start()

        aprFileAutomatico = -1

        If Command() <> "" Then

        End If

        ' Any other Language value leaves the flag images as they are.
        Select Case Language
            Case "ITA"
                ToolStripButton1.Image = My.Resources.flag_italy1
                LanguageToolStripMenuItem.Image = My.Resources.flag_italy
            Case "ENG"
                ToolStripButton1.Image = My.Resources.flag_great_britain1
                LanguageToolStripMenuItem.Image = My.Resources.flag_great_britain
            Case "FRA"
                ToolStripButton1.Image = My.Resources.flag_france1
                LanguageToolStripMenuItem.Image = My.Resources.flag_france
            Case "ESP"
                ToolStripButton1.Image = My.Resources.flag_spain1
                LanguageToolStripMenuItem.Image = My.Resources.flag_spain

        End Select

        CaricaStringhe()
        RadioButton_AVG2.Checked = True

    End Sub

End Class
