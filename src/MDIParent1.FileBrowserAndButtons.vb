' Fills the main form's captions from the StringaTesto table and reads the saved serial-port
' setting. It also parses data-log files into header labels and a channel list, and drives the
' shell folder browser: selecting a tree node fills the file list, and double-clicking an item
' opens a folder, a report, a graph or the shell's default program. Double-click stores the
' CShItem put into each list item's Tag by AfterNodeSelect, and for graph files it must call
' LetturaParametriFile successfully before CreaGrafico. The laba/labb/labc label arrays are shared
' state: each file load disposes the old ones and rebuilds them. The remaining helpers switch
' toolbar and menu items by connection state, start and stop Timer1, and rewrite comma-separated
' instrument text.
Imports System.IO
Imports System.Text
Imports ExpTreeLib

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form
#Region "Procedure/Function"
#Region "Load Setup"
    ''' <summary>
    ''' Every caption is fetched by its numeric index into StringaTesto. Besides control captions it
    ''' also loads vect_durata_log(0), um_WindAzimuth and the str* measurement-name fields, so those
    ''' fields hold text only after this has run.
    ''' </summary>
    Private Sub CaricaStringhe()

        Label9.Text = StringaTesto(1243)
        Label11.Text = StringaTesto(1244)
        Label13.Text = StringaTesto(1245)

        ToolStripMenuItem7.Text = StringaTesto(1433)
        ToolStripMenuItem7.ToolTipText = StringaTesto(1433)
        SetupFTPToolStripMenuItem1.Text = StringaTesto(1572)
        SetupFTPToolStripMenuItem1.ToolTipText = StringaTesto(1572)


        Button1.Text = StringaTesto(595)

        vect_durata_log(0) = StringaTesto(1063)

        um_WindAzimuth = StringaTesto(1565)

        ColumnHeaderName.Text = StringaTesto(581)
        ColumnHeaderSize.Text = StringaTesto(583)
        ColumnHeaderType.Text = StringaTesto(584)
        ColumnHeaderModifyDate.Text = StringaTesto(585)

        CartellaDiLavoroToolStripMenuItem.Text = StringaTesto(674)
        CartellaDiLavoroToolStripMenuItem.ToolTipText = StringaTesto(674)
        ToolStripMenuItem1.Text = StringaTesto(1173)
        ToolStripMenuItem1.ToolTipText = StringaTesto(1173)
        TreeviewToolStripMenuItem.Text = StringaTesto(588)
        TreeviewToolStripMenuItem.ToolTipText = StringaTesto(588)

        ToolStripButton4.Text = StringaTesto(916)
        ToolStripButton4.ToolTipText = StringaTesto(916)

        ToolStripButton5.Text = StringaTesto(1284)
        ToolStripButton5.ToolTipText = StringaTesto(1284)
        ViewToolStripMenuItem.Text = StringaTesto(1284)
        ViewToolStripMenuItem.ToolTipText = StringaTesto(1284)

        DettagliToolStripMenuItem.Text = StringaTesto(659)
        DettagliToolStripMenuItem.ToolTipText = StringaTesto(659)

        IconeToolStripMenuItem.Text = StringaTesto(658)
        IconeToolStripMenuItem.ToolTipText = StringaTesto(658)

        InfoStrumentoToolStripMenuItem.Text = StringaTesto(608)
        InfoStrumentoToolStripMenuItem.ToolTipText = StringaTesto(608)

        FileMenu.Text = StringaTesto(0)
        FileMenu.ToolTipText = StringaTesto(0)

        ToolStripButton3.Text = StringaTesto(657)
        ToolStripButton3.ToolTipText = StringaTesto(657)

        ToolStripButton2.Text = StringaTesto(3)
        ToolStripButton2.ToolTipText = StringaTesto(3)

        ' For both Monitor menu items, caption and tooltip come from different table entries,
        ' unlike the items around them.
        MonitorToolStripMenuItem.Text = StringaTesto(1549)
        MonitorToolStripMenuItem.ToolTipText = StringaTesto(1259)

        MonitorToolStripMenuItem1.Text = StringaTesto(1549)
        MonitorToolStripMenuItem1.ToolTipText = StringaTesto(1259)

        SetupMonitorToolStripMenuItem.Text = StringaTesto(1547)
        SetupMonitorToolStripMenuItem.ToolTipText = StringaTesto(1547)

        SetupToolStripMenuItem.Text = StringaTesto(1547)
        SetupToolStripMenuItem.ToolTipText = StringaTesto(1547)

        ExitToolStripMenuItem.Text = StringaTesto(6)
        ExitToolStripMenuItem.ToolTipText = StringaTesto(6)

        ViewMenu.Text = StringaTesto(11)
        ViewMenu.ToolTipText = StringaTesto(11)
        ToolBarToolStripMenuItem.Text = StringaTesto(12)
        ToolBarToolStripMenuItem.ToolTipText = StringaTesto(12)
        StatusBarToolStripMenuItem.Text = StringaTesto(13)
        StatusBarToolStripMenuItem.ToolTipText = StringaTesto(13)

        ToolsMenu.Text = StringaTesto(14)
        ToolsMenu.ToolTipText = StringaTesto(14)

        HelpMenu.Text = StringaTesto(15)
        HelpMenu.ToolTipText = StringaTesto(15)
        HelpToolStripButton.Text = StringaTesto(15)
        HelpToolStripButton.ToolTipText = StringaTesto(15)

        ContentsToolStripMenuItem.Text = StringaTesto(16)
        ContentsToolStripMenuItem.ToolTipText = StringaTesto(16)
        LicenzaToolStripMenuItem.Text = StringaTesto(17)
        LicenzaToolStripMenuItem.ToolTipText = StringaTesto(17)
        AboutToolStripMenuItem.Text = StringaTesto(19)
        AboutToolStripMenuItem.ToolTipText = StringaTesto(19)


        ToolStripButton9.Text = StringaTesto(1548)
        ToolStripButton9.ToolTipText = StringaTesto(1548)
        UsercodeToolStripMenuItem.Text = StringaTesto(1548)
        UsercodeToolStripMenuItem.ToolTipText = StringaTesto(1548)

        ToolStripMenuItem2.Text = StringaTesto(1100)
        ToolStripMenuItem2.ToolTipText = StringaTesto(1100)
        ToolStripMenuItem4.Text = StringaTesto(1090)
        ToolStripMenuItem4.ToolTipText = StringaTesto(1090)
        ToolStripMenuItem5.Text = StringaTesto(657)
        ToolStripMenuItem5.ToolTipText = StringaTesto(657)

        toolStripButton12.Text = StringaTesto(1170)
        toolStripButton12.ToolTipText = StringaTesto(1170)
        ConnectToolStripMenuItem.Text = StringaTesto(1170)
        ConnectToolStripMenuItem.ToolTipText = StringaTesto(1170)

        ToolStripButton7.Text = StringaTesto(1664)
        ToolStripButton7.ToolTipText = StringaTesto(1664)

        strWindSpeed = StringaTesto(1441)
        strWindAzimuth = StringaTesto(1442)
        strT = StringaTesto(1443)
        strRH = StringaTesto(1444)
        strAtmPressure = StringaTesto(1445)
        strPyranometer = StringaTesto(1446)
        strWindSpeed_AVG = StringaTesto(1447)
        strWindAzimuth_AVG = StringaTesto(1448)
        strAH = StringaTesto(1449)
        strDP = StringaTesto(1450)
        strWindWrapAround = StringaTesto(1451)

        strTotalRainFall = StringaTesto(1660)
        strRainRate = StringaTesto(1661)

    End Sub

    ''' <summary>
    ''' Reads LastCOM.txt from DirectoryIni, expecting "port;baud". For example "COM3; 9600" sets
    ''' S_portname to "COM3", S_baudrate to "9600" and the status strip to "COM3 9600-8N2". There is
    ''' no Try, so a missing file or one with no ';' throws to the caller.
    ''' </summary>
    Private Sub AggiornaImpostazioneSeriale()
        ' Clears fg_serialPort before the setting is reloaded; the conditional is the same as
        ' assigning False.
        If fg_serialPort = True Then fg_serialPort = False

        ''Aggiorno  variabile strutture seriale 
        Dim MyFile As String = System.IO.File.ReadAllText(DirectoryIni & "LastCOM.txt", System.Text.Encoding.ASCII)
        'divido allmemo
        Dim Data() As String
        Data = MyFile.Split(";")

        ' Trimming strips the spaces and line breaks around each part, so a trailing newline in
        ' the file does not reach the port name or baud rate.
        Data(0) = Data(0).Trim
        Data(1) = Data(1).Trim

        toolStripSerialStatus.Text = Data(0) & " " & Data(1) & "-8N2"

        S_portname = Data(0)
        S_baudrate = Data(1)

    End Sub
#End Region
#Region "Load Report"
    ''' <summary>
    ''' Unpacks the cabinet archive at path_ini into the Temp folder under DirectoryIni; CabLib
    ''' exceptions are not caught here.
    ''' </summary>
    Private Sub Extraction_MSCF(ByVal path_ini As String)

        Dim cab As New CabLib.Extract
        cab.ExtractFile(path_ini, DirectoryIni & "Temp")
    End Sub
#End Region

#Region "Carica file "
    Private Function LetturaParametriFile(ByVal path As String) As Boolean
        ListBox1.Items.Clear()
        Dim Codice_strumento As String
        Dim Opzionale_1, Opzionale_2, dateProve, timeProve As String

        'Cancello controlli dalla precedente configurazione
        Dim chn As String = ""
        Try
            Dim myFile As String = Nothing
            Dim Data_() As String
            myFile = System.IO.File.ReadAllText(path, System.Text.Encoding.UTF8)
            myFile = myFile.Trim
            ' Splitting on LF alone leaves any CR at line ends, which the Trim calls below remove
            ' from the lines they use.
            Data_ = myFile.Split(vbLf)

            'leggiamo la prima riga
            Dim RigaIniziale As String = Data_(0).Trim
            Dim RigaIniziale2 As String = Data_(1).Trim

            Dim DataRigaIni() As String = RigaIniziale.Split(",")

            Codice_strumento = DataRigaIni(1)
            Opzionale_1 = DataRigaIni(2)
            ' Builds "NN.NN" from the first four characters of header field 3 and takes the time
            ' from character 11 onward. For example "0512" followed by more text gives "05.12". A
            ' field shorter than 10 characters throws, and the Catch turns that into False.
            dateProve = DataRigaIni(3).Substring(0, 2) & "." & DataRigaIni(3).Substring(2, 2)
            timeProve = DataRigaIni(3).Substring(10)

            ' Counts the data rows after the two header lines: a 102-line file gives "100", which
            ' is shown in Label14.
            chn = Data_.Length - 2


            Dim DataRiga_Code() As String
            Dim DataRiga_Code2() As String

            ' On the first load the arrays are Nothing, so laba.Length throws; the empty Catch
            ' lets that pass and only frees labels from an earlier load.
            Try
                For son = 0 To laba.Length - 1
                    laba(son).Dispose()
                    labb(son).Dispose()
                    labc(son).Dispose()
                Next
            Catch
            End Try

            DataRiga_Code = RigaIniziale.Split(",")
            DataRiga_Code2 = RigaIniziale2.Split(",")
            Dim gg As String
            Dim mm As String
            ' Runs only when at least one data row exists: x is the first data row and y the last,
            ' and field 1 of each goes to Label10 and Label12. With only the two header lines both
            ' stay Nothing, and the labels show empty text.
            If Data_.Length > 2 Then
                Dim x() As String
                Dim y() As String

                x = Data_(2).Split(",")
                y = Data_(Data_.Length - 1).Split(",")
                gg = ""
                mm = ""

                Dim a As String
                a = DataRiga_Code(4)
                If DataRiga_Code(4).Length > 6 Then
                    a = DataRiga_Code(4).Substring(0, 6)


                    gg = DataRiga_Code(4).Substring(6)
                End If
                Opzionale_2 = x(1)

                mm = y(1)
            End If
            ' Subtracts the 9 fixed header fields and divides by the 5 fields per sensor, e.g. 24
            ' fields give (24-9)/5 = 3. "/" yields a Double, so the Integer assignment rounds it
            ' (26 fields give 3.4, stored as 3). Zero sensors give arrays declared with bound -1,
            ' which are empty.
            Dim TotSensori As Integer = (DataRiga_Code.Length - 9)
            TotSensori = TotSensori / 5
            Dim vmod(TotSensori - 1) As String
            Dim vSens(TotSensori - 1) As String
            Dim vParam(TotSensori - 1) As String

            DataRiga_Code(0) = DataRiga_Code(0).Trim

            ' Replaces the shared label arrays and varNameMonitor with new ones sized to this
            ' file's sensor count, after the old labels were disposed above.
            ReDim laba(TotSensori - 1), labb(TotSensori - 1), labc(TotSensori - 1), varNameMonitor(TotSensori - 1)

            For si = 0 To TotSensori - 1

                ' Sensor si starts at field 9+5*si and uses offsets 0, 1 and 4. For si = 2 that
                ' means fields 19, 20 and 23.
                vmod(si) = DataRiga_Code(9 + (5 * si)).Trim
                vSens(si) = DataRiga_Code(9 + (5 * si) + 1).Trim
                vParam(si) = DataRiga_Code(9 + (5 * si) + 4).Trim

                laba(si) = New Label
                labb(si) = New Label
                labc(si) = New Label

                ' Rows are stacked 15 pixels apart with columns at x = 10, 160 and 250. labb gets
                ' the sensor name, laba the mode with "sample" removed ("samplemax" becomes
                ' "max"), and labc starts blank.
                labb(si).SetBounds(10, 10 + (si * 15), 80, 15)
                labb(si).BackColor = System.Drawing.Color.Transparent
                labb(si).Text = vSens(si)
                labb(si).TextAlign = Drawing.ContentAlignment.MiddleLeft
                labb(si).Name = "labb" & si.ToString

                laba(si).SetBounds(160, 10 + (si * 15), 90, 15)
                laba(si).BackColor = System.Drawing.Color.Transparent
                laba(si).Text = vmod(si).Replace("sample", "")
                laba(si).TextAlign = Drawing.ContentAlignment.MiddleLeft
                laba(si).Name = "laba" & si.ToString

                labc(si).SetBounds(250, 10 + (si * 15), 100, 15)
                labc(si).BackColor = System.Drawing.Color.Transparent
                labc(si).Text = ""
                labc(si).TextAlign = Drawing.ContentAlignment.MiddleLeft
                labc(si).Name = "labc" & si.ToString

            Next


            Label2.Text = Codice_strumento
            Label4.Text = Opzionale_1
            Label6.Text = dateProve
            Label8.Text = timeProve

            Label10.Text = Opzionale_2
            Label12.Text = mm

            Label14.Text = chn

            ListBox1.Items.Add(StringaTesto(1258))
            ListBox1.Items.Add("")

            Dim ind_m As Integer = 1
            For ii = 2 To DataRiga_Code2.Length - 1

                If DataRiga_Code2(ii).Trim <> "" Then

                    ListBox1.Items.Add(ind_m.ToString("D2") & vbTab & DataRiga_Code2(ii))
                    ind_m += 1

                End If

            Next

        Catch ex As Exception


            Return False
        End Try

        Return True
    End Function
#End Region


#Region "NodeSelect"

    ''' <summary>
    ''' Handles both a double-click on lv1 and ToolStripMenuItem2. The first selected item's Tag
    ''' must hold the CShItem stored by AfterNodeSelect; with nothing selected, SelectedItems(0)
    ''' throws and the Catch only resets the cursor. A folder expands in ExpTree1, and a file is
    ''' routed by its extension.
    ''' </summary>
    <System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Usage", _
       "CA2201:DoNotRaiseReservedExceptionTypes")> _
    Private Sub Lv1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv1.DoubleClick, ToolStripMenuItem2.Click

        Try
            Dim TypeOfFile As String

            ''*** qui controlla file se report o graf 
            Dim SelectedShItem As CShItem = lv1.SelectedItems(0).Tag
            If SelectedShItem.IsFolder = True Then
                ExpTree1.ExpandANode(SelectedShItem, True)
            Else

                ''qui sistema il file in modo da capire la tipologia 
                Dim FileIf As New FileInfo(SelectedShItem.GetFileName)

                ''qui analizza la tipologia del file
                TypeOfFile = FileIf.Extension

                ' The extension match is case-sensitive: ".d32" and ".D32" both go to the graph,
                ' but ".RPT" or ".D32" in other casings fall to Case Else.
                Select Case TypeOfFile


                    Case ".rpt"
                        '' qui faccio il report 

                        FileNomeReportVisualizza = SelectedShItem.Path
                        ' The report dialog reads FileNomeReportVisualizza, so that path is set
                        ' first.
                        FormVisualizzaReport.Text = StringaTesto(272)
                        FormVisualizzaReport.ShowDialog()
                        Cursor = Cursors.Default
                        Return

                    Case ".d32", ".D32"
                        '' qui faccio per il grafico 

                        tempoLoadGraph = DateTime.Now

                        ' The header and channel data must parse before CreaGrafico runs; on False
                        ' nothing is drawn and the method falls through to clear the list.
                        If LetturaParametriFile(SelectedShItem.Path) = True Then

                            ''*** qui se va a buon fine faccio il grafico
                            aprFileAutomatico = 0

                            '' ************************** paso il file in memoria 
                            FileNomeReportVisualizza = SelectedShItem.Path


                            Cursor = Cursors.WaitCursor

                            Dim NamefileSelezionato As String

                            NamefileSelezionato = SelectedShItem.GetFileName

                            ' The chosen file name is stored in TestoFileMonitor and passed to
                            ' CreaGrafico together with the full path.
                            TestoFileMonitor = NamefileSelezionato

                            ' If CreaGrafico reports failure, the graph form is not opened.
                            If CreaGrafico(FileNomeReportVisualizza, NamefileSelezionato) = False Then
                                Cursor = Cursors.Default
                                Return
                            Else
                                Dim f As New FormDisegnaGrafico()

                                f.ShowDialog()
                            End If

                        End If
                        ' After the graph dialog closes, or when parsing fails, the channel list
                        ' filled by LetturaParametriFile is emptied.
                        ListBox1.Items.Clear()
                        Cursor = Cursors.Default
                        Return
                    ' Any other extension opens through the shell's associated program; a failure
                    ' such as a missing association is caught below.
                    Case Else

                        '' ************************** paso il file in memoria 

                        Process.Start(SelectedShItem.Path)
                        Cursor = Cursors.Default
                        Return

                End Select

                MessageBox.Show(StringaTesto(1036), StringaTesto(902), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Cursor = Cursors.Default

            End If


        Catch ex As Exception
            Cursor = Cursors.Default
        End Try

        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Fills lv1 when a tree node is selected and does nothing while fg_busy is True. For the My
    ''' Computer node only its directories are listed. Otherwise folders and files are each sorted
    ''' and listed folders first, and each row's Tag keeps the CShItem for the double-click handler.
    ''' </summary>
    Private Sub AfterNodeSelect(ByVal pathName As String, ByVal CSI As CShItem) Handles ExpTree1.ExpTreeNodeSelected

        Dim Dirs, files As ArrayList
        Dim c As Integer
        Dim aitem As System.Windows.Forms.ListViewItem
        If fg_busy = True Then Return
        Try
            Dirs = New ArrayList
            files = New ArrayList

            ' LastSelectedCSI is updated before listing, so it changes even if the listing below
            ' fails.
            LastSelectedCSI = CSI
            If CSI.DisplayName.Equals(CShItem.StrMyComputer) Then
                Dirs = CSI.GetDirectories
            Else
                Dirs = CSI.GetDirectories()
                files = CSI.GetFiles()
            End If
            ' Blocks this handler until Event1 is signaled, so the list is not rebuilt until then.
            Event1.WaitOne()

            c = Dirs.Count + files.Count

            ' When the node has no folders and no files, the list is simply cleared.
            If c > 0 Then

                Dirs.Sort()
                files.Sort()

                Dim AllItems As ArrayList = New ArrayList(c)
                AllItems.AddRange(Dirs)
                AllItems.AddRange(files)

                ' BeginUpdate stops redraws while the items are rebuilt; the Catch calls EndUpdate
                ' so the list is not left frozen after an error.
                lv1.BeginUpdate()
                lv1.Items.Clear()
                lv1.Refresh()

                lv1.View = View.LargeIcon

                ' The view follows the Dettagli menu item: Details when it is checked, LargeIcon
                ' otherwise.
                If DettagliToolStripMenuItem.Checked Then
                    lv1.View = View.Details
                Else
                    lv1.View = View.LargeIcon
                End If

                For Each acsi As CShItem In AllItems

                    aitem = New System.Windows.Forms.ListViewItem(acsi.DisplayName)
                    With aitem

                        ' append the file length
                        If (acsi.IsDisk = False) And (acsi.IsFileSystem = True) And (acsi.IsFolder = False) Then
                            ' Above 1024 bytes the size is shown in KB, so 5120 shows "5 KB",
                            ' while 1024 exactly shows "1024 Bytes".
                            If acsi.Length > 1024 Then
                                .SubItems.Add(Format(acsi.Length / 1024, "#,### KB"))
                            Else
                                .SubItems.Add(Format(acsi.Length, "##0 Bytes"))
                            End If
                        Else
                            .SubItems.Add("")
                        End If

                        ' append the file type
                        .SubItems.Add(acsi.TypeName)
                        If acsi.IsDisk Then
                            .SubItems.Add("")
                        Else
                            ' A LastWriteTime equal to testTime is shown as a blank date cell.
                            If acsi.LastWriteTime = testTime Then
                                .SubItems.Add("")
                            Else
                                .SubItems.Add(acsi.LastWriteTime)
                            End If
                        End If


                        .Tag = acsi
                    End With
                    lv1.Items.Add(aitem)
                Next

                lv1.EndUpdate()

                ' Icons are loaded only after EndUpdate, once every item is in the list.
                LoadLV1Images()

            Else
                lv1.Items.Clear()
            End If
        Catch ex As Exception
            lv1.EndUpdate()
        End Try

    End Sub

#End Region

    Private Sub lv1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lv1.ItemDrag

    End Sub

#Region "Connessioni"
    ''' <summary>
    ''' Connected state: Usercode is enabled only while stato.log_act is False, and
    ''' fg_StrumentoConnesso is set to True.
    ''' </summary>
    Private Sub ConfiguraTasti_Enable()
        If stato.log_act = True Then
            ToolStripButton9.Enabled = False
            UsercodeToolStripMenuItem.Enabled = False
        Else
            ToolStripButton9.Enabled = True
            UsercodeToolStripMenuItem.Enabled = True
        End If

        InfoStrumentoToolStripMenuItem.Enabled = True

        MonitorToolStripMenuItem.Enabled = True
        SetupMonitorToolStripMenuItem.Enabled = True
        ToolStripButton2.Enabled = True
        fg_StrumentoConnesso = True
    End Sub

    ''' <summary>
    ''' Turns off the instrument-dependent commands (including ToolStripButton7) and clears
    ''' fg_StrumentoConnesso.
    ''' </summary>
    Private Sub ConfiguraTasti_Disable()
        InfoStrumentoToolStripMenuItem.Enabled = False
        MonitorToolStripMenuItem.Enabled = False
        SetupMonitorToolStripMenuItem.Enabled = False
        ToolStripButton9.Enabled = False
        UsercodeToolStripMenuItem.Enabled = False
        ToolStripButton2.Enabled = False
        fg_StrumentoConnesso = False
        ToolStripButton7.Enabled = False
    End Sub

    ''' <summary>
    ''' The Integer parameter stato hides the stato used in ConfiguraTasti_Enable. -1 is handled
    ''' like STRUMENTO_NON_CONNESSO, and any value matching no Case leaves every control unchanged.
    ''' ToolStripButton3, HelpToolStripButton and ToolStripButton4 are enabled in all three states.
    ''' </summary>
    Private Sub EnableTasti(ByVal stato As Integer)
        Select Case stato
            ' While connecting, the connect commands are disabled too, so a second connection
            ' cannot be started.
            Case STRUMENTO_IN_CONNESSIONE
                InfoStrumentoToolStripMenuItem.Enabled = False
                toolStripButton12.Enabled = False
                ConnectToolStripMenuItem.Enabled = False
                ToolStripButton2.Enabled = False
                ToolStripButton9.Enabled = False
                UsercodeToolStripMenuItem.Enabled = False
                MonitorToolStripMenuItem.Enabled = False
                SetupMonitorToolStripMenuItem.Enabled = False
                ToolStripButton3.Enabled = True
                HelpToolStripButton.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton7.Enabled = False
            Case -1, STRUMENTO_NON_CONNESSO
                InfoStrumentoToolStripMenuItem.Enabled = False
                toolStripButton12.Enabled = True
                ConnectToolStripMenuItem.Enabled = True
                ToolStripButton2.Enabled = False
                ToolStripButton9.Enabled = False
                UsercodeToolStripMenuItem.Enabled = False
                MonitorToolStripMenuItem.Enabled = False
                SetupMonitorToolStripMenuItem.Enabled = False
                ToolStripButton3.Enabled = True
                HelpToolStripButton.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton7.Enabled = False
            Case STRUMENTO_CONNESSO
                toolStripButton12.Enabled = True
                ConnectToolStripMenuItem.Enabled = True
                InfoStrumentoToolStripMenuItem.Enabled = True
                ToolStripButton2.Enabled = True
                MonitorToolStripMenuItem.Enabled = True
                SetupMonitorToolStripMenuItem.Enabled = True
                ToolStripButton9.Enabled = True
                UsercodeToolStripMenuItem.Enabled = True
                ToolStripButton3.Enabled = True
                HelpToolStripButton.Enabled = True
                ToolStripButton4.Enabled = True
                ToolStripButton7.Enabled = False
                ' ToolStripButton7 is enabled only when connected, the model string contains the
                ' checked substring and fg_bussola is 1.
                If InfoStrumento.InstrModel.Contains("HD51") = True Then
                    If fg_bussola = 1 Then ToolStripButton7.Enabled = True
                End If
        End Select
    End Sub

#End Region

#Region "Timer_Stop_Start"
    ''' <summary>
    ''' Timer1 ticks every 100 ms.
    ''' </summary>
    Private Sub StartTimer()
        Timer1.Interval = 100
        Timer1.Enabled = True
        Timer1.Start()

    End Sub

    ''' <summary>
    ''' Stops Timer1; it is restarted only through StartTimer.
    ''' </summary>
    Private Sub StopTimer()

        Timer1.Interval = 100
        Timer1.Enabled = False

        Timer1.Stop()


    End Sub

#End Region

#Region "Convert"
    ''' <summary>
    ''' Rewrites each line with 3 leading fields and 5 fields per channel. In each channel, offsets
    ''' 0 and 3 go through ConvertiCodiciToStringhe; for offset 2 only the part after '=' is
    ''' converted and the key is kept. Lines are rejoined with commas and ended with
    ''' Environment.NewLine.
    ''' </summary>
    Private Function ConvertiCodici(ByVal strInput As String) As String
        Dim AllFile As String = ""
        Dim Data1() As String
        Data1 = strInput.Trim.Split(vbCrLf)
        ' Trimming each piece removes any line-break characters the split leaves around the lines.
        For i = 0 To Data1.Length - 1
            Data1(i) = Data1(i).Trim
        Next

        Dim sb As New StringBuilder

        Data1.ToList.ForEach(Sub(r)
                                 Dim subData1() As String
                                 subData1 = r.Trim.Split(",")

                                 ' 13 fields give (13-3)/5 = 2 channels, converting fields 3, 5,
                                 ' 6, 8, 10 and 11. Empty input gives (1-3)/5, rounded to 0, so
                                 ' the output is just one newline.
                                 Dim chns As Integer = (subData1.Length - 3) / 5

                                 'converto inizio
                                 For i = 0 To chns - 1
                                     subData1(3 + i * 5) = ConvertiCodiciToStringhe(subData1(3 + i * 5).Trim)
                                     ' A field at offset 2 with no '=' makes codticks(1) throw,
                                     ' and nothing in this function catches it.
                                     Dim codticks() As String = subData1(5 + i * 5).Trim.Split("=")
                                     subData1(5 + i * 5) = codticks(0).Trim & "=" & ConvertiCodiciToStringhe(codticks(1).Trim)
                                     subData1(6 + i * 5) = ConvertiCodiciToStringhe(subData1(6 + i * 5).Trim)
                                 Next

                                 Dim sb1 As StringBuilder
                                 sb1 = New StringBuilder


                                 ' Fields beyond the last whole channel are copied back unchanged.
                                 For i = 0 To subData1.Length - 1
                                     sb1.Append(subData1(i))
                                     If Not i = subData1.Length - 1 Then sb1.Append(",")
                                 Next

                                 sb.Append(sb1.ToString)
                                 sb.Append(Environment.NewLine)

                             End Sub)

        AllFile = sb.ToString
        Return AllFile

    End Function

    ''' <summary>
    ''' Same conversion as ConvertiCodici, but with 9 leading fields (3 + 6), so channel i uses
    ''' fields 9, 11 and 12 plus 5*i. For example 19 fields give 2 channels.
    ''' </summary>
    Private Function ConvertiCodiciSDCard(ByVal strInput As String) As String
        Dim AllFile As String = ""
        Dim Data1() As String
        Data1 = strInput.Trim.Split(vbCrLf)
        For i = 0 To Data1.Length - 1
            Data1(i) = Data1(i).Trim
        Next

        Dim sb As New StringBuilder

        Data1.ToList.ForEach(Sub(r)
                                 Dim subData1() As String
                                 subData1 = r.Trim.Split(",")

                                 Dim chns As Integer = (subData1.Length - 3 - 6) / 5

                                 'converto inizio
                                 For i = 0 To chns - 1
                                     subData1(9 + i * 5) = ConvertiCodiciToStringhe(subData1(9 + i * 5).Trim)
                                     Dim codticks() As String = subData1(11 + i * 5).Trim.Split("=")
                                     subData1(11 + i * 5) = codticks(0).Trim & "=" & ConvertiCodiciToStringhe(codticks(1).Trim)
                                     subData1(12 + i * 5) = ConvertiCodiciToStringhe(subData1(12 + i * 5).Trim)
                                 Next

                                 Dim sb1 As StringBuilder
                                 sb1 = New StringBuilder


                                 For i = 0 To subData1.Length - 1
                                     sb1.Append(subData1(i))
                                     If Not i = subData1.Length - 1 Then sb1.Append(",")
                                 Next

                                 sb.Append(sb1.ToString)
                                 sb.Append(Environment.NewLine)

                             End Sub)

        AllFile = sb.ToString
        Return AllFile

    End Function
#End Region

    ''' <summary>
    ''' Builds one comma-separated line per "collection" block in text a. Each line starts with the
    ''' block header's arguments 0, 3 and 4, followed by kind, unit and description for every member
    ''' line up to "endcollection". The "#const" and "#unit" lines are also gathered, skipping any
    ''' that contain "----".
    ''' </summary>
    Private Function AssociazioneDati(ByVal a As String) As String

        Dim DataINI() As String = a.Split(Environment.NewLine)
        Dim StringaStrumento As String

        For i = 0 To DataINI.Length - 1
            DataINI(i) = DataINI(i).Trim
        Next

        StringaStrumento = String.Empty
        For i = 0 To DataINI.Length - 1
            If DataINI(i).Contains("#const") = True AndAlso DataINI(i).Contains("----") = False Then
                StringaStrumento += DataINI(i) & vbCr
            End If
        Next

        Dim DataStr() As String = StringaStrumento.Trim.Split(vbCr)

        StringaStrumento = ""
        For i = 0 To DataINI.Length - 1
            If DataINI(i).Contains("#unit") = True AndAlso DataINI(i).Contains("----") = False Then
                StringaStrumento += DataINI(i) & vbCr
            End If
        Next

        Dim DataStrUnita() As String = StringaStrumento.Trim.Split(vbCr)

        StringaStrumento = String.Empty
        For i = 0 To DataINI.Length - 1
            ' The block header must contain "collection" but not "endcollection". The inner loop
            ' collects lines until the first one containing "endcollection", or until the end of
            ' the text.
            If DataINI(i).Contains("endcollection") = False And DataINI(i).Contains("collection") = True Then
                Dim sb As New StringBuilder
                sb.Append(DataINI(i))
                sb.Append(vbCr)
                For i1 = i + 1 To DataINI.Length - 1
                    If DataINI(i1).Contains("endcollection") = False Then
                        sb.Append(DataINI(i1))
                        sb.Append(vbCr)
                    Else
                        Exit For
                    End If
                Next

                Dim Valore As String = sb.ToString.Trim
                Dim RigheCollezione() As String = Valore.Split(vbCr)
                ' "collection(A, x, y, B, C)" becomes "A,B,C". A header with fewer than five
                ' arguments throws on subcolle(3) or subcolle(4).
                Dim colle As String = RigheCollezione(0).Trim.Replace("collection", "")
                colle = colle.Replace("(", "")
                colle = colle.Replace(")", "")
                Dim subcolle() As String = colle.Split(",")
                StringaStrumento += subcolle(0).Trim & "," & subcolle(3).Trim & "," & subcolle(4).Trim

                For ic = 1 To RigheCollezione.Length - 1
                    StringaStrumento += ","
                    Dim SensorIn() As String = RigheCollezione(ic).Split("(")
                    ' For samplemax or samplemin members, a '1' in argument 4 adds " instant" to
                    ' the kind, e.g. "samplemax(V,p,q,r,1)" gives "samplemax instant". Argument 0
                    ' is the variable passed to CercaVar.
                    If SensorIn(0).Contains("samplemax") = True Or SensorIn(0).Contains("samplemin") = True Then
                        If SensorIn(0).Contains("samplemax") = True Then
                            Dim RicSensM As String = SensorIn(1).Replace(")", "")
                            RicSensM = RicSensM.Trim

                            Dim subRicSensM() As String = RicSensM.Split(",")


                            If subRicSensM(4).Trim.Contains("1") = True Then
                                StringaStrumento += "samplemax instant,"
                            Else
                                StringaStrumento += "samplemax,"
                            End If

                            Dim NomeVariabile1 As String = subRicSensM(0).Trim
                            Dim unita1 As String = ""
                            Dim Descrip1 As String = ""

                            ' CercaVar gets the variable name, two empty strings and the whole
                            ' input a; whatever unita1 and Descrip1 hold afterwards is appended as
                            ' the unit and description fields.
                            CercaVar(NomeVariabile1, unita1, Descrip1, a)
                            StringaStrumento += unita1
                            StringaStrumento += ","
                            StringaStrumento += Descrip1
                        Else
                            Dim RicSensm As String = SensorIn(1).Replace(")", "")
                            RicSensm = RicSensm.Trim


                            Dim subRicSensm() As String = RicSensm.Split(",")

                            If subRicSensm(4).Trim.Contains("1") = True Then
                                StringaStrumento += "samplemin instant,"
                            Else
                                StringaStrumento += "samplemin,"
                            End If

                            Dim NomeVariabile1 As String = subRicSensm(0).Trim
                            Dim unita1 As String = ""
                            Dim Descrip1 As String = ""


                            CercaVar(NomeVariabile1, unita1, Descrip1, a)
                            StringaStrumento += unita1
                            StringaStrumento += ","
                            StringaStrumento += Descrip1
                        End If
                    Else
                        ' Any other member writes its text before '(' as the kind, and its first
                        ' argument is the variable looked up in CercaVar.
                        StringaStrumento += SensorIn(0).Trim & ","
                        Dim subSensorIn() As String = SensorIn(1).Split(",")
                        Dim NomeVariabile As String = subSensorIn(0).Trim
                        Dim unita As String = ""
                        Dim Descrip As String = ""

                        CercaVar(NomeVariabile, unita, Descrip, a)
                        StringaStrumento += unita
                        StringaStrumento += ","
                        StringaStrumento += Descrip
                    End If
                Next
                ' Each collection line ends with vbCr, matching the vbCr separators used for the
                ' #const and #unit lists above.
                StringaStrumento += vbCr
            End If
        Next

        Dim sb2 As New StringBuilder

        For i = 0 To DataStr.Length - 1
            sb2.Append(DataStr(i))
            sb2.Append(Environment.NewLine)
        Next

        For i = 0 To DataStrUnita.Length - 1
            sb2.Append(DataStrUnita(i))
            sb2.Append(Environment.NewLine)
        Next

        Return StringaStrumento

    End Function

#End Region


End Class
