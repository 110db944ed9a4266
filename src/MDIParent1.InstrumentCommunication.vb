' Drives an instrument over SerialPort1 and also keeps rolling wind statistics. Commands wait in
' ListBox_SerCmd, which SpedisciComando and SetText fill; each call to SpedisciComando writes the
' first queued command followed by a carriage return. Replies arrive on the port's event thread,
' SetText moves them to the UI thread and collects them up to a carriage return, then hands them
' on. fg_serial_busy, DatoSpedito and DatoRicevuto are the state that sending and receiving share.
' Speed and direction samples fill paired circular buffers of 120 and 600 slots with shared heads,
' from which min, max, mean and vector-averaged direction are derived.
Imports System.IO.Ports
Imports ZedGraph


Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

#Region "COMUNICAZIONE STRUMENTI"

    ''' <summary>
    ''' Sends at most the first queued command per call. SM is polled no more often than every 950
    ''' ms, either in monitor mode or when statoConnessione is STRUMENTO_CONNESSO and the queue is empty.
    ''' </summary>
    Private Sub SpedisciComando()
        ' fg_serial_busy is set before each write below and by SetText when it marshals a reply,
        ' so while it stays set nothing is queued or sent.
        If (fg_serial_busy) Then Exit Sub

        If fg_monitor Then
            end_Timer = Now
            ' SM is queued only once 950 ms have passed since the last SM. With the previous one
            ' at t=0, a call at 900 ms is skipped and a call at 1000 ms queues it and restarts the
            ' interval.
            If ((end_Timer - start_Timer).TotalMilliseconds >= 950) Then
                start_Timer = Now
                end_Timer = start_Timer
                ListBox_SerCmd.Items.Add("SM")

                newDataMonitor = DataAggiornata()

            End If
        End If

        ' The flag is cleared first so the setup sequence is queued once. The order is the CGI
        ' header with FormSetup's text, then every non-empty campiTx entry, the CU0I connection
        ' type, CCY or CCN from the radio button and G0. After that come RAT, RU0I, RCU and GP to
        ' read the new settings back.
        If fg_invioSetup Then
            fg_invioSetup = False
            Timer1.Interval = 100
            ListBox_SerCmd.Items.Add("CGI" + FormSetup.TextBox1.Text)

            For I As Integer = 0 To campiTx.Length - 1 Step 1
                ' In VB a string compared with Nothing is treated as empty, so entries that are
                ' Nothing or "" are both skipped.
                If campiTx(I) <> Nothing Then
                    ListBox_SerCmd.Items.Add(campiTx(I))
                End If
            Next

            ListBox_SerCmd.Items.Add("CU0I" + tipoConnConfigurazione.ToString)
            If FormSetup.RadioButton33.Checked Then
                ListBox_SerCmd.Items.Add("CCY")
            Else
                ListBox_SerCmd.Items.Add("CCN")
            End If

            ListBox_SerCmd.Items.Add("G0")

            ListBox_SerCmd.Items.Add("RAT")
            ListBox_SerCmd.Items.Add("RU0I")
            ListBox_SerCmd.Items.Add("RCU")
            ListBox_SerCmd.Items.Add("GP")
        End If

        ' Queues only the read-back commands, without writing any settings.
        If fg_leggiSetup Then
            fg_leggiSetup = False
            ListBox_SerCmd.Items.Add("RU0I")
            ListBox_SerCmd.Items.Add("RCU")
            ListBox_SerCmd.Items.Add("GP")
        End If

        ' Outside monitor mode SM is polled only when connected and the queue is empty, so queued
        ' commands are never delayed by polling.
        If (statoConnessione = STRUMENTO_CONNESSO) Then

            If (fg_monitor = False) Then
                If (ListBox_SerCmd.Items.Count = 0) Then
                    end_Timer = Now
                    If ((end_Timer - start_Timer).TotalMilliseconds >= 950) Then
                        start_Timer = Now
                        end_Timer = start_Timer
                        ListBox_SerCmd.Items.Add("SM")

                        newDataMonitor = DataAggiornata()
                    End If
                End If
            End If
        End If

        ' Items(0) is read but not removed here, so it stays at the head of the queue and is what
        ' gets sent on the next call.
        If (ListBox_SerCmd.Items.Count > 0) Then
            'stoppo il thread di ricezione...
            fg_serial_busy = True

            Try
                ' Stale input is dropped before writing so the reply that follows is not mixed
                ' with earlier bytes.
                SerialPort1.DiscardInBuffer()
                ' Under Mono a read of an empty port waits for ReadTimeout, so only what is there is read.
                If SerialPort1.BytesToRead > 0 Then SerialPort1.ReadExisting()
                DatoSpedito = ListBox_SerCmd.Items(0).ToString
                ' DatoSpedito records what was sent, reduced to its command prefix, before the
                ' write happens.
                SetDatoSpedito()
                SerialPort1.Write(ListBox_SerCmd.Items(0).ToString)
                ' The command text and its carriage-return terminator go out as two writes 100 ms
                ' apart. Any exception is ignored, which leaves the queue and fg_serial_busy as
                ' they were.
                System.Threading.Thread.Sleep(100)
                SerialPort1.Write(vbCr)
            Catch ex As Exception
            End Try
        End If

    End Sub

    Public Sub SafeDisconnect()

    End Sub

    ''' <summary>
    ''' Each Contains check replaces DatoSpedito with the matching prefix and drops the parameters
    ''' that followed it. For example "CU4B12" becomes "CU4B" and "CWaL5" becomes "CWaL". A later
    ''' match overwrites an earlier one, and commands with no match, such as "SM" or "G0", are kept
    ''' whole.
    ''' </summary>
    Private Sub SetDatoSpedito()
        If (DatoSpedito.Contains("CGH")) Then
            DatoSpedito = "CGH"
        End If
        If (DatoSpedito.Contains("CWC")) Then
            DatoSpedito = "CWC"
        End If
        If (DatoSpedito.Contains("CWaL")) Then
            DatoSpedito = "CWaL"
        End If
        If (DatoSpedito.Contains("CWaM")) Then
            DatoSpedito = "CWaM"
        End If
        If (DatoSpedito.Contains("CGUV")) Then
            DatoSpedito = "CGUV"
        End If
        If (DatoSpedito.Contains("CGUT")) Then
            DatoSpedito = "CGUT"
        End If
        If (DatoSpedito.Contains("CGUP")) Then
            DatoSpedito = "CGUP"
        End If
        If (DatoSpedito.Contains("CAG1")) Then
            DatoSpedito = "CAG1"
        End If
        If (DatoSpedito.Contains("CAF10")) Then
            DatoSpedito = "CAF10"
        End If
        If (DatoSpedito.Contains("CAm1")) Then
            DatoSpedito = "CAm1"
        End If
        If (DatoSpedito.Contains("CAM1")) Then
            DatoSpedito = "CAM1"
        End If
        If (DatoSpedito.Contains("CAG2")) Then
            DatoSpedito = "CAG2"
        End If
        If (DatoSpedito.Contains("CAF20")) Then
            DatoSpedito = "CAF20"
        End If
        If (DatoSpedito.Contains("CAm2")) Then
            DatoSpedito = "CAm2"
        End If
        If (DatoSpedito.Contains("CAM2")) Then
            DatoSpedito = "CAM2"
        End If
        If (DatoSpedito.Contains("CUM")) Then
            DatoSpedito = "CUM"
        End If
        If (DatoSpedito.Contains("CU1A")) Then
            DatoSpedito = "CU1A"
        End If
        If (DatoSpedito.Contains("CU1B")) Then
            DatoSpedito = "CU1B"
        End If
        If (DatoSpedito.Contains("CU1D")) Then
            DatoSpedito = "CU1D"
        End If
        If (DatoSpedito.Contains("CU2R")) Then
            DatoSpedito = "CU2R"
        End If
        If (DatoSpedito.Contains("CU4B")) Then
            DatoSpedito = "CU4B"
        End If
        If (DatoSpedito.Contains("CU4I")) Then
            DatoSpedito = "CU4I"
        End If
        If (DatoSpedito.Contains("CU4M")) Then
            DatoSpedito = "CU4M"
        End If
        If (DatoSpedito.Contains("CU4R")) Then
            DatoSpedito = "CU4R"
        End If
        If (DatoSpedito.Contains("CU5A")) Then
            DatoSpedito = "CU5A"
        End If
        If (DatoSpedito.Contains("CU5B")) Then
            DatoSpedito = "CU5B"
        End If
        If (DatoSpedito.Contains("CU5I")) Then
            DatoSpedito = "CU5I"
        End If
        If (DatoSpedito.Contains("CU5M")) Then
            DatoSpedito = "CU5M"
        End If
        If (DatoSpedito.Contains("CU5W")) Then
            DatoSpedito = "CU5W"
        End If

        If (DatoSpedito.Contains("CU3A")) Then
            DatoSpedito = "CU3A"
        End If
    End Sub

    ''' <summary>
    ''' SerialPort raises DataReceived on a secondary thread. Whatever text is buffered is read at
    ''' once and passed on, and reads from a closed port or that throw are ignored.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        Try
            If (SerialPort1.IsOpen) Then
                SetText(SerialPort1.ReadExisting())
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' When called off the UI thread it sets the busy flag and re-invokes itself through Invoke. On
    ''' the UI thread, chunks build up in RichTextBox_RxSer until a chunk containing a carriage
    ''' return arrives.
    ''' </summary>
    Private Sub SetText(ByVal [text] As String)
        'make sure the port is open before trying to write to it
        If SerialPort1.IsOpen Then
            If RichTextBox_RxSer.InvokeRequired Then
                Try
                    fg_serial_busy = True
                    Dim d As New SetTextCallback(AddressOf SetText)
                    Me.Invoke(d, New Object() {[text]})
                Catch
                End Try
            Else
                'add the incoming data from the serial port to the RichTextBox like normal
                RichTextBox_RxSer.Text &= [text]

                If ([text].Contains(vbCr)) Then
                    ' The whole accumulated text, including anything after the carriage return in
                    ' the same chunk, becomes DatoRicevuto, and the box is cleared for the next
                    ' reply.
                    DatoRicevuto = RichTextBox_RxSer.Text
                    RichTextBox_RxSer.Text = ""
                    If (fg_statoConnessione) Then
                        SerialPort1.ReadTimeout = 20000
                        ' During connection, a reply containing "&|" ends the handshake. "@" and a
                        ' carriage return are written, then S0 and the read-back commands are
                        ' queued. DatoSpedito is set to "S0" so the next reply is matched against
                        ' S0.
                        If (DatoRicevuto.Contains("&|")) Then
                            fg_statoConnessione = False
                            SerialPort1.Write("@")
                            System.Threading.Thread.Sleep(100)
                            SerialPort1.Write(vbCr)
                            Timer1.Interval = 100
                            ListBox_SerCmd.Items.Add("S0")
                            DatoSpedito = "S0"
                            ListBox_SerCmd.Items.Add("G0")
                            ListBox_SerCmd.Items.Add("RAT")
                            ListBox_SerCmd.Items.Add("RU0I")
                            ListBox_SerCmd.Items.Add("RCU")
                            ListBox_SerCmd.Items.Add("GP")
                        End If
                    Else
                        ' Once the handshake is done, every complete reply goes to ElaboraDato.
                        ElaboraDato()
                    End If

                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Checks the shape of an SM record after trimming surrounding whitespace. Models containing
    ''' "HD51" or "T" need 13 semicolons, which means 14 fields, and every other model needs 11
    ''' semicolons (12 fields). Every field must also be non-empty, so "1;;3" or a trailing ";"
    ''' fails. Any exception, including a null model string, gives False.
    ''' </summary>
    Private Function VerificaRecord_SM(ByVal dato_SM As String) As Boolean

        dato_SM = dato_SM.Trim
        Try
            Dim SM_arr() As Char = dato_SM.ToCharArray()
            Dim cnt As Integer = 0

            For I As Integer = 0 To SM_arr.Length - 1 Step 1
                If (SM_arr(I) = ";"c) Then
                    cnt = cnt + 1
                End If
            Next
            If (InfoStrumento.InstrModel.Contains("HD51")) Then
                If (cnt <> 13) Then
                    Return False
                End If
            Else
                If (InfoStrumento.InstrModel.Contains("T")) Then
                    If (cnt <> 13) Then
                        Return False
                    End If
                Else
                    If (cnt <> 11) Then
                        Return False
                    End If
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
        If (InfoStrumento.InstrModel.Contains("HD51")) Then
            Try
                Dim SM_arra() As String = dato_SM.Split(";"c)
                If (SM_arra.Length <> 14) Then
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        Else
            Try
                Dim SM_arr() As String = dato_SM.Split(";"c)
                If (InfoStrumento.InstrModel.Contains("T")) Then
                    If (SM_arr.Length <> 14) Then
                        Return False
                    End If
                Else
                    If (SM_arr.Length <> 12) Then
                        Return False
                    End If
                End If

            Catch ex As Exception
                Return False
            End Try
        End If

        Try
            Dim SM_arra() As String = dato_SM.Split(";"c)
            For I As Integer = 0 To SM_arra.Length - 1 Step 1
                If (SM_arra(I) = "") Then
                    Return False
                End If
            Next

        Catch ex As Exception
            Return False
        End Try

        Return True


    End Function

    ''' <summary>
    ''' Sets up two sets of 36 adjacent ranges, each 10 units wide, both covering 0 to 360. Range5
    ''' spans 50–60, and so does Range41.
    ''' </summary>
    Private Sub InitRanges()
        Dim valore As Integer = 0

        For I As Integer = 0 To 35 Step 1
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item("Range" + I.ToString).StartValue = valore
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item("Range" + I.ToString).EndValue = valore + 10
            valore = valore + 10
        Next
        valore = 0
        For I As Integer = 36 To 71 Step 1
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item("Range" + I.ToString).StartValue = valore
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item("Range" + I.ToString).EndValue = valore + 10
            valore = valore + 10
        Next
    End Sub


    ''' <summary>
    ''' Shows the named range and starts a fresh stopwatch in slot index of the 2-minute array,
    ''' replacing any stopwatch already there.
    ''' </summary>
    Private Sub Start_watch_2min(ByVal index As Integer, ByVal str As String)
        GaugeContainer1.CircularGauges.Item("Default").Ranges.Item(str).Visible = True
        tempo_esecuzione_2m(index) = Stopwatch.StartNew()
    End Sub

    Private Sub Start_watch_10min(ByVal index As Integer, ByVal str As String)
        GaugeContainer1.CircularGauges.Item("Default").Ranges.Item(str).Visible = True
        tempo_esecuzione_10m(index) = Stopwatch.StartNew()
    End Sub

    ''' <summary>
    ''' Writes the speed at the current heads without advancing them. AddDataDIR advances them, so
    ''' it must be called after this for the same sample, or speed and direction end up in different
    ''' slots.
    ''' </summary>
    Private Sub AddData(ByVal val As Double)
        Buffer_SPEED_10min(Head_10min) = val
        Buffer_SPEED_2min(Head_2min) = val
    End Sub

    Private Sub AddDataDIR(ByVal val As Double)

        Buffer_DIR_10min(Head_10min) = val
        Buffer_DIR_2min(Head_2min) = val


        ' The heads wrap at 600 and 120 slots. The full flag then records that every slot holds
        ' data, even though the head restarts at 0.
        Head_10min = Head_10min + 1
        If (Head_10min = 600) Then
            Head_10min = 0
            fg_Buff_10min_full = True
        End If
        Head_2min = Head_2min + 1
        If (Head_2min = 120) Then
            Head_2min = 0
            fg_Buff_2min_full = True

        End If
    End Sub

    ''' <summary>
    ''' Only slots 0 to Head_10min-1 are scanned, with slot 0 as the starting value. When Head_10min
    ''' is 0 the loop does not run and slot 0 is returned. After a wrap, older samples past the head
    ''' are not considered.
    ''' </summary>
    Private Function Buffer_10min_MIN() As Double
        Dim min As Double
        min = Buffer_SPEED_10min(0)
        For I As Integer = 0 To Head_10min - 1 Step 1
            If (Buffer_SPEED_10min(I) <= min) Then
                min = Buffer_SPEED_10min(I)
            End If
        Next
        Return min
    End Function


    Private Function Buffer_10min_MAX() As Double
        Dim max As Double
        max = Buffer_SPEED_10min(0)
        For I As Integer = 0 To Head_10min - 1 Step 1
            If (Buffer_SPEED_10min(I) >= max) Then
                max = Buffer_SPEED_10min(I)
            End If
        Next
        Return max
    End Function


    ''' <summary>
    ''' Sums the first Head_10min slots and divides by Head_10min. When Head_10min is 0 this is 0/0,
    ''' which gives NaN for a Double.
    ''' </summary>
    Private Function Buffer_10min_AVG() As Double
        Dim avg As Double = 0
        For I As Integer = 0 To Head_10min - 1 Step 1
            avg = avg + Buffer_SPEED_10min(I)
        Next
        avg = avg / Head_10min
        Return avg
    End Function

    ''' <summary>
    ''' Works like the 10-minute version over the 120-slot buffer and Head_2min.
    ''' </summary>
    Private Function Buffer_2min_MIN() As Double
        Dim min As Double
        min = Buffer_SPEED_2min(0)
        For I As Integer = 0 To Head_2min - 1 Step 1
            If (Buffer_SPEED_2min(I) < min) Then
                min = Buffer_SPEED_2min(I)
            End If
        Next
        Return min
    End Function


    Private Function Buffer_2min_MAX() As Double
        Dim max As Double
        max = Buffer_SPEED_2min(0)
        For I As Integer = 0 To Head_2min - 1 Step 1
            If (Buffer_SPEED_2min(I) > max) Then
                max = Buffer_SPEED_2min(I)
            End If
        Next
        Return max
    End Function


    Private Function Buffer_2min_AVG() As Double
        Dim avg As Double = 0
        For I As Integer = 0 To Head_2min - 1 Step 1
            avg = avg + Buffer_SPEED_2min(I)
        Next
        avg = avg / Head_2min
        Return avg
    End Function


    Private Function Buffer_DIR_2min_MIN() As Double
        Dim min As Double
        min = Buffer_DIR_2min(0)
        For I As Integer = 0 To Head_2min - 1 Step 1
            If (Buffer_DIR_2min(I) < min) Then
                min = Buffer_DIR_2min(I)
            End If
        Next
        Return min
    End Function


    Private Function Buffer_DIR_2min_MAX() As Double
        Dim max As Double
        max = Buffer_DIR_2min(0)
        For I As Integer = 0 To Head_2min - 1 Step 1
            If (Buffer_DIR_2min(I) > max) Then
                max = Buffer_DIR_2min(I)
            End If
        Next
        Return max
    End Function


    ''' <summary>
    ''' Unlike the speed averages, this one sums all 120 slots and divides by 120, so slots not yet
    ''' written still hold the value set by ResetBuffers_DIR.
    ''' </summary>
    Private Function Buffer_DIR_2min_AVG() As Double
        Dim avg As Double = 0
        For I As Integer = 0 To Buffer_DIR_2min.Length - 1 Step 1
            avg = avg + Buffer_DIR_2min(I)
        Next
        avg = avg / Buffer_DIR_2min.Length
        Return avg
    End Function


    Private Function Buffer_DIR_10min_MIN() As Double
        Dim min As Double
        min = Buffer_DIR_10min(0)
        For I As Integer = 0 To Head_10min - 1 Step 1
            If (Buffer_DIR_10min(I) < min) Then
                min = Buffer_DIR_10min(I)
            End If
        Next
        Return min
    End Function


    Private Function Buffer_DIR_10min_MAX() As Double
        Dim max As Double
        max = Buffer_DIR_10min(0)
        For I As Integer = 0 To Head_10min - 1 Step 1
            If (Buffer_DIR_10min(I) > max) Then
                max = Buffer_DIR_10min(I)
            End If
        Next
        Return max
    End Function


    ''' <summary>
    ''' Like the 2-minute direction average, this one divides by all 600 slots whatever the head
    ''' position.
    ''' </summary>
    Private Function Buffer_DIR_10min_AVG() As Double
        Dim avg As Double = 0
        For I As Integer = 0 To Buffer_DIR_10min.Length - 1 Step 1
            avg = avg + Buffer_DIR_10min(I)
        Next
        avg = avg / Buffer_DIR_10min.Length
        Return avg
    End Function

    ''' <summary>
    ''' Averages direction as vectors rather than as angles. Until the buffer wraps, only the first
    ''' Head_2min samples count; after that all 120 do. With no samples both averages are 0/0, which
    ''' gives NaN.
    ''' </summary>
    Public Function Wind2minAverage() As Double
        Dim pi As Double = Math.Acos(-1)
        Dim speed, nstcmp, estcmp As Double
        Dim mxspdlv As Double = 999.0
        Dim mxspd As Double = 0.0

        Dim bfrsz As Double
        If (fg_Buff_2min_full) Then
            bfrsz = Buffer_SPEED_2min.Length
        Else
            bfrsz = Head_2min
        End If

        Dim nstres, estres, wnddir, wndave, dirs, aatn As Double


        For I As Integer = 0 To bfrsz - 1 Step 1
            speed = Buffer_SPEED_2min(I)
            If (speed > mxspd) Then
                mxspd = speed
            End If

            If (speed < mxspdlv) Then
                mxspdlv = speed
            End If
        Next

        nstres = 0.0
        estres = 0.0
        For I As Integer = 0 To bfrsz - 1 Step 1
            speed = Buffer_SPEED_2min(I)
            dirs = Buffer_DIR_2min(I)
            ' 90 minus the bearing turns a compass direction into a math angle, so sin gives the
            ' north component and cos gives the east component, each weighted by speed.
            nstcmp = speed * Math.Sin(2 * pi * ((90.0 - dirs) / 360.0))
            estcmp = speed * Math.Cos(2 * pi * ((90.0 - dirs) / 360.0))
            nstres = nstres + nstcmp
            estres = estres + estcmp
        Next

        nstres = nstres / bfrsz
        estres = estres / bfrsz

        wndave = Math.Sqrt((nstres * nstres) + (estres * estres))

        ' Picks the quadrant by hand where a two-argument arctangent would normally be used. For
        ' example, east -1 and north 1 give atan(-1) = -45, then -180 gives -225, and 90 minus
        ' that gives 315 (north-west).
        If (estres = 0.0) Then
            If (nstres > 0.0) Then
                wnddir = 90.0 'nord
            ElseIf (nstres < 0) Then
                wnddir = -90.0 'sud
            Else
                wnddir = 0.0
            End If
        Else
            aatn = nstres / estres

            If ((estres > 0.0) And (nstres > 0.0)) Then
                wnddir = (180.0 / pi) * Math.Atan(aatn)
            ElseIf ((estres < 0.0) And (nstres < 0.0)) Then
                wnddir = 180.0 + (180.0 / pi) * Math.Atan(aatn)
            ElseIf ((estres > 0.0) And (nstres <= 0.0)) Then
                wnddir = (180.0 / pi) * Math.Atan(aatn)
            Else
                wnddir = -180.0 + (180.0 / pi) * Math.Atan(aatn)
            End If
        End If

        ' Converts back from math angle to compass bearing and wraps the result into 0 to less
        ' than 360. For example, samples of 10 at 350° and 10 at 10° cancel east–west, leaving a
        ' north-only vector of about 9.85, so the result is 0 rather than the arithmetic mean of
        ' 180.
        wnddir = 90.0 - wnddir

        If (wnddir < 0.0) Then
            wnddir = wnddir + 360.0
        End If

        If (wnddir = 360.0) Then
            wnddir = 0.0
        End If
        Return wnddir

    End Function

    ''' <summary>
    ''' Same vector average as Wind2minAverage, over the 600-slot buffers and Head_10min.
    ''' </summary>
    Public Function Wind10minAverage() As Double
        Dim pi As Double = Math.Acos(-1)
        Dim speed, nstcmp, estcmp As Double
        Dim mxspdlv As Double = 999.0
        Dim mxspd As Double = 0.0

        Dim bfrsz As Double
        If (fg_Buff_10min_full) Then
            bfrsz = Buffer_SPEED_10min.Length
        Else
            bfrsz = Head_10min
        End If

        Dim nstres, estres, wnddir, wndave, dirs, aatn As Double


        For I As Integer = 0 To bfrsz - 1 Step 1
            speed = Buffer_SPEED_10min(I)
            If (speed > mxspd) Then
                mxspd = speed
            End If
            If (speed < mxspdlv) Then
                mxspdlv = speed
            End If
        Next

        nstres = 0.0
        estres = 0.0
        For I As Integer = 0 To bfrsz - 1 Step 1
            speed = Buffer_SPEED_10min(I)
            dirs = Buffer_DIR_10min(I)
            nstcmp = speed * Math.Sin(2 * pi * ((90.0 - dirs) / 360.0))
            estcmp = speed * Math.Cos(2 * pi * ((90.0 - dirs) / 360.0))
            nstres = nstres + nstcmp
            estres = estres + estcmp
        Next

        nstres = nstres / bfrsz
        estres = estres / bfrsz

        wndave = Math.Sqrt((nstres * nstres) + (estres * estres))

        If (estres = 0.0) Then
            If (nstres > 0.0) Then
                wnddir = 90.0 'nord
            ElseIf (nstres < 0) Then
                wnddir = -90.0 'sud
            Else
                wnddir = 0.0
            End If
        Else
            aatn = nstres / estres

            If ((estres > 0.0) And (nstres > 0.0)) Then
                wnddir = (180.0 / pi) * Math.Atan(aatn)
            ElseIf ((estres < 0.0) And (nstres < 0.0)) Then
                wnddir = 180.0 + (180.0 / pi) * Math.Atan(aatn)
            ElseIf ((estres > 0.0) And (nstres <= 0.0)) Then
                wnddir = (180.0 / pi) * Math.Atan(aatn)
            Else
                wnddir = -180.0 + (180.0 / pi) * Math.Atan(aatn)
            End If
        End If

        wnddir = 90.0 - wnddir

        If (wnddir < 0.0) Then
            wnddir = wnddir + 360.0
        End If

        If (wnddir = 360.0) Then
            wnddir = 0.0
        End If
        Return wnddir

    End Function


    ''' <summary>
    ''' Rewinds both heads and fills every speed slot with num. The full flags are cleared only by
    ''' ResetBuffers_DIR, so both calls are needed for a complete reset.
    ''' </summary>
    Public Sub ResetBuffers_SPEED(ByVal num As Double)
        Head_10min = 0
        Head_2min = 0


        For I As Integer = 0 To Buffer_SPEED_2min.Length - 1 Step 1
            Buffer_SPEED_2min(I) = num
        Next
        For I As Integer = 0 To Buffer_SPEED_10min.Length - 1 Step 1
            Buffer_SPEED_10min(I) = num
        Next

    End Sub

    ''' <summary>
    ''' Hides all 72 gauge ranges set up by InitRanges, then rewinds the heads, clears the full
    ''' flags and fills every direction slot with num.
    ''' </summary>
    Public Sub ResetBuffers_DIR(ByVal num As Double)
        For I As Integer = 0 To 71 Step 1
            GaugeContainer1.CircularGauges.Item("Default").Ranges.Item("Range" + I.ToString).Visible = False
        Next

        Head_10min = 0
        Head_2min = 0
        fg_Buff_2min_full = False
        fg_Buff_10min_full = False


        For I As Integer = 0 To Buffer_DIR_2min.Length - 1 Step 1
            Buffer_DIR_2min(I) = num
        Next
        For I As Integer = 0 To Buffer_DIR_10min.Length - 1 Step 1
            Buffer_DIR_10min(I) = num
        Next


    End Sub


    ''' <summary>
    ''' Linear pressure correction by height at temperature t in °C, returned in the units of p. For
    ''' p=1000, hqfe=100 and t=15: 981/(287·288.15) ≈ 0.01186, giving about 1011.86.
    ''' </summary>
    Private Function Calc_qfe(p As Double, hqfe As Double, t As Double) As Double
        ' Parameters
        Dim g As Double = 9.81
        ' Gravitational acceleration (m/s²)
        Dim R As Double = 287.0
        ' Dry air gas constant (J/(kg·K))

        ' Convert temperature from Celsius to Kelvin
        Dim T_Kelvin As Double = t + 273.15

        ' Calculate pressure at airport's altitude
        Return p * (1 + (hqfe * g) / (R * T_Kelvin))
    End Function

    ''' <summary>
    ''' Exponential reduction using the standard temperature at half the height. For qfe=1000 and
    ''' hqnh=100: 981/(287·287.825) ≈ 0.011876, and exp of that ≈ 1.01195, giving about 1011.95.
    ''' </summary>
    Private Function Calc_qnh(qfe As Double, hqnh As Double) As Double
        ' Parameters
        Dim g As Double = 9.81
        ' Gravitational acceleration (m/s²)
        Dim R As Double = 287.0
        ' Dry air gas constant (J/(kg·K))
        Dim T0 As Double = 288.15
        ' Standard sea level temperature (K)
        Dim L As Double = -0.0065
        ' Temperature lapse rate (K/m)

        Return qfe * Math.Exp((hqnh * g) / (R * (T0 + (L * hqnh / 2))))
    End Function
#End Region

End Class
