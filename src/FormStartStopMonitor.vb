' Runs a live MDI monitor of nine weather measures. The constructor sizes shared arrays, sets up
' one child window per measure and builds the CSV header, then starts a 100 ms timer and reads
' SetupMonitor.txt; Load turns the record interval from that file into smoothing weights. Each
' tick parses a new ';'-separated sample, updates smoothed averages and interval min/max, and
' feeds every child window. From the configured start time on, it writes the header to a .d32
' file, appends a row each record interval and rewrites the file after each file interval. The
' instrument code picks the columns in two Select blocks that must match.
Imports System.IO
Imports System.Text

Public Class FormStartStopMonitor

    ''' <summary>
    ''' Time of the last row written. The start of logging sets it from
    ''' formattaStringToDataOra("01/01/01 00:00:00"), which is year 1, January 1, so the first due
    ''' check passes at once. A row is written once the sample time is at least freqMemoRec seconds
    ''' past it.
    ''' </summary>
    Private dataLastRecord As DateTime
    ''' <summary>
    ''' Sample time of the current tick and its distance from dataLastRecord. The tick compares
    ''' TotalSeconds of that difference with freqMemoRec.
    ''' </summary>
    Private dataNewRecord As DateTime
    Private dataDiffRecord As TimeSpan
    ''' <summary>
    ''' Start time of the current output file. With dataNewFile and dataDiffFile it decides when the
    ''' tick rewrites the file with a fresh header, once freqMemoFile seconds have passed.
    ''' </summary>
    Private dataLastFile As DateTime
    Private dataNewFile As DateTime
    Private dataDiffFile As TimeSpan
    ''' <summary>
    ''' True until the first processed sample, which seeds average, minimum and maximum of every
    ''' measure directly instead of blending. Load sets it True again.
    ''' </summary>
    Private fg_nuovoMonitor As Boolean = True
    ''' <summary>
    ''' True while logging waits for the start time iniMemoFile_Hour:iniMemoFile_Min. The first
    ''' sample at or after that time creates the file and clears the flag, and Load sets it True
    ''' again.
    ''' </summary>
    Private fg_iniSaveMonitor As Boolean = True
    ''' <summary>
    ''' M is the record interval in seconds as a Double. Load derives M1 = (M - 1) / M and M2 = 1 /
    ''' M, the two weights of the running average.
    ''' </summary>
    Private M As Double = 1
    Private M1 As Double
    Private M2 As Double
    ''' <summary>
    ''' One child window per measure index, from formMonitor00 for index 0 (wind speed) to
    ''' formMonitor08 for index 8 (rain rate). CaricaValori configures each one, and the tick calls
    ''' their NuovoRecord in index order.
    ''' </summary>
    Private formMonitor00 As New FormMonitor
    Private formMonitor01 As New FormMonitor
    Private formMonitor02 As New FormMonitor
    Private formMonitor03 As New FormMonitor
    Private formMonitor04 As New FormMonitor
    Private formMonitor05 As New FormMonitor
    Private formMonitor06 As New FormMonitor
    Private formMonitor07 As New FormMonitor
    Private formMonitor08 As New FormMonitor
    ''' <summary>
    ''' When True, timer ticks return at once. StartMonitor clears it, and StopMonitor sets it once
    ''' the user confirms.
    ''' </summary>
    Public fineMonitor As Boolean
    ''' <summary>
    ''' Path of the .d32 file the tick writes to. It is rebuilt from DirectoryMonitor, InstrSN and
    ''' DataFile each time a file is started.
    ''' </summary>
    Private pathFile As String = String.Empty
    ''' <summary>
    ''' Fields of the first setting line of SetupMonitor.txt, split on ';' by LeggiParametri.
    ''' </summary>
    Private parametri() As String

    Public Sub New()

        InitializeComponent()

        fg_req_end_monitor = False
        fg_panel_monitor_monitor = False

        indiceMonitor = 0

        ' The timer is configured but left stopped here. StartMonitor enables it only after
        ' SettingFormMonitor has filled the arrays the Tick handler indexes.
        timer1.Interval = 100
        timer1.Enabled = False
        timer1.Stop()

        ' SettingFormMonitor must run first: it ReDims RecordMonitor and the value arrays and
        ' configures the nine child windows. It also reads freqMemoRec for the header while that
        ' global still holds the value it had before LeggiParametri, which runs at the end of this
        ' constructor.
        Call SettingFormMonitor()
        ' StartMonitor, called a few lines below, sets fineMonitor back to False, so ticks do
        ' their work once the constructor returns.
        fineMonitor = True
        chiudiChildForm = False

        Me.Text = StringaTesto(3)
        Call StartMonitor()
        LayoutMdi(MdiLayout.Cascade)

        ' Reads the logging intervals, the start time and the scale settings. Load runs after the
        ' constructor and computes the smoothing weights from the freqMemoRec set here.
        LeggiParametri()

    End Sub
    ''' <summary>
    ''' Returns the measure's label alone, the same text TestoMonitorText returns. ScrittaMonitor
    ''' adds the unit.
    ''' </summary>
    Private Function TestoMonitor(ByVal number As Integer) As String
        Dim s As String = RecordMonitor(number).label
        Return (s)
    End Function
    Private Function TestoMonitorText(ByVal number As Integer) As String
        Dim s As String = RecordMonitor(number).label
        Return (s)
    End Function

    ''' <summary>
    ''' Builds "label  ( unit )" with two spaces before the bracketed unit, the same text
    ''' CaricaValori stores in varTestoMonitor. Label "RH" and unit "%" give "RH  ( % )".
    ''' </summary>
    Private Function ScrittaMonitor(ByVal number As Integer) As String
        Dim s As String = RecordMonitor(number).label & "  ( " & RecordMonitor(number).unitMeas & " )"
        Return (s)
    End Function
    ''' <summary>
    ''' Loads one measure. It stores label, presence and unit in RecordMonitor and fills the three
    ''' header entries (AVG, MIN, MAX) that the AggiungiIntestazione methods join. For indices 0 to
    ''' 8 it also attaches the matching child window, shows or hides it, and picks the decimals used
    ''' to round and format rows. _present is text: only "True" marks the record present, and any
    ''' other text leaves present as it was.
    ''' </summary>
    Private Sub CaricaValori(ByVal _indice As Integer, ByVal _label As String, ByVal _present As String, ByVal _unit As String)
        Dim decimali As Integer = 0
        RecordMonitor(_indice).label = _label
        If (_present = "True") Then
            RecordMonitor(_indice).present = True
        End If
        RecordMonitor(_indice).unitMeas = _unit
        RecordMonitor(_indice).qual = ""
        RecordMonitor(_indice).val = 0

        varUnitMeas(_indice) = _unit
        ' Each header entry has five fields: empty, "AVG label", empty, empty, unit. For label "T"
        ' and unit "°C", AggiungiIntestazione_R1 emits ",AVG T,,,°C,".
        varIntestazione(_indice).a = ""
        varIntestazione(_indice).b = "AVG " & _label
        varIntestazione(_indice).c = ""
        varIntestazione(_indice).d = ""
        varIntestazione(_indice).e = _unit

        varIntestazioneMIN(_indice).a = ""
        varIntestazioneMIN(_indice).b = "MIN " & _label
        varIntestazioneMIN(_indice).c = ""
        varIntestazioneMIN(_indice).d = ""
        varIntestazioneMIN(_indice).e = _unit

        varIntestazioneMAX(_indice).a = ""
        varIntestazioneMAX(_indice).b = "MAX " & _label
        varIntestazioneMAX(_indice).c = ""
        varIntestazioneMAX(_indice).d = ""
        varIntestazioneMAX(_indice).e = _unit

        ' Only indices 0 to 8 have a child window. Any other index gets only the shared arrays
        ' filled above.
        Select Case _indice

            Case 0  'WSpeed

                ' MdiParent makes the window a child of this form. Its visibility then follows
                ' _present, which VB converts from the "True" or "False" text.
                formMonitor00.MdiParent = Me
                formMonitor00.Text = _label
                formMonitor00.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor00.Visible = _present

                ' Decimals depend on the unit, and a unit not listed leaves decimali at 0. With
                ' "km/h", averages and extremes are rounded and written with 3 decimals.
                Select Case _unit
                    Case "m/s"
                        decimali = 2
                    Case "cm/s"
                        decimali = 0
                    Case "km/h"
                        decimali = 3
                    Case "knots"
                        decimali = 3
                    Case "mph"
                        decimali = 3
                End Select
                varDecimali(_indice) = decimali

                ' Called last, after NomeText, visibility and varDecimali(0) are in place.
                formMonitor00.SettingGraphic()

            Case 1  'WDirection

                formMonitor01.MdiParent = Me
                formMonitor01.Text = _label
                formMonitor01.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor01.Visible = _present
                ' Direction uses 1 decimal whatever its unit.
                decimali = 1
                varDecimali(_indice) = decimali

                formMonitor01.SettingGraphic()

            Case 2  'T

                formMonitor02.MdiParent = Me
                formMonitor02.Text = _label
                formMonitor02.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor02.Visible = _present

                ' °C gets 1 decimal and °F gets 2. Any other unit keeps 0.
                Select Case _unit
                    Case "°C"
                        decimali = 1
                    Case "°F"
                        decimali = 2
                End Select
                varDecimali(_indice) = decimali

                formMonitor02.SettingGraphic()

            Case 3  'RH

                formMonitor03.MdiParent = Me
                formMonitor03.Text = _label
                formMonitor03.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor03.Visible = _present
                decimali = 1
                varDecimali(_indice) = decimali

                formMonitor03.SettingGraphic()

            Case 4  'Patm

                formMonitor04.MdiParent = Me
                formMonitor04.Text = _label
                formMonitor04.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor04.Visible = _present

                ' Pressure units map to 1 to 5 decimals. An unlisted unit keeps 0.
                Select Case _unit
                    Case "hPa"
                        decimali = 1
                    Case "mmHg"
                        decimali = 3
                    Case "inchHg"
                        decimali = 4
                    Case "mmH2O"
                        decimali = 1
                    Case "inchH2O"
                        decimali = 3
                    Case "atm"
                        decimali = 5

                End Select
                varDecimali(_indice) = decimali


                formMonitor04.SettingGraphic()

            Case 5  'Radiation

                formMonitor05.MdiParent = Me
                formMonitor05.Text = _label
                formMonitor05.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor05.Visible = _present

                ' Radiation is rounded to whole numbers.
                decimali = 0
                varDecimali(_indice) = decimali

                formMonitor05.SettingGraphic()

            Case 6  'DewPoint

                formMonitor06.MdiParent = Me
                formMonitor06.Text = _label
                formMonitor06.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor06.Visible = _present

                ' Same rule as temperature, since dew point is loaded with umT.
                Select Case _unit
                    Case "°C"
                        decimali = 1
                    Case "°F"
                        decimali = 2
                End Select
                varDecimali(_indice) = decimali


                formMonitor06.SettingGraphic()

            Case 7  'TotalRainFall

                formMonitor07.MdiParent = Me
                formMonitor07.Text = _label
                formMonitor07.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor07.Visible = _present
                ' Total rainfall is written with 3 decimals.
                decimali = 3
                varDecimali(_indice) = decimali

                formMonitor07.SettingGraphic()

            Case 8  'RainRate

                formMonitor08.MdiParent = Me
                formMonitor08.Text = _label
                formMonitor08.NomeText = _label
                varTestoMonitor(_indice) = _label & "  ( " & _unit & " )"

                formMonitor08.Visible = _present
                ' Rain rate uses 1 decimal.
                decimali = 1
                varDecimali(_indice) = decimali

                formMonitor08.SettingGraphic()

        End Select


    End Sub

    ''' <summary>
    ''' Sizes the shared per-measure arrays, writes the instrument fields of the first header line,
    ''' loads every measure for the current instrument code and appends the column names. The arrays
    ''' are indexed by measure number 0 to 8. An upper bound of 10 leaves spare slots, and the
    ''' MIN/MAX arrays reach 13. ReDim discards contents, so calling this again resets all averages
    ''' and headers.
    ''' </summary>
    Private Sub SettingFormMonitor()

        ReDim RecordMonitor(10)

        ReDim varTestoMonitor(10)
        ReDim varErrore(10)
        ReDim varMonitor(10)
        ReDim varMonitorMIN(13)
        ReDim varMonitorMAX(13)
        ReDim varIntestazioneMIN(13)
        ReDim varIntestazioneMAX(13)
        ReDim counter(10)
        ReDim varDecimali(10)
        ReDim varIntestazione(10)
        ReDim varUnitMeas(10)
        ReDim varMonitorAuto(10)
        ReDim varMonitorScalaMin(10)
        ReDim varMonitorScalaMax(10)

        Dim idUtente As String
        ' indiceMonitor is left at 10 here. The tick sets it to each measure index before that
        ' child's NuovoRecord call.
        indiceMonitor = 10
        idUtente = InfoStrumento.UserID
        ' Commas in the user ID become dots because Intestazione is comma-separated, and a comma
        ' would shift every later column.
        If idUtente.Contains(",") Then
            idUtente = idUtente.Replace(",", ".")
        End If
        ' Instrument fields of the first header line. FirmVer and idUtente are joined with no
        ' comma between them.
        Intestazione = "[scarta]," & InfoStrumento.InstrModel & "," & InfoStrumento.InstrSN & "," & FirmVer & idUtente & ",48," & "MONITOR" & ",1,"
        ' The record interval is written in seconds with unit code 1 up to 60, otherwise in
        ' minutes with code 2. 30 gives "30,1," and 300 gives "5,2,". 150 gives 2.5, which
        ' Math.Round's default to-even rounding turns into "2,2,".
        If (freqMemoRec <= 60) Then
            Intestazione = Intestazione & freqMemoRec.ToString & ",1,"
        Else
            Intestazione = Intestazione & Math.Round(freqMemoRec / 60, 0).ToString & ",2,"
        End If

        Dim modeloStrumento As Integer
        modeloStrumento = InfoStrumento.InstrCode


        ' pres is passed as text to CaricaValori, where only "True" marks a measure present and
        ' shows its window.
        Dim pres As String = "True"

        ' Models 28 and 29 have no wind columns in their header below, so their wind windows stay
        ' hidden.
        If (modeloStrumento = 28) Or (modeloStrumento = 29) Then
            pres = "False"
        End If

        ' Wind speed and direction are loaded before the per-model Select, with pres = "True"
        ' but for models 28 and 29.
        CaricaValori(0, strWindSpeed, pres, umW)

        CaricaValori(1, strWindAzimuth, pres, um_WindAzimuth)

        ' Each instrument code marks the measures it carries as present and the rest as hidden,
        ' then appends the columns. Every branch follows the same pattern: one R1 entry per
        ' carried measure, then the MIN/MAX pairs joined with ",", then a newline and the second
        ' line from AggiungiIntestazione_R2. The R2 flags must equal the salvaRecord flags for the
        ' same code in timer1_Tick, so each row lines up under the header.
        Select Case modeloStrumento

            Case 0, 1
                pres = "False"
                CaricaValori(2, strT, pres, umT)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                ' R1_MinMax ends without a trailing comma, so a "," is inserted between
                ' consecutive pairs. The last pair is followed by the newline instead.
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                ' The second header line starts with the two columns that every row starts with,
                ' "00" and the sample time.
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                ' Flags m0 to m8 select measures 0 to 8. Here only wind speed and direction get
                ' columns.
                Call AggiungiIntestazione_R2(True, True, False, False, False, False, False, False, False)

            Case 2, 3
                pres = "True"
                ' Call order within a branch does not change the arrays, since each CaricaValori
                ' call writes only its own index. Presence comes from the pres value at the time
                ' of each call.
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                pres = "False"
                CaricaValori(2, strT, pres, umT)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, False, False, False, True, False, False, False)

            Case 4, 5
                pres = "True"
                CaricaValori(4, strAtmPressure, pres, umP)
                pres = "False"
                CaricaValori(2, strT, pres, umT)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, False, False, True, False, False, False, False)

            Case 6, 7
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                pres = "False"
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, False, False, True, False, False)

            Case 8, 9
                pres = "True"
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                pres = "False"
                CaricaValori(2, strT, pres, umT)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, False, False, True, True, False, False, False)

            Case 10, 11
                pres = "True"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                pres = "False"
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, False, True, True, False, False)

            Case 12, 13
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(6, strDP, pres, umT)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, True, False, True, False, False)

            Case 14, 15
                pres = "True"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                pres = "False"
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, True, True, True, False, False)

            Case 16, 17
                pres = "True"
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, False, False, False, False, False, True, True)

            Case 18, 19
                pres = "True"
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                CaricaValori(4, strAtmPressure, pres, umP)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, False, False, True, False, False, True, True)

            Case 20, 21
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                pres = "False"
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, False, False, True, True, True)

            Case 22, 23
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                CaricaValori(4, strAtmPressure, pres, umP)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, True, False, True, True, True)

            Case 24
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                pres = "False"
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                CaricaValori(4, strAtmPressure, pres, umP)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, False, True, True, False, False)

            Case 25
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                pres = "False"
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, True, True, True, False, False)

            Case 26
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                pres = "False"
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                ' Codes 26 to 29 carry no wind columns, so their second line passes False for m0
                ' and m1. With m0 False the first MIN/MAX pair starts with its own ",", which
                ' leaves an empty column after the AVG list. salvaRecord does the same, so rows
                ' still line up.
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(False, False, True, True, False, False, True, True, True)


            Case 27
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                CaricaValori(4, strAtmPressure, pres, umP)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(False, False, True, True, True, False, True, True, True)

            Case 28
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                CaricaValori(4, strAtmPressure, pres, umP)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(False, False, True, True, False, False, True, False, False)

            Case 29
                pres = "True"
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(4, strAtmPressure, pres, umP)
                pres = "False"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(False, False, True, True, True, False, True, False, False)

            ' Any code not listed shows every measure and lists all nine in the header.
            ' timer1_Tick has no matching Case Else, so its rows for such a code carry only the
            ' error code and the time.
            Case Else
                pres = "True"
                CaricaValori(5, strPyranometer, pres, um_Pyranometer)
                CaricaValori(2, strT, pres, umT)
                CaricaValori(3, strRH, pres, um_RH)
                CaricaValori(4, strAtmPressure, pres, umP)
                CaricaValori(6, strDP, pres, umT)
                CaricaValori(7, strTotalRainFall, pres, umTotalRainFall)
                CaricaValori(8, strRainRate, pres, umRainRate)
                Call AggiungiIntestazione_R1(0)
                Call AggiungiIntestazione_R1(1)
                Call AggiungiIntestazione_R1(2)
                Call AggiungiIntestazione_R1(3)
                Call AggiungiIntestazione_R1(4)
                Call AggiungiIntestazione_R1(5)
                Call AggiungiIntestazione_R1(6)
                Call AggiungiIntestazione_R1(7)
                Call AggiungiIntestazione_R1(8)
                Call AggiungiIntestazione_R1_MinMax(0)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(1)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(2)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(3)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(4)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(5)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(6)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(7)
                Intestazione = Intestazione & ","
                Call AggiungiIntestazione_R1_MinMax(8)
                Intestazione = Intestazione & Environment.NewLine & "Err Code,Date,"
                Call AggiungiIntestazione_R2(True, True, True, True, True, True, True, True, True)

        End Select
    End Sub

    ''' <summary>
    ''' Appends one measure's AVG entry: five fields, each followed by a comma. Label RH with unit %
    ''' gives ",AVG RH,,,%,".
    ''' </summary>
    Private Sub AggiungiIntestazione_R1(ByVal misura As Integer)

        Intestazione = Intestazione & varIntestazione(misura).a & "," & varIntestazione(misura).b & "," & varIntestazione(misura).c & "," & varIntestazione(misura).d & "," & varIntestazione(misura).e & ","

    End Sub

    ''' <summary>
    ''' Appends the MIN and MAX entries of one measure as ten fields with no trailing comma, so
    ''' callers add the separator between measures. Label T with unit °C gives ",MIN T,,,°C,,MAX
    ''' T,,,°C".
    ''' </summary>
    Private Sub AggiungiIntestazione_R1_MinMax(ByVal misura As Integer)

        Intestazione = Intestazione & varIntestazioneMIN(misura).a & "," & varIntestazioneMIN(misura).b & "," & varIntestazioneMIN(misura).c & "," & varIntestazioneMIN(misura).d & "," & varIntestazioneMIN(misura).e & "," & varIntestazioneMAX(misura).a & "," & varIntestazioneMAX(misura).b & "," & varIntestazioneMAX(misura).c & "," & varIntestazioneMAX(misura).d & "," & varIntestazioneMAX(misura).e

    End Sub

    ''' <summary>
    ''' Builds the second header line. It writes an "AVG label  ( unit )" column for each flagged
    ''' measure, each followed by a comma, then a MIN and MAX pair per flagged measure in the same
    ''' order. The m0 pair has no leading comma, and later pairs start with ",". salvaRecord uses
    ''' the same layout for data, so the flags passed here and there for one instrument code must be
    ''' equal.
    ''' </summary>
    Private Sub AggiungiIntestazione_R2(ByVal m0 As Boolean, ByVal m1 As Boolean, ByVal m2 As Boolean, ByVal m3 As Boolean, ByVal m4 As Boolean, ByVal m5 As Boolean, ByVal m6 As Boolean, ByVal m7 As Boolean, ByVal m8 As Boolean)

        Dim str As StringBuilder = New StringBuilder

        ' With only m0 and m1 set and texts "W  ( m/s )" and "D  ( ° )", the line is "AVG W  ( m/s
        ' ),AVG D  ( ° ),MIN W  ( m/s ),MAX W  ( m/s ),MIN D  ( ° ),MAX D  ( ° )".
        If m0 = True Then str.Append("AVG " & varTestoMonitor(0) & ",")
        If m1 = True Then str.Append("AVG " & varTestoMonitor(1) & ",")
        If m2 = True Then str.Append("AVG " & varTestoMonitor(2) & ",")
        If m3 = True Then str.Append("AVG " & varTestoMonitor(3) & ",")
        If m4 = True Then str.Append("AVG " & varTestoMonitor(4) & ",")
        If m5 = True Then str.Append("AVG " & varTestoMonitor(5) & ",")
        If m6 = True Then str.Append("AVG " & varTestoMonitor(6) & ",")
        If m7 = True Then str.Append("AVG " & varTestoMonitor(7) & ",")
        If m8 = True Then str.Append("AVG " & varTestoMonitor(8) & ",")

        If m0 = True Then
            str.Append("MIN " & varTestoMonitor(0) & ",")
            str.Append("MAX " & varTestoMonitor(0))
        End If

        If m1 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(1) & ",")
            str.Append("MAX " & varTestoMonitor(1))
        End If

        If m2 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(2) & ",")
            str.Append("MAX " & varTestoMonitor(2))
        End If

        If m3 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(3) & ",")
            str.Append("MAX " & varTestoMonitor(3))
        End If

        If m4 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(4) & ",")
            str.Append("MAX " & varTestoMonitor(4))

        End If

        If m5 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(5) & ",")
            str.Append("MAX " & varTestoMonitor(5))

        End If

        If m6 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(6) & ",")
            str.Append("MAX " & varTestoMonitor(6))
        End If

        If m7 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(7) & ",")
            str.Append("MAX " & varTestoMonitor(7))
        End If

        If m8 = True Then
            str.Append(",")
            str.Append("MIN " & varTestoMonitor(8) & ",")
            str.Append("MAX " & varTestoMonitor(8))
        End If

        ' Every branch of SettingFormMonitor ends with this call, so Intestazione always finishes
        ' with a newline and the first appended row starts on its own line.
        Intestazione = Intestazione & str.ToString

        Intestazione = Intestazione & Environment.NewLine

    End Sub


    Private Sub ExitToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripButton.Click

        ' Closing goes through FormStartStopMonitor_FormClosing, which asks for confirmation and
        ' may cancel.
        Me.Close()

    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CascadeToolStripMenuItem.Click
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileVerticalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub minimizeAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles minimizeAllToolStripMenuItem.Click
        ' Minimizes each MDI child window of this form.
        For Each child As Form In Me.MdiChildren
            child.WindowState = FormWindowState.Minimized
        Next child
    End Sub
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        endAllChildForm()
    End Sub
    ''' <summary>
    ''' StopMonitor's Yes/No prompt decides the close, and No cancels it while logging keeps
    ''' running. On Yes, fineMonitor is already True, so ticks stop their work. fg_monitor and
    ''' fg_serial_busy are then cleared, and the else branch tears down the children and sets the
    ''' closing globals.
    ''' </summary>
    Private Sub FormStartStopMonitor_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        If (StopMonitor()) Then
            fg_monitor = False
        Else
            e.Cancel = True
            Exit Sub
        End If

        ' The body clears the condition, so the loop ends after its first pass.
        While fg_serial_busy
            fg_serial_busy = False
        End While


        ' While fineMonitor is False the close is cancelled. StopMonitor sets it True on Yes
        ' before this check.
        If fineMonitor = False Then
            e.Cancel = True
        Else

            endAllChildForm()

            fg_FormSecondario = False
            e.Cancel = False
            fg_req_end_monitor = True
            counterCloseMonitor = 180
            fg_Form_Monitor_Attivo = False

        End If


    End Sub

    ''' <summary>
    ''' Raises chiudiChildForm and closes every MDI child, then disposes this form. It then
    ''' refreshes ExpTree1 and ExpTree2 on MDIParent1 where an item is selected, and lowers
    ''' chiudiChildForm again.
    ''' </summary>
    Private Sub endAllChildForm()

        chiudiChildForm = True
        ' MdiChildren returns an array, so closing children inside the loop does not disturb the
        ' iteration.
        For Each t As Form In Me.MdiChildren
            t.Close()
        Next
        Me.Dispose()
        With MDIParent1
            If .ExpTree1.SelectedItem IsNot Nothing Then
                .ExpTree1.Refresh()
            End If
            If .ExpTree2.SelectedItem IsNot Nothing Then
                .ExpTree2.Refresh()
            End If
        End With
        chiudiChildForm = False
    End Sub

    ' Convert Hexadecimal to Decimal
    Private Function Conv_Hex_to_Dec(ByVal hexValue As String) As Integer
        ' Integer.Parse with HexNumber takes digits without a "0x" prefix and reads them as 32-bit
        ' two's complement: "1F" gives 31 and "FFFFFFFF" gives -1. Invalid digits raise
        ' FormatException, and more than eight significant digits raise OverflowException.
        Dim str1 As Integer = Integer.Parse(hexValue, System.Globalization.NumberStyles.HexNumber)
        Return str1
    End Function


    Private Sub EliminaCartella(ByVal folder As String)
        ' Deletes the folder and everything under it. Directory.Delete throws if the folder is
        ' missing or a file in it is in use.
        Directory.Delete(folder, True)
    End Sub
    ''' <summary>
    ''' Clearing fineMonitor lets timer1_Tick pass its first check, and the status labels lose any
    ''' text they held.
    ''' </summary>
    Private Sub StartMonitor()


        fineMonitor = False

        Me.ExitToolStripButton.Enabled = True
        timer1.Enabled = True
        timer1.Start()

        toolStripStatusLabel2.Text = ""
        ToolStripStatusLabel3.Text = ""
        ToolStripStatusLabel5.Text = ""
        ToolStripStatusLabel4.Text = ""
        ToolStripStatusLabel6.Text = ""

    End Sub
    Private Function StopMonitor() As Boolean

        ' Button2 (No) is the default, so pressing Enter does not stop the monitor.
        Dim risposta As DialogResult = MessageBox.Show(StringaTesto(901), "HD52.3D-S", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)

        ' Only Yes sets fineMonitor, which makes every later tick return at once, and returns True
        ' so FormClosing proceeds.
        If risposta = DialogResult.Yes Then
            fineMonitor = True
            Me.ExitToolStripButton.Enabled = True
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Formats as "yy/MM/dd HH:mm:ss" by hand. The year is padded to four digits and its last two
    ''' are kept, so year 1 becomes "01" and the text round-trips through formattaStringToDataOra.
    ''' </summary>
    Private Function formattaDataOraToString(ByVal _date As DateTime) As String
        Dim s As String = _date.Year.ToString("D4").Substring(2, 2) & "/" & _date.Month.ToString("D2") & "/" & _date.Day.ToString("D2") & " " & _date.Hour.ToString("D2") & ":" & _date.Minute.ToString("D2") & ":" & _date.Second.ToString("D2")
        Return s
    End Function

    ''' <summary>
    ''' Parses the fixed "yy/MM/dd HH:mm:ss" layout by position: year at 0, month at 3, day at 6,
    ''' hour at 9, minute at 12, second at 15. The two digits of the year are used as the year
    ''' itself, so "01/01/01 00:00:00" yields year 1, January 1, midnight. Shorter text raises
    ''' ArgumentOutOfRangeException, and non-digits raise FormatException.
    ''' </summary>
    Private Function formattaStringToDataOra(ByVal str As String) As DateTime
        Dim anno As Integer = Convert.ToInt32(str.Substring(0, 2))
        Dim mese As Integer = Convert.ToInt32(str.Substring(3, 2))
        Dim giorno As Integer = Convert.ToInt32(str.Substring(6, 2))
        Dim ora As Integer = Convert.ToInt32(str.Substring(9, 2))
        Dim minuti As Integer = Convert.ToInt32(str.Substring(12, 2))
        Dim secondi As Integer = Convert.ToInt32(str.Substring(15, 2))
        Dim d As DateTime = New DateTime(anno, mese, giorno, ora, minuti, secondi)
        Return d
    End Function


#Region "Gestione dati"

    ''' <summary>
    ''' Processes each new sample once. It skips the tick when stopped or when newDataMonitor has
    ''' not changed. Otherwise it parses NewRecord, updates averages and interval extremes and
    ''' refreshes the nine child windows. It then decides whether logging has started, whether a row
    ''' is due and whether a new file is due. Averages and windows update even before the start
    ''' time; file writing waits for it.
    ''' </summary>
    Private Sub timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer1.Tick
        '
        'identifica se c'è un aggiornamento di dati e li visualizza
        '
        Dim elementi() As String
        If fineMonitor Then Exit Sub
        ' newDataMonitor carries the sample time text. A sample counts as new only when that time
        ' differs from the one stored in oldDataMonitor after the last processed sample.
        If newDataMonitor = oldDataMonitor Then Exit Sub

        ' Shows dashes while dataLastRecord still equals the CDate value Load assigned.
        If dataLastRecord = CDate("01/01/01 00:00:00") Then
            ToolStripStatusLabel5.Text = "Last Rec: --/--/-- --:--:--"
        Else
            ToolStripStatusLabel5.Text = "Last Rec: " & formattaDataOraToString(dataLastRecord)
        End If

        ' The same time text is parsed by formattaStringToDataOra below, so it must follow the
        ' yy/MM/dd HH:mm:ss layout.
        ToolStripStatusLabel4.Text = "Current: " & newDataMonitor

        ' Field 0 of the ';'-separated record is skipped, and fields 1 to 9 hold measures 0 to 8,
        ' so NewRecord needs at least ten fields.
        elementi = NewRecord.Split(";")
        ' dato holds this tick's samples by measure index. After a row is written it also restarts
        ' the interval extremes.
        Dim dato(10) As Double

        For i As Integer = 0 To 8
            Dim indiceDato As Integer = i + 1
            ' A field containing "ERR" is kept verbatim and later written in place of that
            ' measure's average, min and max. Its sample is 0, which only a first record takes
            ' into the average.
            If elementi(indiceDato).Contains("ERR") = False Then
                varErrore(i) = ""
                ' CDbl parses with the current culture, so a dot from the instrument is swapped
                ' for the local separator first. With "," as separator, "12.5" becomes "12,5" and
                ' parses to 12.5.
                If SeparatoreDecimale <> "." Then
                    elementi(indiceDato) = elementi(indiceDato).Replace(".", SeparatoreDecimale)
                End If
                dato(i) = CDbl(elementi(indiceDato))

                ' Running extremes since the last written row. On the first tick these compare
                ' against zeros from ReDim, but the seeding loop below overwrites both.
                If (dato(i) >= varMonitorMAX(i)) Then
                    varMonitorMAX(i) = dato(i)
                End If
                If (dato(i) <= varMonitorMIN(i)) Then
                    varMonitorMIN(i) = dato(i)
                End If

            Else
                varErrore(i) = elementi(indiceDato)
                dato(i) = 0
            End If
        Next

        For i As Integer = 0 To 8

            ' The first sample after Load seeds average, max and min with the sample itself, and
            ' an ERR field is seeded as 0.
            If fg_nuovoMonitor Then

                varMonitor(i) = dato(i)
                varMonitorMAX(i) = dato(i)
                varMonitorMIN(i) = dato(i)
            ElseIf varErrore(i) = "" Then

                ' Measure 7 (TotalRainFall) takes the latest sample as is. All the other measures
                ' are smoothed. A sample that read an error leaves the average as it was.
                If Not (i = 7) Then
                    ' Exponential smoothing with the weights from Load. With freqMemoRec 10, M1 is
                    ' 0.9 and M2 is 0.1, so an average of 20 and a sample of 30 give 0.9 * 20 +
                    ' 0.1 * 30 = 21.
                    varMonitor(i) = M1 * varMonitor(i) + M2 * dato(i)
                Else
                    varMonitor(i) = dato(i)
                End If

            End If
        Next
        ' From here on, samples are blended instead of seeding.
        fg_nuovoMonitor = False
        ' Before each window's NuovoRecord call, indiceMonitor is set to that window's measure
        ' index, and it ends at 8.
        indiceMonitor = 0
        formMonitor00.NuovoRecord()
        indiceMonitor = 1
        formMonitor01.NuovoRecord()
        indiceMonitor = 2
        formMonitor02.NuovoRecord()
        indiceMonitor = 3
        formMonitor03.NuovoRecord()
        indiceMonitor = 4
        formMonitor04.NuovoRecord()
        indiceMonitor = 5
        formMonitor05.NuovoRecord()
        indiceMonitor = 6
        formMonitor06.NuovoRecord()
        indiceMonitor = 7
        formMonitor07.NuovoRecord()
        indiceMonitor = 8
        formMonitor08.NuovoRecord()

        ' Marks this sample time as processed, so later ticks with the same time return at the
        ' check near the top.
        oldDataMonitor = newDataMonitor
        fg_newData = True

        Dim dd As DateTime
        ' Until the sample clock reaches iniMemoFile_Hour:iniMemoFile_Min, the tick returns
        ' without writing. With a start of 08:30, a sample at 08:29 returns, while one at 08:30 or
        ' 09:05 starts logging. Only hour and minute are compared.
        If fg_iniSaveMonitor Then
            dd = formattaStringToDataOra(newDataMonitor)
            '
            ' ###################################################
            'QUESTO SISTEMA NON FUNZIONA QUANDO LO STRUMENTO E' SPENTO DURANI LE ORE DI MEMOFILE INI
            '####################################################
            '
            If (dd.Hour > iniMemoFile_Hour) Then
                fg_iniSaveMonitor = False
                pathFile = DirectoryMonitor & "\" & InfoStrumento.InstrSN & " " & DataFile & ".d32"
                ' WriteAllText replaces any file already at that path. The file clock starts at
                ' this sample, and dataLastRecord is set to year 1, so the difference below
                ' exceeds any freqMemoRec and the first row is written on this same tick.
                File.WriteAllText(pathFile, Intestazione, Encoding.UTF8)
                dataLastFile = formattaStringToDataOra(newDataMonitor)
                dataNewFile = formattaStringToDataOra(newDataMonitor)
                dataDiffFile = dataNewFile - dataLastFile
                dataLastRecord = formattaStringToDataOra("01/01/01 00:00:00")
                dataNewRecord = formattaStringToDataOra(newDataMonitor)
                dataDiffRecord = dataNewRecord - dataLastRecord
            ElseIf (dd.Hour = iniMemoFile_Hour) Then
                ' Logging starts the same way as in the branch above, here when the hour matches
                ' and the minute has been reached.
                If (dd.Minute >= iniMemoFile_Min) Then
                    fg_iniSaveMonitor = False
                    pathFile = DirectoryMonitor & "\" & InfoStrumento.InstrSN & " " & DataFile & ".d32"
                    File.WriteAllText(pathFile, Intestazione, Encoding.UTF8)
                    dataLastFile = formattaStringToDataOra(newDataMonitor)
                    dataNewFile = formattaStringToDataOra(newDataMonitor)
                    dataDiffFile = dataNewFile - dataLastFile
                    dataLastRecord = formattaStringToDataOra("01/01/01 00:00:00")
                    dataNewRecord = formattaStringToDataOra(newDataMonitor)
                    dataDiffRecord = dataNewRecord - dataLastRecord
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If

        ' Recomputed after a possible start of logging, so the due check uses the current
        ' dataLastRecord.
        dataNewRecord = formattaStringToDataOra(newDataMonitor)
        dataDiffRecord = dataNewRecord - dataLastRecord
        ' Row values by slot: 0 to 8 are the averages of measures 0 to 8, and 9 + 2i and 10 + 2i
        ' are the min and max of measure i. Measure 3 uses slots 15 and 16, and measure 8 uses the
        ' last slots, 25 and 26.
        Dim recordLetturaStringa(26) As String
        Dim rigaDati As String
        For i As Integer = 0 To 8
            If varErrore(i) = "" Then
                ' Rounding and then formatting with the same number of decimals gives fixed-width
                ' columns. With varDecimali 1, an average of 21.347 becomes 21.3, and "{0,10:0.0}"
                ' right-aligns it as "      21.3" in ten characters.
                Dim media As Double = Math.Round(varMonitor(i), varDecimali(i))
                Dim minimo As Double = Math.Round(varMonitorMIN(i), varDecimali(i))
                Dim massimo As Double = Math.Round(varMonitorMAX(i), varDecimali(i))

                '###################################################################
                ' 22/10/13
                ' Se qualcosa non funziona... guarda qusta parte di programma!!!!!
                '###################################################################
                Dim a As String = ""
                Dim b As String = ""
                Dim c As String = ""
                ' Only decimal counts 0 to 10 have a format. Any other count leaves the three
                ' strings empty.
                Select Case varDecimali(i)
                    Case 0
                        a = String.Format("{0,10:0}", media)
                        b = String.Format("{0,10:0}", minimo)
                        c = String.Format("{0,10:0}", massimo)
                    Case 1
                        a = String.Format("{0,10:0.0}", media)
                        b = String.Format("{0,10:0.0}", minimo)
                        c = String.Format("{0,10:0.0}", massimo)
                    Case 2
                        a = String.Format("{0,10:0.00}", media)
                        b = String.Format("{0,10:0.00}", minimo)
                        c = String.Format("{0,10:0.00}", massimo)
                    Case 3
                        a = String.Format("{0,10:0.000}", media)
                        b = String.Format("{0,10:0.000}", minimo)
                        c = String.Format("{0,10:0.000}", massimo)
                    Case 4
                        a = String.Format("{0,10:0.0000}", media)
                        b = String.Format("{0,10:0.0000}", minimo)
                        c = String.Format("{0,10:0.0000}", massimo)
                    Case 5
                        a = String.Format("{0,10:0.00000}", media)
                        b = String.Format("{0,10:0.00000}", minimo)
                        c = String.Format("{0,10:0.00000}", massimo)
                    Case 6
                        a = String.Format("{0,10:0.000000}", media)
                        b = String.Format("{0,10:0.000000}", minimo)
                        c = String.Format("{0,10:0.000000}", massimo)
                    Case 7
                        a = String.Format("{0,10:0.0000000}", media)
                        b = String.Format("{0,10:0.0000000}", minimo)
                        c = String.Format("{0,10:0.0000000}", massimo)
                    Case 8
                        a = String.Format("{0,10:0.00000000}", media)
                        b = String.Format("{0,10:0.00000000}", minimo)
                        c = String.Format("{0,10:0.00000000}", massimo)
                    Case 9
                        a = String.Format("{0,10:0.000000000}", media)
                        b = String.Format("{0,10:0.000000000}", minimo)
                        c = String.Format("{0,10:0.000000000}", massimo)
                    Case 10
                        a = String.Format("{0,10:0.0000000000}", media)
                        b = String.Format("{0,10:0.0000000000}", minimo)
                        c = String.Format("{0,10:0.0000000000}", massimo)


                End Select


                recordLetturaStringa(i) = a
                recordLetturaStringa(9 + (i * 2)) = b
                recordLetturaStringa(10 + (i * 2)) = c
                ' The formats follow the current culture, so a local separator such as "," is
                ' turned back into "." here. Otherwise a decimal comma would split one value into
                ' two columns of the comma-separated row.
                If SeparatoreDecimale <> "." Then
                    recordLetturaStringa(i) = recordLetturaStringa(i).Replace(SeparatoreDecimale, ".")
                    recordLetturaStringa(9 + (i * 2)) = recordLetturaStringa(9 + (i * 2)).Replace(SeparatoreDecimale, ".")
                    recordLetturaStringa(10 + (i * 2)) = recordLetturaStringa(10 + (i * 2)).Replace(SeparatoreDecimale, ".")
                End If

            Else
                ' The ERR text replaces average, min and max, so all three columns of that measure
                ' show it.
                recordLetturaStringa(i) = varErrore(i)
                recordLetturaStringa(9 + (i * 2)) = varErrore(i)
                recordLetturaStringa(10 + (i * 2)) = varErrore(i)
            End If
        Next
        ' Every row starts with the error code "00" and the sample time, matching the "Err
        ' Code,Date," start of the second header line.
        rigaDati = "00" & "," & newDataMonitor & ","

        Dim modeloStrumento As Integer = Variabili.InfoStrumento.InstrCode

        ' The flags for each code must equal those passed to AggiungiIntestazione_R2 in
        ' SettingFormMonitor, so each value falls under its header column.
        Select Case modeloStrumento

            Case 0, 1
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, False, False, False, False, False, False, False)

            Case 2, 3

                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, False, False, False, True, False, False, False)

            Case 4, 5

                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, False, False, True, False, False, False, False)

            Case 6, 7
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, False, False, True, False, False)


                'CON PATM
            Case 8, 9

                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, False, False, True, True, False, False, False)

            Case 10, 11

                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, False, True, True, False, False)


                'CON PATM
            Case 12, 13
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, True, False, True, False, False)

            Case 14, 15
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, True, True, True, False, False)


            Case 16, 17
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, False, False, False, False, False, True, True)

            Case 18, 19
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, False, False, True, False, False, True, True)

            Case 20, 21
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, False, False, True, True, True)

            Case 22, 23
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, True, False, True, True, True)

            Case 24
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, False, True, True, False, False)

            Case 25
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, True, True, True, True, True, True, True, False, False)

            Case 26
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, False, False, True, True, False, False, True, True, True)

            Case 27
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, False, False, True, True, True, False, True, True, True)

            Case 28
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, False, False, True, True, False, False, True, False, False)

            Case 29
                rigaDati = rigaDati & salvaRecord(recordLetturaStringa, False, False, True, True, True, False, True, False, False)

        End Select

        dataNewRecord = formattaStringToDataOra(newDataMonitor)
        dataDiffRecord = dataNewRecord - dataLastRecord

        ' A row is due once freqMemoRec seconds have passed since the last one. With 60, a sample
        ' 59 s after the last row is skipped and one 60 s after it is written. When no row is due,
        ' rigaDati is discarded.
        If dataDiffRecord.TotalSeconds >= freqMemoRec Then

            dataNewFile = formattaStringToDataOra(newDataMonitor)
            dataDiffFile = dataNewFile - dataLastFile
            ' After freqMemoFile seconds (hours from the setup file times 3600), the file at the
            ' path built from DataFile is rewritten with the header alone before the row is
            ' appended. The file clock then restarts.
            If dataDiffFile.TotalSeconds >= freqMemoFile Then
                pathFile = DirectoryMonitor & "\" & InfoStrumento.InstrSN & " " & DataFile & ".d32"
                File.WriteAllText(pathFile, Intestazione, Encoding.UTF8)
                dataLastFile = dataNewFile
            End If

            ' The row is appended with a trailing newline in ASCII encoding, while the header was
            ' written in UTF-8.
            File.AppendAllText(pathFile, rigaDati & Environment.NewLine, Encoding.ASCII)

            ' The next row falls due freqMemoRec seconds after this sample time rather than after
            ' the previous due time, so a gap between samples produces no catch-up rows.
            dataLastRecord = formattaStringToDataOra(newDataMonitor)

            ' Min and max restart from this tick's sample for the next interval. A measure that
            ' read ERR restarts empty, so its next valid sample sets both.
            For i As Integer = 0 To 8
                ' The smoothed average in varMonitor is not reset here, so it carries across rows
                ' while min and max restart.
                varMonitorMAX(i) = dato(i)
                varMonitorMIN(i) = dato(i)
                If varErrore(i) <> "" Then varMonitorMAX(i) = Double.MinValue : varMonitorMIN(i) = Double.MaxValue

            Next

            ToolStripStatusLabel6.Text = pathFile
        End If


    End Sub
    ''' <summary>
    ''' Builds the data part of a row from the slot array the tick fills, in the same layout as
    ''' AggiungiIntestazione_R2. It writes the averages of the flagged measures, each followed by a
    ''' comma, then a min,max pair per flagged measure. The m0 pair has no leading comma and later
    ''' pairs start with one, so with m0 False an empty column follows the averages, as in the
    ''' header. With only m0 and m1 set, the result is avg0,avg1,min0,max0,min1,max1.
    ''' </summary>
    Private Function salvaRecord(ByVal strRecMonitor() As String, ByVal m0 As Boolean, ByVal m1 As Boolean, ByVal m2 As Boolean, ByVal m3 As Boolean, ByVal m4 As Boolean, ByVal m5 As Boolean, ByVal m6 As Boolean, ByVal m7 As Boolean, ByVal m8 As Boolean) As String

        Dim str As StringBuilder = New StringBuilder

        If m0 = True Then str.Append(strRecMonitor(0) & ",")
        If m1 = True Then str.Append(strRecMonitor(1) & ",")
        If m2 = True Then str.Append(strRecMonitor(2) & ",")
        If m3 = True Then str.Append(strRecMonitor(3) & ",")
        If m4 = True Then str.Append(strRecMonitor(4) & ",")
        If m5 = True Then str.Append(strRecMonitor(5) & ",")
        If m6 = True Then str.Append(strRecMonitor(6) & ",")
        If m7 = True Then str.Append(strRecMonitor(7) & ",")
        If m8 = True Then str.Append(strRecMonitor(8) & ",")

        If m0 = True Then
            str.Append(strRecMonitor(9) & ",")
            str.Append(strRecMonitor(10))

        End If

        If m1 = True Then
            str.Append(",")
            str.Append(strRecMonitor(11) & ",")
            str.Append(strRecMonitor(12))
        End If

        If m2 = True Then
            str.Append(",")
            str.Append(strRecMonitor(13) & ",")
            str.Append(strRecMonitor(14))
        End If

        If m3 = True Then
            str.Append(",")
            str.Append(strRecMonitor(15) & ",")
            str.Append(strRecMonitor(16))
        End If

        If m4 = True Then
            str.Append(",")
            str.Append(strRecMonitor(17) & ",")
            str.Append(strRecMonitor(18))
        End If

        If m5 = True Then
            str.Append(",")
            str.Append(strRecMonitor(19) & ",")
            str.Append(strRecMonitor(20))
        End If

        If m6 = True Then
            str.Append(",")
            str.Append(strRecMonitor(21) & ",")
            str.Append(strRecMonitor(22))
        End If

        If m7 = True Then
            str.Append(",")
            str.Append(strRecMonitor(23) & ",")
            str.Append(strRecMonitor(24))

        End If
        If m8 = True Then
            str.Append(",")
            str.Append(strRecMonitor(25) & ",")
            str.Append(strRecMonitor(26))
        End If

        salvaRecord = str.ToString

    End Function


#End Region

    'gestione menu vista in MDI PARENT
    Private Sub toolbarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolbarDati.Click
        ' Copies the menu item's checked state into the global flag for the data panel.
        fg_panel_data_monitor = toolbarDati.Checked
    End Sub
    Private Sub toolStripMenuItem1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles toolbarMonitor.Click
        ' Copies the menu item's checked state into the global flag for the monitor panel.
        fg_panel_monitor_monitor = toolbarMonitor.Checked
    End Sub

    ''' <summary>
    ''' Reads SetupMonitor.txt from DirectoryIni, joined with no separator, so DirectoryIni needs
    ''' its own trailing one. The first line with no "#" anywhere in it holds the settings as
    ''' ';'-separated fields. Field 0 is the record interval in seconds, field 1 the file interval
    ''' in hours and field 2 the start time as HHMM. Then each measure i has three fields from 3 +
    ''' 3i on: auto flag, scale min and scale max. Any failure is swallowed, keeping whatever was
    ''' set before it.
    ''' </summary>
    Private Sub LeggiParametri()

        Try

            Dim txt As String
            Dim elementi() As String

            txt = System.IO.File.ReadAllText(DirectoryIni & "SetupMonitor.txt")
            ' Lines are split on CR, and any LF left in a line is removed before it is used.
            elementi = txt.Split(Chr(13))

            Dim comando As String = ""
            For i As Integer = 0 To elementi.Length - 1
                If elementi(i).Contains("#") Then
                Else
                    If elementi(i).Contains(Chr(10)) Then
                        elementi(i) = elementi(i).Replace(Chr(10), "")
                    End If
                    ' Only the first setting line is used. If every line has a "#", comando stays
                    ' empty, and Convert.ToInt32 below throws; the Catch swallows this and all
                    ' settings stay unchanged.
                    comando = elementi(i).Trim
                    Exit For
                End If
            Next
            parametri = comando.Split(";")

            freqMemoRec = Convert.ToInt32(parametri(0))
            ' A file interval of 24 becomes 86400 seconds, which the tick compares with
            ' dataDiffFile.
            freqMemoFile = Convert.ToInt32(parametri(1)) * 3600

            ' The start time is four digits, hours then minutes: "0830" gives 8 and 30. Fewer than
            ' four characters throw, and parsing stops there.
            iniMemoFile_Hour = Convert.ToInt32(parametri(2).Substring(0, 2))
            iniMemoFile_Min = Convert.ToInt32(parametri(2).Substring(2, 2))

            ' A flag of 0 fixes measure 0's scale to the next two fields. Any other number turns
            ' on automatic scaling and leaves the stored scale values as they were. A line
            ' starting "60;24;0830;0;0;20" gives a fixed wind speed scale from 0 to 20.
            If CDbl(parametri(3)) = 0 Then
                varMonitorAuto(0) = False
                ' As in the tick, a dot is swapped for the local separator before CDbl parses with
                ' the current culture: "2.5" with separator "," becomes "2,5" and reads as 2.5.
                If SeparatoreDecimale <> "." Then
                    If parametri(4).Contains(".") Then
                        varMonitorScalaMin(0) = CDbl(parametri(4).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(0) = CDbl(parametri(4))
                    End If
                Else
                    varMonitorScalaMin(0) = CDbl(parametri(4))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(5).Contains(".") Then
                        varMonitorScalaMax(0) = CDbl(parametri(5).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(0) = CDbl(parametri(5))
                    End If
                Else
                    varMonitorScalaMax(0) = CDbl(parametri(5))
                End If
            Else
                varMonitorAuto(0) = True
            End If

            ' windDir
            If CDbl(parametri(6)) = 0 Then
                varMonitorAuto(1) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(7).Contains(".") Then
                        varMonitorScalaMin(1) = CDbl(parametri(7).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(1) = CDbl(parametri(7))
                    End If
                Else
                    varMonitorScalaMin(1) = CDbl(parametri(7))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(8).Contains(".") Then
                        varMonitorScalaMax(1) = CDbl(parametri(8).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(1) = CDbl(parametri(8))
                    End If
                Else
                    varMonitorScalaMax(1) = CDbl(parametri(8))
                End If
            Else
                varMonitorAuto(1) = True
            End If

            If CDbl(parametri(9)) = 0 Then
                varMonitorAuto(2) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(10).Contains(".") Then
                        varMonitorScalaMin(2) = CDbl(parametri(10).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(2) = CDbl(parametri(10))
                    End If
                Else
                    varMonitorScalaMin(2) = CDbl(parametri(10))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(11).Contains(".") Then
                        varMonitorScalaMax(2) = CDbl(parametri(11).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(2) = CDbl(parametri(11))
                    End If
                Else
                    varMonitorScalaMax(2) = CDbl(parametri(11))
                End If
            Else
                varMonitorAuto(2) = True
            End If

            If CDbl(parametri(12)) = 0 Then
                varMonitorAuto(3) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(13).Contains(".") Then
                        varMonitorScalaMin(3) = CDbl(parametri(13).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(3) = CDbl(parametri(13))
                    End If
                Else
                    varMonitorScalaMin(3) = CDbl(parametri(13))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(14).Contains(".") Then
                        varMonitorScalaMax(3) = CDbl(parametri(14).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(3) = CDbl(parametri(14))
                    End If
                Else
                    varMonitorScalaMax(3) = CDbl(parametri(14))
                End If
            Else
                varMonitorAuto(3) = True
            End If

            If CDbl(parametri(15)) = 0 Then
                varMonitorAuto(4) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(16).Contains(".") Then
                        varMonitorScalaMin(4) = CDbl(parametri(16).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(4) = CDbl(parametri(16))
                    End If
                Else
                    varMonitorScalaMin(4) = CDbl(parametri(16))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(17).Contains(".") Then
                        varMonitorScalaMax(4) = CDbl(parametri(17).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(4) = CDbl(parametri(17))
                    End If
                Else
                    varMonitorScalaMax(4) = CDbl(parametri(17))
                End If
            Else
                varMonitorAuto(4) = True
            End If

            If CDbl(parametri(18)) = 0 Then
                varMonitorAuto(5) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(19).Contains(".") Then
                        varMonitorScalaMin(5) = CDbl(parametri(19).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(5) = CDbl(parametri(19))
                    End If
                Else
                    varMonitorScalaMin(5) = CDbl(parametri(19))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(20).Contains(".") Then
                        varMonitorScalaMax(5) = CDbl(parametri(20).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(5) = CDbl(parametri(20))
                    End If
                Else
                    varMonitorScalaMax(5) = CDbl(parametri(20))
                End If
            Else
                varMonitorAuto(5) = True
            End If


            If CDbl(parametri(21)) = 0 Then
                varMonitorAuto(6) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(22).Contains(".") Then
                        varMonitorScalaMin(6) = CDbl(parametri(22).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(6) = CDbl(parametri(22))
                    End If
                Else
                    varMonitorScalaMin(6) = CDbl(parametri(22))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(23).Contains(".") Then
                        varMonitorScalaMax(6) = CDbl(parametri(23).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(6) = CDbl(parametri(23))
                    End If
                Else
                    varMonitorScalaMax(6) = CDbl(parametri(23))
                End If
            Else
                varMonitorAuto(6) = True
            End If

            If CDbl(parametri(24)) = 0 Then
                varMonitorAuto(7) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(25).Contains(".") Then
                        varMonitorScalaMin(7) = CDbl(parametri(25).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(7) = CDbl(parametri(25))
                    End If
                Else
                    varMonitorScalaMin(7) = CDbl(parametri(25))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(26).Contains(".") Then
                        varMonitorScalaMax(7) = CDbl(parametri(26).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(7) = CDbl(parametri(26))
                    End If
                Else
                    varMonitorScalaMax(7) = CDbl(parametri(26))
                End If
            Else
                varMonitorAuto(7) = True
            End If

            ' Measure 8 reads the last fields, 27 to 29, so with a fixed scale for it the line
            ' needs 30 fields. A shorter line throws inside the Try and stops at the missing
            ' field.
            If CDbl(parametri(27)) = 0 Then
                varMonitorAuto(8) = False
                If SeparatoreDecimale <> "." Then
                    If parametri(28).Contains(".") Then
                        varMonitorScalaMin(8) = CDbl(parametri(28).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMin(8) = CDbl(parametri(28))
                    End If
                Else
                    varMonitorScalaMin(8) = CDbl(parametri(28))
                End If
                If SeparatoreDecimale <> "." Then
                    If parametri(29).Contains(".") Then
                        varMonitorScalaMax(8) = CDbl(parametri(29).Replace(".", SeparatoreDecimale))
                    Else
                        varMonitorScalaMax(8) = CDbl(parametri(29))
                    End If
                Else
                    varMonitorScalaMax(8) = CDbl(parametri(29))
                End If
            Else
                varMonitorAuto(8) = True
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Runs after the constructor, so the freqMemoRec read by LeggiParametri is in place for the
    ''' smoothing weights. It also makes logging wait for the start time again and sets the menu
    ''' texts through StringaTesto.
    ''' </summary>
    Private Sub FormStartStopMonitor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        fg_iniSaveMonitor = True

        fg_newData = True
        fg_Form_Monitor_Attivo = True

        Me.WindowState = FormWindowState.Maximized
        toolbarMonitor.Text = StringaTesto(1224)
        toolbarMonitor.ToolTipText = StringaTesto(1224)
        toolbarDati.Text = StringaTesto(1225)
        toolbarDati.ToolTipText = StringaTesto(1225)
        toolbarBeep.Text = StringaTesto(1226)
        toolbarBeep.ToolTipText = StringaTesto(1226)
        CascadeToolStripMenuItem.Text = StringaTesto(1227)
        CascadeToolStripMenuItem.ToolTipText = StringaTesto(1227)
        TileVerticalToolStripMenuItem.Text = StringaTesto(1228)
        TileVerticalToolStripMenuItem.ToolTipText = StringaTesto(1228)
        TileHorizontalToolStripMenuItem.Text = StringaTesto(1229)
        TileHorizontalToolStripMenuItem.ToolTipText = StringaTesto(1229)
        minimizeAllToolStripMenuItem.Text = StringaTesto(1230)
        minimizeAllToolStripMenuItem.ToolTipText = StringaTesto(1230)

        toolbarBeep.Checked = False
        fg_beep_monitor = toolbarBeep.Checked
        ' Tiling vertically here replaces the cascade applied in the constructor.
        LayoutMdi(MdiLayout.TileVertical)
        fg_nuovoMonitor = True
        M = Convert.ToDouble(freqMemoRec)
        ' M1 and M2 sum to 1, so a steady input keeps the average steady. freqMemoRec 1 gives M1 =
        ' 0 and M2 = 1, and the average then follows each sample.
        M1 = (M - 1) / M
        M2 = 1 / M

        ' CDate parses this text with the current culture. timer1_Tick compares dataLastRecord
        ' with the same CDate call to decide whether to show dashes.
        dataLastRecord = CDate("01/01/01 00:00:00")
        dataNewRecord = dataLastRecord
        dataDiffRecord = dataNewRecord - dataLastRecord

    End Sub

    Private Sub toolbarBeep_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolbarBeep.Click
        ' Keeps fg_beep_monitor in step with the toggle, which Load starts unchecked.
        fg_beep_monitor = toolbarBeep.Checked
    End Sub
End Class
