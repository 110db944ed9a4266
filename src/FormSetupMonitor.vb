''' <summary>
''' Edits the monitor setup, which is kept as one semicolon-separated line in SetupMonitor.txt under
''' DirectoryIni. The line holds the data transfer interval, the file recording interval and start
''' time, and, for each of nine quantities, a state with a minimum and a maximum. Load fills the
''' lists and calls LeggiParametri, which parses the file into parametri and sets freqMemoRec,
''' freqMemoFile and the start hour and minute; choosing a quantity in ComboBox2 runs
''' GrandezzaSelezionata to show its three fields. The change handlers write edits into
''' parametriTemporanei and enable buttonApply, which marks unsaved work. SalvaParametri writes
''' everything back and disables it, and closing while it is still enabled asks whether to save.
''' </summary>
Public Class FormSetupMonitor
    ''' <summary>
    ''' Cleared while GrandezzaSelezionata loads a quantity's limits, so the NumericUpDown
    ''' ValueChanged handlers neither write the loaded values back nor mark the form as changed.
    ''' </summary>
    Dim fg_mod As Boolean = False
    ''' <summary>
    ''' Fields of the settings line: 0 is the transfer interval in seconds, 1 the file interval in
    ''' hours and 2 the start time as HHMM. Fields 3 to 29 hold state, minimum and maximum for each
    ''' quantity, in the order of the Select Case branches.
    ''' </summary>
    Dim parametri As String()
    ''' <summary>
    ''' Assigned from parametri and back, which shares one array instead of copying it, so every
    ''' edit made through parametriTemporanei is already in parametri.
    ''' </summary>
    Dim parametriTemporanei() As String

    Private Sub FormSetupMonitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'controlla se ci sono modifiche non salvate
        If (buttonApply.Enabled = True) Then
            ' Button2 (No) is the default, so Enter closes without saving; the form closes either
            ' way, since e.Cancel is never set.
            Dim r As DialogResult = MessageBox.Show(Dizionario.StringaTesto(1559), "HD52.3D-S", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If (r = DialogResult.Yes) Then
                parametri = parametriTemporanei
                SalvaParametri()
            End If
        End If
    End Sub

    Private Sub FormSetupMonitor_Load(sender As Object, e As EventArgs) Handles Me.Load
        fg_mod = False
        buttonMonitor.Text = Dizionario.StringaTesto(3)
        buttonApply.Text = Dizionario.StringaTesto(73)
        buttonExit.Text = Dizionario.StringaTesto(1157)

        ' The range is set before LeggiParametri and GrandezzaSelezionata assign values, because a
        ' Value outside Minimum to Maximum throws; ±3000000 also covers the default maximum padded
        ' into the settings line.
        NumericUpDown1.Minimum = -3000000
        NumericUpDown1.Maximum = 3000000

        NumericUpDown2.Minimum = -3000000
        NumericUpDown2.Maximum = 3000000

        Me.Text = Dizionario.StringaTesto(1547)
        Label8.Text = Me.Text

        Label1.Text = Dizionario.StringaTesto(1566)
        Label6.Text = Dizionario.StringaTesto(1567)
        Label7.Text = Dizionario.StringaTesto(1568)

        Label2.Text = Dizionario.StringaTesto(1552)
        Label3.Text = Dizionario.StringaTesto(1553)
        Label4.Text = Dizionario.StringaTesto(1556)
        Label5.Text = Dizionario.StringaTesto(1557)

        ' Item order follows freqsavedata, whose indices LeggiParametri uses to select the entry
        ' for a stored interval.
        ComboBox1.Items.Clear()
        Dim i As Integer
        For i = 0 To freqsavedata.Length - 1
            ComboBox1.Items.Add(freqsavedata(i))
        Next

        ComboBox4.Items.Clear()
        ' The first entry takes suffix 1569 and the rest take 1570; SalvaParametri strips either
        ' suffix to get back the hour count.
        ComboBox4.Items.Add(freqsavefile(0) & Dizionario.StringaTesto(1569))
        For i = 1 To freqsavefile.Length - 1
            ComboBox4.Items.Add(freqsavefile(i) & Dizionario.StringaTesto(1570))
        Next

        ComboBox2.Items.Clear()
        For i = 0 To listString.Length - 1
            ComboBox2.Items.Add(listString(i))
        Next
        ComboBox3.Items.Clear()
        ' Item 0 (text 1555) enables the limit fields and item 1 (text 1554) disables them; the
        ' stored state is this index.
        ComboBox3.Items.Add(Dizionario.StringaTesto(1555))
        ComboBox3.Items.Add(Dizionario.StringaTesto(1554))

        ' Must follow the list filling, since it selects entries by text and GrandezzaSelezionata
        ' indexes ComboBox3.Items.
        LeggiParametri()
        ' Selecting the first quantity shows its state and limits through
        ' ComboBox2_SelectedIndexChanged.
        ComboBox2.Text = ComboBox2.Items.Item(0)
        ' Comes last because the text and value assignments above fire change handlers that enable
        ' Apply, so the dialog opens with nothing marked unsaved.
        buttonApply.Enabled = False
    End Sub

    ''' <summary>
    ''' Uses the first line of the settings file that has no "#". Any exception ends the read with
    ''' a message, and whatever was not yet set keeps its previous value.
    ''' </summary>
    Private Sub LeggiParametri()
        Dim linea As String = ""

        Try
            Dim str As String = System.IO.File.ReadAllText(DirectoryIni & "SetupMonitor.txt")
            ' Splitting on vbCrLf can leave a vbLf at the start of each following line, which the
            ' Replace below strips before trimming.
            Dim lines As String() = str.Split(vbCrLf)
            Dim i As Integer
            linea = ""
            For i = 0 To lines.Length - 1
                If lines(i).Contains("#") = False Then
                    If (lines(i).Contains(vbLf)) Then
                        lines(i) = lines(i).Replace(vbLf, "")
                    End If

                    linea = lines(i).Trim
                    Exit For
                End If
            Next

            ' A line with fewer than 30 fields gets six more: state 0, minimum 0 and maximum
            ' 3000000 for the last two quantities. A 24-field line, indices 0 to 23, becomes 30
            ' fields.
            If (linea.Split(";").Length < 30) Then linea = linea & ";0;0;3000000;0;0;3000000"

            parametri = linea.Split(";")
            parametriTemporanei = parametri

            ' Field 0 is the transfer interval in seconds. The Select maps each listed value to
            ' its freqsavedata entry, and any other value shows entry 2, the one for "5". An empty
            ' field makes Convert.ToInt32 throw, which ends the read in the catch.
            freqMemoRec = Convert.ToInt32(parametri(0))
            Select Case parametri(0)
                Case "1"
                    ComboBox1.Text = freqsavedata(0)
                Case "2"
                    ComboBox1.Text = freqsavedata(1)
                Case "5"
                    ComboBox1.Text = freqsavedata(2)
                Case "15"
                    ComboBox1.Text = freqsavedata(3)
                Case "30"
                    ComboBox1.Text = freqsavedata(4)
                Case "60"
                    ComboBox1.Text = freqsavedata(5)
                Case "120"
                    ComboBox1.Text = freqsavedata(6)
                Case "300"
                    ComboBox1.Text = freqsavedata(7)
                Case "900"
                    ComboBox1.Text = freqsavedata(8)
                Case "1800"
                    ComboBox1.Text = freqsavedata(9)
                Case "3600"
                    ComboBox1.Text = freqsavedata(10)
                Case Else
                    ComboBox1.Text = freqsavedata(2)
            End Select

            'intervallo registrazione file
            freqMemoFile = Convert.ToInt32(parametri(1)) * 3600

            ' Field 1 is in hours and maps to freqsavefile entries 0 to 5; other values show entry
            ' 0, while freqMemoFile keeps the value read, so "3" gives 10800.
            Select Case parametri(1)
                Case "1"
                    ComboBox4.Text = freqsavefile(0) & Dizionario.StringaTesto(1569)
                Case "2"
                    ComboBox4.Text = freqsavefile(1) & Dizionario.StringaTesto(1570)
                Case "4"
                    ComboBox4.Text = freqsavefile(2) & Dizionario.StringaTesto(1570)
                Case "8"
                    ComboBox4.Text = freqsavefile(3) & Dizionario.StringaTesto(1570)
                Case "12"
                    ComboBox4.Text = freqsavefile(4) & Dizionario.StringaTesto(1570)
                Case "24"
                    ComboBox4.Text = freqsavefile(5) & Dizionario.StringaTesto(1570)
                Case Else
                    ComboBox4.Text = freqsavefile(0) & Dizionario.StringaTesto(1569)
            End Select

            ' Field 2 is HHMM. For example, "0730" gives 7 h and 30 min. A shorter string makes
            ' Substring throw, and the catch below shows message 586.
            iniMemoFile_Hour = Convert.ToInt32(parametri(2).Substring(0, 2))
            iniMemoFile_Min = Convert.ToInt32(parametri(2).Substring(2, 2))

            UpDown_HH.Value = Convert.ToDecimal(iniMemoFile_Hour)
            UpDown_MIN.Value = Convert.ToDecimal(iniMemoFile_Min)
        Catch ex As Exception
            MessageBox.Show(Dizionario.StringaTesto(586), Dizionario.StringaTesto(587), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' With nothing read, the dialog starts from the settings that Startup writes when the
            ' file is missing, so that each quantity can be chosen and Apply writes the file again.
            If parametri Is Nothing Then
                parametri = (RigaSetupMonitorPredefinita & ";0;0;3000000;0;0;3000000").Split(";")
                parametriTemporanei = parametri
                ComboBox1.Text = freqsavedata(2)
                ComboBox4.Text = freqsavefile(0) & Dizionario.StringaTesto(1569)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the state, minimum and maximum of the quantity whose display text is tipo, taken from
    ''' parametriTemporanei at 3k, 3k+1 and 3k+2 (air temperature uses 9, 10 and 11). It also sets
    ''' the decimal places from the current unit.
    ''' </summary>
    Private Sub GrandezzaSelezionata(ByVal tipo As String)
        Dim minimo As String = ""
        Dim massimo As String = ""
        Dim risoluzione As Integer = 0
        Dim stato As Integer = 0
        Dim um As String = ""

        Select Case tipo
            Case Dizionario.StringaTesto(1456) 'vento velocità
                ' stato is Integer, so the string field converts implicitly; a non-numeric field
                ' throws here.
                stato = parametriTemporanei(3)
                minimo = parametriTemporanei(4)
                massimo = parametriTemporanei(5)
                um = umW
                ' risoluzione is the number of decimals shown for the unit; a unit not listed
                ' leaves it at 0.
                Select Case umW
                    Case "m/s"
                        risoluzione = 2
                    Case "cm/s"
                        risoluzione = 0
                    Case "km/h", "knots", "mph"
                        risoluzione = 3
                End Select
            Case Dizionario.StringaTesto(1457) 'vento direzione
                stato = parametriTemporanei(6)
                minimo = parametriTemporanei(7)
                massimo = parametriTemporanei(8)
                um = um_WindAzimuth
                risoluzione = 1
            Case Dizionario.StringaTesto(1461) 'temperatura aria
                stato = parametriTemporanei(9)
                minimo = parametriTemporanei(10)
                massimo = parametriTemporanei(11)
                um = umT

                Select Case umT
                    Case "°C"
                        risoluzione = 1
                    Case "°F"
                        risoluzione = 2
                End Select
            Case Dizionario.StringaTesto(1462) 'umidità
                stato = parametriTemporanei(12)
                minimo = parametriTemporanei(13)
                massimo = parametriTemporanei(14)
                um = um_RH
                risoluzione = 1
            Case Dizionario.StringaTesto(1463) 'pressione
                stato = parametriTemporanei(15)
                minimo = parametriTemporanei(16)
                massimo = parametriTemporanei(17)
                um = umP

                Select Case umP
                    Case "hPa"
                        risoluzione = 1
                    Case "mmHg"
                        risoluzione = 3
                    Case "inchHg"
                        risoluzione = 4
                    Case "mmH2O"
                        risoluzione = 1
                    Case "inchH2O"
                        risoluzione = 3
                    Case "atm"
                        risoluzione = 5
                End Select
            Case Dizionario.StringaTesto(1465) 'piranometro
                stato = parametriTemporanei(18)
                minimo = parametriTemporanei(19)
                massimo = parametriTemporanei(20)
                um = um_Pyranometer
                risoluzione = 0
            Case Dizionario.StringaTesto(1469) 'temperatura acqua
                stato = parametriTemporanei(21)
                minimo = parametriTemporanei(22)
                massimo = parametriTemporanei(23)
                um = umT

                Select Case umT
                    Case "°C"
                        risoluzione = 1
                    Case "°F"
                        risoluzione = 2
                End Select
            Case Dizionario.StringaTesto(1660) 'pioggia
                stato = parametriTemporanei(24)
                minimo = parametriTemporanei(25)
                massimo = parametriTemporanei(26)
                um = strUmTotalRainFall(0)
                risoluzione = 0
            Case Dizionario.StringaTesto(1661) 'intensità pioggia
                stato = parametriTemporanei(27)
                minimo = parametriTemporanei(28)
                massimo = parametriTemporanei(29)
                um = strUmRainRate(0)
                risoluzione = 0
        End Select

        ' Values stored with "." are rewritten with the local separator so that Convert.ToDecimal,
        ' which parses with the current culture, reads them: with "," as separator, "12.5" becomes
        ' "12,5" and gives 12.5.
        If (SeparatoreDecimale <> ".") Then
            minimo = minimo.Replace(".", SeparatoreDecimale)
            massimo = massimo.Replace(".", SeparatoreDecimale)
        End If

        NumericUpDown1.DecimalPlaces = risoluzione
        NumericUpDown2.DecimalPlaces = risoluzione

        ' Increment is one step in the last shown decimal place, 10 to the power of minus
        ' risoluzione, so 3 gives 0.001.
        Select Case risoluzione
            Case 0
                NumericUpDown1.Increment = 1
                NumericUpDown2.Increment = 1
            Case 1
                NumericUpDown1.Increment = 0.1D
                NumericUpDown2.Increment = 0.1D
            Case 2
                NumericUpDown1.Increment = 0.01D
                NumericUpDown2.Increment = 0.01D
            Case 3
                NumericUpDown1.Increment = 0.001D
                NumericUpDown2.Increment = 0.001D
            Case 4
                NumericUpDown1.Increment = 0.0001D
                NumericUpDown2.Increment = 0.0001D
            Case 5
                NumericUpDown1.Increment = 0.00001D
                NumericUpDown2.Increment = 0.00001D
            Case 6
                NumericUpDown1.Increment = 0.000001D
                NumericUpDown2.Increment = 0.000001D
            Case 7
                NumericUpDown1.Increment = 0.0000001D
                NumericUpDown2.Increment = 0.0000001D
            Case 8
                NumericUpDown1.Increment = 0.00000001D
                NumericUpDown2.Increment = 0.00000001D
            Case 9
                NumericUpDown1.Increment = 0.000000001D
                NumericUpDown2.Increment = 0.000000001D
        End Select

        fg_mod = False
        ' A stored value outside the ±3000000 range set in Load makes this assignment throw
        ' ArgumentOutOfRangeException.
        NumericUpDown1.Value = Convert.ToDecimal(minimo)
        NumericUpDown2.Value = Convert.ToDecimal(massimo)

        ' Set before ComboBox3.Text so later edits are recorded. If the selected state changes,
        ' ComboBox3_SelectedIndexChanged writes it back, enables or disables the limit fields and
        ' enables Apply. stato must be 0 or 1, the indices of the two items.
        fg_mod = True
        ComboBox3.Text = ComboBox3.Items.Item(stato)

        ' The current unit is appended to both limit labels.
        Label4.Text = Dizionario.StringaTesto(1556) + " " + um
        Label5.Text = Dizionario.StringaTesto(1557) + " " + um
    End Sub

    Private Sub button_2_Click(sender As Object, e As EventArgs) Handles buttonExit.Click
        ' Closing goes through FormClosing, which asks about unsaved changes.
        Me.Close()
    End Sub

    Private Sub button_1_Click(sender As Object, e As EventArgs) Handles buttonApply.Click
        SalvaParametri()
    End Sub

    ''' <summary>
    ''' Writes the header IntestazioneFileMonitor, a line break, then the fields joined by ";" with
    ''' none after the last. It also sets freqMemoRec, freqMemoFile and the start hour and minute
    ''' from the controls, so these shared values match what is written.
    ''' </summary>
    Private Sub SalvaParametri()
        Dim stringa As String
        Dim campione As String
        parametri = parametriTemporanei

        'risoluzione trasferimento dato
        stringa = ComboBox1.Text
        ' Text containing "min" is read as minutes, anything else as seconds once "sec" is
        ' removed. "15 min" gives 900 and "30 sec" gives 30, values that the Select in
        ' LeggiParametri maps back.
        If (stringa.Contains("min") = True) Then
            stringa = stringa.Replace("min", "").Trim
            freqMemoRec = Convert.ToInt32(stringa) * 60 'in secondi
        Else
            stringa = stringa.Replace("sec", "").Trim
            freqMemoRec = Convert.ToInt32(stringa) 'in secondi
        End If

        parametri(0) = freqMemoRec.ToString

        'risoluzione registrazione file
        stringa = ComboBox4.Text
        If (stringa.Contains(Dizionario.StringaTesto(1570))) Then stringa = stringa.Replace(Dizionario.StringaTesto(1570), "").Trim
        If (stringa.Contains(Dizionario.StringaTesto(1569))) Then stringa = stringa.Replace(Dizionario.StringaTesto(1569), "").Trim
        ' Hours in the file, seconds in freqMemoFile, as LeggiParametri reads them.
        freqMemoFile = Convert.ToInt32(stringa) * 3600

        ' Integer division restores the hour count, so 14400 gives "4".
        parametri(1) = (freqMemoFile \ 3600).ToString

        'orario inizio registrazione file
        iniMemoFile_Hour = UpDown_HH.Value
        iniMemoFile_Min = UpDown_MIN.Value

        ' Two digits each: 7 and 30 give "0730", the form that LeggiParametri splits with
        ' Substring.
        parametri(2) = String.Format("{0:00}", iniMemoFile_Hour)
        parametri(2) &= String.Format("{0:00}", iniMemoFile_Min)

        ' Disabling Apply marks the settings as saved, so FormClosing no longer asks.
        buttonApply.Enabled = False

        campione = IntestazioneFileMonitor & vbCrLf
        For i = 0 To parametri.Length - 2
            campione &= parametri(i)
            campione &= ";"
        Next

        campione &= parametri(parametri.Length - 1)
        ' Encoding.ASCII writes any non-ASCII character as "?".
        System.IO.File.WriteAllText(DirectoryIni & "SetupMonitor.txt", campione, System.Text.Encoding.ASCII)
    End Sub

    ''' <summary>
    ''' Index 0 enables the limit fields and any other index disables them. The index goes into the
    ''' state field of the quantity shown in ComboBox2, fields 3 to 27 in steps of 3. This handler
    ''' does not check fg_mod, so it also runs when GrandezzaSelezionata sets ComboBox3.Text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If (ComboBox3.SelectedIndex = 0) Then
            Label4.Enabled = True
            NumericUpDown1.Enabled = True
            Label5.Enabled = True
            NumericUpDown2.Enabled = True
        Else
            Label4.Enabled = False
            NumericUpDown1.Enabled = False
            Label5.Enabled = False
            NumericUpDown2.Enabled = False
        End If

        buttonApply.Enabled = True

        Select Case ComboBox2.Text
            Case Dizionario.StringaTesto(1456) 'vento velocità
                parametriTemporanei(3) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1457) 'vento direzione
                parametriTemporanei(6) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1461) 'temperatura aria
                parametriTemporanei(9) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1462) 'umidità
                parametriTemporanei(12) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1463) 'pressione
                parametriTemporanei(15) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1465) 'piranometro
                parametriTemporanei(18) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1469) 'temperatura acqua
                parametriTemporanei(21) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1660) 'pioggia
                parametriTemporanei(24) = ComboBox3.SelectedIndex.ToString
            Case Dizionario.StringaTesto(1661) 'intensità pioggia
                parametriTemporanei(27) = ComboBox3.SelectedIndex.ToString
        End Select
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Switching quantity alone enables Apply, even when nothing has been edited.
        buttonApply.Enabled = True
        GrandezzaSelezionata(ComboBox2.Text)
    End Sub

    ''' <summary>
    ''' The minimum goes into field 3k+1 of the current quantity (4 to 28). Value.ToString uses the
    ''' current culture, so the stored separator can differ from ".".
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        If (fg_mod = False) Then Exit Sub
        buttonApply.Enabled = True
        Select Case ComboBox2.Text
            Case Dizionario.StringaTesto(1456) 'vento velocità
                parametriTemporanei(4) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1457) 'vento direzione
                parametriTemporanei(7) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1461) 'temperatura aria
                parametriTemporanei(10) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1462) 'umidità
                parametriTemporanei(13) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1463) 'pressione
                parametriTemporanei(16) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1465) 'piranometro
                parametriTemporanei(19) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1469) 'temperatura acqua
                parametriTemporanei(22) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1660) 'pioggia
                parametriTemporanei(25) = NumericUpDown1.Value.ToString
            Case Dizionario.StringaTesto(1661) 'intensità pioggia
                parametriTemporanei(28) = NumericUpDown1.Value.ToString
        End Select
    End Sub

    ''' <summary>
    ''' The maximum goes into field 3k+2 (5 to 29), under the same fg_mod rule.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        If (fg_mod = False) Then Exit Sub
        buttonApply.Enabled = True

        Select Case ComboBox2.Text
            Case Dizionario.StringaTesto(1456) 'vento velocità
                parametriTemporanei(5) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1457) 'vento direzione
                parametriTemporanei(8) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1461) 'temperatura aria
                parametriTemporanei(11) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1462) 'umidità
                parametriTemporanei(14) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1463) 'pressione
                parametriTemporanei(17) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1465) 'piranometro
                parametriTemporanei(20) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1469) 'temperatura acqua
                parametriTemporanei(23) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1660) 'pioggia
                parametriTemporanei(26) = NumericUpDown2.Value.ToString
            Case Dizionario.StringaTesto(1661) 'intensità pioggia
                parametriTemporanei(29) = NumericUpDown2.Value.ToString
        End Select
    End Sub

    ''' <summary>
    ''' Starts monitoring only when neither fg_setup nor fg_monitor is set; setting fg_monitor first
    ''' keeps a second click from starting it again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles buttonMonitor.Click
        If (fg_setup = True) Then
            Exit Sub
        End If

        If (fg_monitor = True) Then
            Exit Sub
        End If

        fg_monitor = True
        ' Toolbar button 12 and the Connect menu item in the main window are disabled once
        ' monitoring starts.
        MDIParent1.toolStripButton12.Enabled = False
        MDIParent1.ConnectToolStripMenuItem.Enabled = False

        ' Saving first disables Apply, so the Close below goes through FormClosing without the
        ' save question.
        SalvaParametri()
        Me.Close()
        ' Blocks further clicks while monitoring is being started. Only after Close, which Mono
        ' ignores on a disabled form.
        Me.Enabled = False

        ' Shown modally, so this handler returns only when FormStartStopMonitor closes.
        FormStartStopMonitor.ShowDialog()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' These handlers only mark unsaved changes; SalvaParametri reads the controls directly
        ' when saving.
        buttonApply.Enabled = True
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        buttonApply.Enabled = True
    End Sub

    Private Sub UpDown_HH_ValueChanged(sender As Object, e As EventArgs) Handles UpDown_HH.ValueChanged
        ' Also fired when LeggiParametri sets the start time, which is why Load disables Apply
        ' afterwards.
        buttonApply.Enabled = True
    End Sub

    Private Sub UpDown_MIN_ValueChanged(sender As Object, e As EventArgs) Handles UpDown_MIN.ValueChanged
        buttonApply.Enabled = True
    End Sub
End Class
