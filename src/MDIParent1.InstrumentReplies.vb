' Turns each reply from the connected instrument into program state and screen updates, choosing
' what to do from DatoSpedito (the command being answered) after every '|' is removed from the
' reply. Identity replies (G0, then RAT) fill InfoStrumento, and a firmware comparison decides
' which of the two sets statoConnessione to STRUMENTO_CONNESSO and calls MascheraMonitor. The GP
' reply is joined to the UserID stored by G0 and the fg_bussola flag stored by RCU, so those
' replies must come first; the result goes to FormSetup along with the units it names. An SM reply
' carries one sample: its numeric fields are parsed, converted to the units chosen through GP or
' the RGU* replies, shown on the gauges, fed to the min/max and averaging buffers, and packed into
' NewRecord. fg_serial_busy is cleared at the end unless an SM record fails VerificaRecord_SM or
' an exception escapes a case.
Imports System
Imports System.IO.Ports
Imports System.Text
Imports System.Windows
Imports System.Drawing
Imports System.Data.OleDb


Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Imports Dundas


Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Handles the reply in DatoRicevuto as the answer to the command named in DatoSpedito; both
    ''' are set before the call. Nothing is returned. Results go into shared fields (InfoStrumento,
    ''' the um* unit strings, the fg_* flags, NewRecord, campiR) and into FormSetup, Attitude and
    ''' the gauge containers on this form.
    ''' </summary>
    Private Sub ElaboraDato()

        ' Temperature as received in the SM record (or as overridden by the test box), taken
        ' before any °F conversion. The pressure block passes it to Calc_qfe. It stays 0 when the
        ' instrument's InstrCode is not in the temperature list, so QFE is then computed with 0.
        Dim db_T As Double

        ' Reloaded to 20 on every reply, whether or not the reply carries a '|' and is acted on.
        SerialTimeOut = 20

        ' Drops the oldest entry from the queued-command list, one entry per reply. The list must
        ' hold at least one item: RemoveAt(0) on an empty ListBox collection throws
        ' ArgumentOutOfRangeException, and that leaves the method before fg_serial_busy is
        ' cleared.
        ListBox_SerCmd.Items.RemoveAt(0)

        ' Only a reply containing '|' is handled. A reply without it falls straight through to
        ' clearing fg_serial_busy: its queued command has already been removed, but nothing is
        ' updated.
        If (DatoRicevuto.Contains("|")) Then
            ' Every '|' is removed, not only a trailing one, so the payloads seen by the cases
            ' below never contain it. Example: '&1|' becomes '&1'.
            DatoRicevuto = DatoRicevuto.Replace("|", "")
            ' Dispatch is on the command that was sent, not on anything in the reply. VB Select
            ' Case does not fall through, so each empty Case below accepts the reply and does
            ' nothing with it. A command that is not listed also does nothing.
            Select Case DatoSpedito
                Case "CGH"
                Case "CWC"
                Case "CWaL"
                Case "CWaM"
                Case "CGUV"
                Case "CGUP"
                    '   CHIEDI UP wind AF
                Case "CAG1"
                    '   CHIEDI AG Wind
                Case "CAF10"
                    '   CHIEDI AF Wind
                Case "CAm1"
                    '   CHIEDI Am Wind
                Case "CAM1"
                    '   CHIEDI AM Wind
                Case "CAG2"
                    '   CHIEDI AG Wind
                Case "CAF20"
                    '   CHIEDI AF Wind
                Case "CAm2"
                    '   CHIEDI Am Wind
                Case "CAM2"
                    '   CHIEDI AM Wind
                Case "CUM"
                Case "CU1A"
                Case "CU1B"
                Case "CU1D"
                Case "CU2R"
                Case "CU4B"
                Case "CU4I"
                Case "CU4M"
                Case "CU4R"
                Case "CU5A"
                Case "CU5B"
                Case "CU5I"
                Case "CU5M"
                Case "CU5W"
                Case "CU3A"
                Case "CU0I"

                ' Stores the connection type carried after '&'. Example: '&2' becomes '2' once the
                ' '&' is removed and the text trimmed, and tipoConnConfigurazione becomes 2. A
                ' reply without '&' sets 0.
                Case "RU0I"
                    Dim sDato As String = DatoRicevuto
                    If (sDato.Contains("|")) Then sDato = sDato.Replace("|", "")
                    If (sDato.Contains("&")) Then
                        sDato = sDato.Replace("&", "")
                        sDato = sDato.Trim
                        ' CInt throws on a payload that is not numeric; a lone '&', for example,
                        ' leaves an empty string. Nothing in this method catches that, so
                        ' fg_serial_busy is not cleared on that path.
                        tipoConnConfigurazione = CInt(sDato)
                    Else
                        tipoConnConfigurazione = 0
                    End If

                ' Decodes a yes/no setting into fg_bussola, which GP later appends to its field
                ' list. Unlike RU0I, the '&' is optional here: 'Y', '&Y' and ' Y ' all decode the
                ' same way.
                Case "RCU"
                    Dim sDato As String = DatoRicevuto
                    If (sDato.Contains("|")) Then sDato = sDato.Replace("|", "")
                    If (sDato.Contains("&")) Then
                        sDato = sDato.Replace("&", "")
                    End If
                    sDato = sDato.Trim
                    ' Three-state result: 1 for 'Y' or '1', 0 for 'N' or '0', and -1 for anything
                    ' else, including an empty payload. The comparison is case-sensitive, so 'y'
                    ' gives -1.
                    fg_bussola = -1
                    If (((sDato = "Y") Or (sDato = "1"))) Then fg_bussola = 1
                    If (((sDato = "N") Or (sDato = "0"))) Then fg_bussola = 0

                ' Builds the setup field list for FormSetup. It relies on InfoStrumento.UserID
                ' from an earlier G0 and on whatever value fg_bussola holds at this moment,
                ' normally set by an earlier RCU.
                Case "GP"
                    ' UserID is put in front as field 0, which shifts every field of the reply up
                    ' by one: counting the reply's fields from 1, field n lands in campi(n).
                    ' Example: UserID 'U1' and reply 'a;b' give 'U1;a;b'.
                    Dim sp As String = InfoStrumento.UserID & ";" & DatoRicevuto
                    If sp.Contains("|") Then sp = sp.Replace("|", "")
                    sp = sp.Trim

                    ' The fg_bussola flag is appended as the last field, so LoadValue finds it
                    ' after the reply's own fields. A value other than -1, 0 or 1 appends nothing.
                    Select Case fg_bussola
                        Case -1
                            sp = sp & ";" & "-1"
                        Case 0
                            sp = sp & ";" & "0"
                        Case 1
                            sp = sp & ";" & "1"
                    End Select


                    Dim campi() As String
                    ' Split on ';' keeps empty fields, so 'U1;;x' yields three entries with an
                    ' empty one in the middle. Field positions therefore stay stable even when a
                    ' value is blank.
                    campi = sp.Split(";")

                    ReDim campiR(campi.Length - 1)
                    ' ritardo il timer1
                    Timer1.Interval = 100


                    ' imposto mu misura e separatore decimale
                    umW = strUmAirSpeed(Convert.ToInt16(campi(5)) - 1)
                    ' Units are stored in the reply as 1-based indexes into the unit tables, hence
                    ' the -1: '1' selects the first entry. Wind speed (above) comes from campi(5),
                    ' temperature from campi(6) and pressure from campi(7). Convert.ToInt16 throws
                    ' on a non-numeric field, and '0' asks for index -1. Neither failure is caught
                    ' here.
                    umT = strUmTemperature(Convert.ToInt16(campi(6)) - 1)
                    umP = strUmPressure(Convert.ToInt16(campi(7)) - 1)
                    ' Rain units are read only for HD52 models, and only when the combined list
                    ' has more than 29 entries. Both rain units come from the same index in
                    ' campi(28), so they change together. Otherwise umTotalRainFall and umRainRate
                    ' keep their previous values.
                    If InfoStrumento.InstrModel.Contains("HD52") Then
                        If campi.Length > 29 Then
                            umTotalRainFall = strUmTotalRainFall(Convert.ToInt16(campi(28)) - 1)
                            umRainRate = strUmRainRate(Convert.ToInt16(campi(28)) - 1)
                        End If
                    End If

                    ' PASSO I VALORI NELLA MASCHERA FormSetup
                    With FormSetup
                        ' The max-value list for wind speed is rebuilt from scratch for the unit
                        ' just read, so it never mixes entries from two units.
                        .ComboBox28.Items.Clear()

                        ' aggiorno la lsta di max value per wind speed'
                        Select Case umW
                            ' Each branch copies entries 0 to 17 of the table for its unit. The
                            ' loop tests after adding, so Iter runs from 0 to 17 and the loop
                            ' stops when Iter reaches 18. Each table must therefore hold at least
                            ' 18 entries.
                            Case "m/s"
                                Dim Iter As Integer = 0
                                Do
                                    .ComboBox28.Items.Add(AirSpeedMaxOut_ms(Iter))   ' lo faccio 18 volte
                                    Iter = Iter + 1
                                Loop Until Iter > 17

                            Case "cm/s"
                                Dim Iter As Integer = 0
                                Do
                                    .ComboBox28.Items.Add(AirSpeedMaxOut_cms(Iter))   ' lo faccio 18 volte
                                    Iter = Iter + 1
                                Loop Until Iter > 17

                            Case "km/h"
                                Dim Iter As Integer = 0
                                Do
                                    .ComboBox28.Items.Add(AirSpeedMaxOut_kmh(Iter))   ' lo faccio 18 volte
                                    Iter = Iter + 1
                                Loop Until Iter > 17

                            Case "knots"
                                Dim Iter As Integer = 0
                                Do
                                    .ComboBox28.Items.Add(AirSpeedMaxOut_knots(Iter))   ' lo faccio 18 volte
                                    Iter = Iter + 1
                                Loop Until Iter > 17

                            Case "mph"
                                Dim Iter As Integer = 0
                                Do
                                    .ComboBox28.Items.Add(AirSpeedMaxOut_mph(Iter))   ' lo faccio 18 volte
                                    Iter = Iter + 1
                                Loop Until Iter > 17

                        End Select

                        ' If umW matches none of the five unit strings, no branch runs and the
                        ' combo box is left empty.
                        .ComboBox28.Refresh()

                        ' richiamo la routine che si occupa di visualizzare i dati nella maschera FormSetup
                        .LoadValue(campi)

                        ' blocco il pulsante di SAVE
                        .Button_Apply.Enabled = False
                        ' Apply is disabled right after loading and Reload is enabled.
                        ' fg_modifyvalue is cleared a few lines below in the same step, so the
                        ' form starts in an unmodified state.
                        .Button_Reload.Enabled = True
                        .Reset_Indicators()

                        .Cursor = Windows.Forms.Cursors.Default
                    End With

                    ' SALVO I CAMPI IN UNA VARIABILE GLOBALE
                    campiR = campi

                    ' abbasso il flag fg_modifyvalue
                    fg_modifyvalue = False

                ' Sets a one-shot flag. The next SM record that reaches the wind block reseeds
                ' wind min/max, the direction average and the 2- and 10-minute buffers with its
                ' own values, then clears the flag.
                Case "S0"
                    fg_primoCampione = True

                ' Identity reply, split on ';' into model, InstrSN, InstrFirmVer, InstrDataCal,
                ' UserID and an optional sixth field. The serial, firmware, date and user fields
                ' each have their own Try, so one bad field does not stop the others from being
                ' read; the model and the sixth field share one.
                Case "G0"
                    Dim campi() As String
                    campi = DatoRicevuto.Trim.Split(";")

                    Dim sDato As String
                    Dim cicli As Integer

                    ' RICAVO IL MODELLO DELLLA APPARECCHIATURA
                    Try
                        sDato = campi(0).Trim
                        If (sDato.StartsWith("&HD51")) Then
                            ' For HD51, the two characters right after '&HD51' are the 1-based
                            ' model number. Example: '&HD5103' gives '03', then 3, then cicli 2,
                            ' so model_hd51(2) is used. Characters after those two are ignored.
                            ' Fewer than two characters make Substring throw into the Catch below.
                            sDato = sDato.Substring(5, 2)
                            cicli = Convert.ToUInt16(sDato) - 1
                            InfoStrumento.InstrModel = model_hd51(cicli)
                        Else
                            ' Any other model string has '&HD52' removed, and the rest is taken as
                            ' a 1-based index into model. Example: '&HD52 12' gives '12' and cicli
                            ' 11. '0' gives cicli -1, because the UInt16 minus 1 is computed as
                            ' Integer, and the lookup then fails into the Catch.
                            sDato = sDato.Replace("&HD52", "").Trim
                            cicli = Convert.ToUInt16(sDato) - 1
                            InfoStrumento.InstrModel = model(cicli)
                        End If

                        ' fg_japan is cleared first, so a missing or unrecognised sixth field
                        ' means False; only '1' sets it. The field is read only when the record
                        ' has more than five fields.
                        fg_japan = False
                        If campi.Length > 5 Then
                            If campi(5).Trim = "0" Then fg_japan = False
                            If campi(5).Trim = "1" Then fg_japan = True
                        End If

                        ' InstrCode is the 0-based table index that the SM handler uses to choose
                        ' its measurement blocks. It is assigned only after the model lookup
                        ' succeeds. On failure the Catch sets 0, and code 0 is in none of the
                        ' temperature, pressure, solar or rain lists, so only the wind block can
                        ' apply.
                        InfoStrumento.InstrCode = cicli


                    Catch ex As Exception
                        ' An empty model also makes the HD51 test below false, so the firmware is
                        ' then parsed with the non-HD51 layout.
                        InfoStrumento.InstrModel = ""
                        InfoStrumento.InstrCode = 0
                    End Try
                    ' RICAVO IL S/N DELLA MACCHINA
                    Try
                        ' A record with only one field makes campi(1) throw, which leaves InstrSN
                        ' empty.
                        InfoStrumento.InstrSN = campi(1)
                    Catch ex As Exception
                        InfoStrumento.InstrSN = ""
                    End Try
                    ' RICAVO LA FIRMWARE VERSION DELLA MACCHINA
                    If (InfoStrumento.InstrModel.Contains("HD51")) Then
                        ' HD51 firmware strings have two characters before the version, while the
                        ' other models have one. Both layouts take five characters, drop the dots
                        ' and append six zeros to form FirmVer.
                        Try
                            InfoStrumento.InstrFirmVer = campi(2)
                            ' Example: 'VP01.23' gives '01.23', then '0123', then '0123000000'. A
                            ' string shorter than seven characters throws, and both fallbacks
                            ' below are used.
                            FirmVer = InfoStrumento.InstrFirmVer.Substring(2, 5)
                            FirmVer = FirmVer.Replace(".", "") & "000000"
                        Catch ex As Exception
                            ' The fallback keeps the 'P' after the 'V', so an HD51 unit with an
                            ' unreadable version still takes the 'P' path in the firmware test
                            ' below.
                            InfoStrumento.InstrFirmVer = "VP00.00"
                            FirmVer = "0000000000"
                        End Try

                    Else
                        Try
                            InfoStrumento.InstrFirmVer = campi(2)
                            ' Example: 'V01.19' gives '01.19' and FirmVer '0119000000'. A string
                            ' shorter than six characters throws into the fallback.
                            FirmVer = InfoStrumento.InstrFirmVer.Substring(1, 5)
                            FirmVer = FirmVer.Replace(".", "") & "000000"
                        Catch ex As Exception
                            InfoStrumento.InstrFirmVer = "V00.00"
                            FirmVer = "0000000000"
                        End Try

                    End If

                    ' RICAVO LA CC
                    Try
                        ' A missing date field falls back to a placeholder with the same shape as
                        ' a date.
                        InfoStrumento.InstrDataCal = campi(3)
                    Catch ex As Exception
                        InfoStrumento.InstrDataCal = "0000/00/00"
                    End Try
                    ' RICAVO L'USER ID
                    Try
                        ' UserID is kept in InfoStrumento and later becomes field 0 of the GP
                        ' list. A G0 reply must therefore be handled before GP for FormSetup to
                        ' see the current user ID.
                        InfoStrumento.UserID = campi(4)
                    Catch ex As Exception
                        InfoStrumento.UserID = ""
                    End Try

                    ' verifica la firmware version della macchina collegata
                    Dim sFirmVer As String = ""
                    ' Every 'V' is removed, not only the first, before trimming. HD51 strings such
                    ' as 'VP01.23' become 'P01.23' and skip the comparison below; other versions
                    ' become bare numbers such as '01.19'.
                    sFirmVer = InfoStrumento.InstrFirmVer.Replace("V", "").Trim
                    If (sFirmVer.StartsWith("P") = False) Then
                        ' Both sides go through Get_FirmVer, so the threshold is compared in the
                        ' same form as the instrument's version. Below the threshold, the
                        ' connection completes here with sub-model '0'. At or above it, completing
                        ' the connection is left to the RAT case.
                        If Get_FirmVer(sFirmVer) < Get_FirmVer("01.19") Then
                            InfoStrumento.InstrSubModel = "0"
                            statoConnessione = STRUMENTO_CONNESSO
                            Call MascheraMonitor()
                        End If
                    End If

                ' Sub-model reply. After '&' and spaces are removed, only '0' to '3' are accepted;
                ' anything else, including an empty payload, is stored as '0'.
                Case "RAT"
                    ' ricavo il submodel della macchina'
                    Dim sTmp As String = DatoRicevuto.Trim
                    sTmp = sTmp.Replace("&", "")
                    sTmp = sTmp.Trim
                    If ((sTmp = "0") Or (sTmp = "1") Or (sTmp = "2") Or (sTmp = "3")) Then
                        InfoStrumento.InstrSubModel = sTmp
                    Else
                        InfoStrumento.InstrSubModel = "0"
                    End If

                    ' verifica la firmware version della macchina collegata
                    Dim sFirmVer As String = ""
                    sFirmVer = InfoStrumento.InstrFirmVer.Replace("V", "").Trim
                    ' Reads InstrFirmVer as it stands, so the G0 reply (or a later G1) must
                    ' already have been handled for this test to see the right version.
                    If (sFirmVer.StartsWith("P") = False) Then
                        ' Counterpart of the firmware test in G0. Exactly one of the two places
                        ' switches statoConnessione to STRUMENTO_CONNESSO for a given firmware string.
                        If (Get_FirmVer(sFirmVer) >= Get_FirmVer("01.19")) Then
                            statoConnessione = STRUMENTO_CONNESSO
                            Call MascheraMonitor()
                        End If
                    Else
                        ' For a 'P' firmware string G0 never connects, so RAT does it here
                        ' whatever the version.
                        statoConnessione = STRUMENTO_CONNESSO
                        Call MascheraMonitor()
                    End If


                ' Overwrites only InstrFirmVer. FirmVer and the connection state are not
                ' recomputed from the new string.
                Case "G1"
                    InfoStrumento.InstrFirmVer = DatoRicevuto.Trim

                ' Live measurement record. Fields by position: 0 WS, 1 WD, 2 WT, 3 RH, 4 AP, 5 SR,
                ' 6 Roll, 7 Pitch, 8 wS_avg, 9 DP, 10 ws_wrap, 11 the Label4 flag, and, when
                ' present, 12 tot_rain and 13 rain_rate. Any exception inside is shown in a
                ' message box, and the method then goes on to clear fg_serial_busy.
                Case "SM"

                    ' A record rejected by VerificaRecord_SM leaves the method at once. On this
                    ' path the fg_serial_busy = False at the end is skipped, and neither the
                    ' display nor NewRecord changes.
                    If (VerificaRecord_SM(DatoRicevuto) = False) Then Exit Sub

                    Try
                        Dim campi() As String
                        campi = DatoRicevuto.Trim.Split(";")


                        ' Only the exact text '1' selects the first of the two text-table strings.
                        ' Any other value selects the second, including ' 1' with a space, because
                        ' only the record as a whole was trimmed.
                        If campi(11) = "1" Then
                            Me.GaugeContainer1.Labels("Label4").Text = StringaTesto(1585)
                        Else
                            Me.GaugeContainer1.Labels("Label4").Text = StringaTesto(1586)
                        End If

                        ' Each reading has a Double and a matching _E string, and exactly one of
                        ' the pair carries information. A numeric field leaves _E empty; a
                        ' non-numeric field gives 0 plus the raw text as _E. Later code tests _E =
                        ' "" to choose between showing the number and showing the text.
                        Dim WS As Double = 0
                        Dim WS_E As String = ""
                        Dim WD As Double = 0
                        Dim WD_E As String = ""
                        Dim WT As Double = 0
                        Dim WT_E As String = ""
                        Dim RH As Double = 0
                        Dim RH_E As String = ""

                        Dim AP As Double = 0
                        Dim AP_E As String = ""
                        Dim SR As Double = 0
                        Dim SR_E As String = ""

                        Dim Roll As Double = 0
                        Dim Roll_E As String = ""
                        Dim Pitch As Double = 0
                        Dim Pitch_E As String = ""

                        Dim wS_avg As Double = 0
                        Dim wS_avg_E As String = ""
                        Dim DP As Double = 0
                        Dim DP_E As String = ""

                        Dim ws_wrap As Double = 0
                        Dim ws_wrap_E As String = ""

                        Dim tot_rain As Double = 0
                        Dim tot_rain_E As String = ""
                        Dim rain_rate As Double = 0
                        Dim rain_rate_E As String = ""

                        Dim valDouble As Double
                        Dim isDouble As Boolean


                        ' SE E' PRESENTE IL SEPARATORE DECIMALE SU RICEVUTO DIVERSO DA "." ALLORA LO SOSTITUISCO DI NUOVO CON IL  ."            '
                        If (SeparatoreDecimale <> ".") Then
                            ' The instrument sends '.', but TryParse and CType below parse with
                            ' the current culture, so '.' is first swapped for SeparatoreDecimale
                            ' in every field. Example with ',': '12.5' becomes '12,5'. The swap is
                            ' undone when NewRecord is built at the end.
                            For i As Integer = 0 To campi.Length - 1
                                If (campi(i).Contains(".")) Then campi(i) = campi(i).Replace(".", SeparatoreDecimale)
                            Next
                        End If

                        ' VERIFICA SE TRA I CAMPI VI SONO VALORI NON NUMERICI (CHE POSSO QUALIFICARE COME ERRORE       '

                        valDouble = 0.0D
                        isDouble = False
                        ' Field 0. TryParse without a culture argument parses under the current
                        ' culture, which is why the separator swap above must come first. Example:
                        ' a field 'Err' gives WS 0 and WS_E 'Err'.
                        isDouble = Double.TryParse(campi(0), valDouble)
                        If (isDouble = True) Then
                            WS = CType(campi(0), Double)
                            WS_E = ""
                        Else
                            WS = 0.0D
                            WS_E = campi(0)
                        End If

                        isDouble = Double.TryParse(campi(1), valDouble)
                        If (isDouble = True) Then
                            WD = CType(campi(1), Double)
                            WD_E = ""
                        Else
                            WD = 0.0D
                            WD_E = campi(1)
                        End If

                        ' When the direction test box on FormSetup is ticked, the value from its
                        ' numeric control replaces the received direction and any error text is
                        ' dropped. Later code therefore sees a valid reading. Temperature and
                        ' pressure have the same kind of override below.
                        If FormSetup.Check_DirectionTest.Checked = True Then WD = CType(FormSetup.Num_DirectionTest.Value, Double) : WD_E = ""

                        isDouble = Double.TryParse(campi(2), valDouble)
                        If (isDouble = True) Then
                            WT = CType(campi(2), Double)
                            WT_E = ""
                        Else
                            WT = 0.0D
                            WT_E = campi(2)
                        End If

                        If FormSetup.Check_TemperatureTest.Checked = True Then WT = CType(FormSetup.Num_TemperatureTest.Value, Double) : WT_E = ""

                        isDouble = Double.TryParse(campi(3), valDouble)
                        If (isDouble = True) Then
                            RH = CType(campi(3), Double)
                            RH_E = ""
                        Else
                            RH = 0.0D
                            RH_E = campi(3)
                        End If

                        isDouble = Double.TryParse(campi(4), valDouble)
                        If (isDouble = True) Then
                            AP = CType(campi(4), Double)
                            AP_E = ""
                        Else
                            AP = 0.0D
                            AP_E = campi(4)
                        End If

                        If FormSetup.Check_AtmPressureTest.Checked = True Then AP = CType(FormSetup.Num_AtmPressureTest.Value, Double) : AP_E = ""

                        isDouble = Double.TryParse(campi(5), valDouble)
                        If (isDouble = True) Then
                            SR = CType(campi(5), Double)
                            SR_E = ""
                        Else
                            SR = 0.0D
                            SR_E = campi(5)
                        End If

                        isDouble = Double.TryParse(campi(6), valDouble)
                        If (isDouble = True) Then
                            Roll = CType(campi(6), Double)
                            Roll_E = ""
                            ' Numeric roll and pitch also drive the Attitude form's NumericUpDown
                            ' controls. A value outside a control's Minimum to Maximum range makes
                            ' the setter throw, which sends this record to the Catch before
                            ' anything later is displayed.
                            Attitude.roll_NUD.Value = CType(Roll, Decimal)
                        Else
                            Roll = 0.0D
                            Roll_E = campi(6)
                        End If
                        isDouble = Double.TryParse(campi(7), valDouble)
                        If (isDouble = True) Then
                            Pitch = CType(campi(7), Double)
                            Pitch_E = ""
                            Attitude.pitch_NUD.Value = CType(Pitch, Decimal)
                        Else
                            Pitch = 0.0D
                            Pitch_E = campi(7)
                        End If


                        isDouble = Double.TryParse(campi(8), valDouble)
                        If (isDouble = True) Then
                            wS_avg = CType(campi(8), Double)
                            wS_avg_E = ""
                        Else
                            wS_avg = 0.0D
                            wS_avg_E = campi(8)
                        End If

                        isDouble = Double.TryParse(campi(9), valDouble)
                        If (isDouble = True) Then
                            DP = CType(campi(9), Double)
                            DP_E = ""
                        Else
                            DP = 0.0D
                            DP_E = campi(9)
                        End If

                        isDouble = Double.TryParse(campi(10), valDouble)
                        If (isDouble = True) Then
                            ws_wrap = CType(campi(10), Double)
                            ws_wrap_E = ""
                            ' A numeric field 10 moves the compass indicator on the Attitude form.
                            ' An error leaves the indicator at its last value.
                            Attitude.GaugeCompass.NumericIndicators("Compass").Value = ws_wrap
                        Else
                            ws_wrap = 0.0D
                            ws_wrap_E = campi(10)
                        End If

                        'AGGIUICO PIOGGIA E PONTE'

                        If campi.Length > 12 Then
                            ' Fields 12 and 13 are read only when the record has more than 12
                            ' fields. Otherwise tot_rain and rain_rate stay at 0 with no error
                            ' text.
                            isDouble = Double.TryParse(campi(12), valDouble)    ' serve per vedere se il valore è numerico
                            If (isDouble = True) Then
                                ' se è un valore numerico lo accetto e converto in double
                                tot_rain = CType(campi(12), Double)
                                tot_rain_E = ""
                            Else
                                ' se non è un valore numerico lo accetto come stringa
                                tot_rain = 0.0D
                                tot_rain_E = campi(12)
                            End If

                            isDouble = Double.TryParse(campi(13), valDouble)    ' serve per vedere se il valore è numerico
                            If (isDouble = True) Then
                                ' se è un valore numerico lo accetto e converto in double
                                rain_rate = CType(campi(13), Double)
                                rain_rate_E = ""
                            Else
                                ' se non è un valore numerico lo accetto come stringa
                                rain_rate = 0.0D
                                rain_rate_E = campi(13)
                            End If
                        End If


                        ' Label26 shows newDataMonitor, the same value that prefixes NewRecord at
                        ' the end of this case.
                        Me.Label26.Text = newDataMonitor

                        ' WIND SPEED
                        Dim errore As String = ""
                        Dim valore As Double = 0
                        Dim unita As String = ""

                        Dim dec As Integer = 0

                        ' From here WS is reused: it is replaced by the converted and rounded
                        ' value. That value, not the received one, feeds min/max, AddData and
                        ' NewRecord.
                        valore = WS
                        errore = WS_E
                        unita = strWindSpeed

                        GaugeContainer1.Labels("Label5").Text = unita & " (" & umW & ")"

                        ' The model string is compared with six entries of the model table. For
                        ' those models neither speed nor direction is processed: min/max, buffers,
                        ' wind gauges, fg_primoCampione and fg_reset_buffer are left unchanged,
                        ' and NewRecord gets the unconverted WS and WD.
                        If (InfoStrumento.InstrModel = model(24)) Or _
                            (InfoStrumento.InstrModel = model(25)) Or _
                            (InfoStrumento.InstrModel = model(26)) Or _
                            (InfoStrumento.InstrModel = model(27)) Or _
                            (InfoStrumento.InstrModel = model(28)) Or _
                            (InfoStrumento.InstrModel = model(29)) _
                            Then
                            ' sta girando in modalita PW quindi non gestisco le misure ottenute ma lascio il valore fermo
                        Else

                            ' A valid speed makes the speed indicators visible again, and also the
                            ' three direction statistics. The direction error check further down
                            ' controls only the main direction indicator.
                            If errore = "" Then

                                GaugeContainer1.NumericIndicators("WindSpeed").Visible = True

                                GaugeContainer1.Labels("Label2").Visible = False

                                GaugeContainer1.NumericIndicators("wind_min").Visible = True
                                GaugeContainer1.Labels("Label_ERR_wind_min").Visible = False

                                GaugeContainer1.NumericIndicators("wind_max").Visible = True
                                GaugeContainer1.Labels("Label_ERR_wind_max").Visible = False

                                GaugeContainer1.NumericIndicators("wind_avg").Visible = True
                                GaugeContainer1.Labels("Label_ERR_wind_avg").Visible = False

                                GaugeContainer1.NumericIndicators("dir_min").Visible = True
                                GaugeContainer1.Labels("Label_ERR_dir_min").Visible = False

                                GaugeContainer1.NumericIndicators("dir_max").Visible = True
                                GaugeContainer1.Labels("Label_ERR_dir_max").Visible = False

                                GaugeContainer1.NumericIndicators("dir_avg").Visible = True
                                GaugeContainer1.Labels("Label_ERR_dir_avg").Visible = False


                                ' The received speed is taken as m/s: m/s passes through, and the
                                ' other units are scaled from it. Example: 5 m/s gives 500 cm/s,
                                ' 18 km/h, 9.719 knots or 11.1845 mph before rounding. Each unit
                                ' has its own decimals setting. An unknown umW leaves the value
                                ' unscaled and dec at 0.
                                Select Case umW
                                    Case "m/s"
                                        dec = Convert.ToInt32(decimali_ms)
                                    Case "cm/s"
                                        valore = 100 * valore
                                        dec = Convert.ToInt32(decimali_cms)
                                    Case "km/h"
                                        valore = 3.6 * valore
                                        dec = Convert.ToInt32(decimali_kmh)
                                    Case "knots"
                                        valore = 1.9438 * valore
                                        dec = Convert.ToInt32(decimali_knots)
                                    Case "mph"
                                        valore = 2.2369 * valore
                                        dec = Convert.ToInt32(decimali_mph)
                                End Select
                            Else
                                ' On an error, dec is not set and stays 0, and valore is 0 from
                                ' WS. So 0 is still rounded, stored in WS and fed to min/max and
                                ' AddData; only the indicators' visibility marks the reading as
                                ' invalid.
                                GaugeContainer1.NumericIndicators("WindSpeed").Visible = False

                                GaugeContainer1.Labels("Label2").Visible = True

                                GaugeContainer1.NumericIndicators("wind_min").Visible = False
                                GaugeContainer1.Labels("Label_ERR_wind_min").Visible = True

                                GaugeContainer1.NumericIndicators("wind_max").Visible = False
                                GaugeContainer1.Labels("Label_ERR_wind_max").Visible = True

                                GaugeContainer1.NumericIndicators("wind_avg").Visible = False
                                GaugeContainer1.Labels("Label_ERR_wind_avg").Visible = True

                            End If

                            ' dal valore ottenuto elimino i decimali in eccesso

                            valore = Math.Round(valore, dec)

                            ' Example: 9.719 knots with decimali_knots of 1 rounds to 9.7, and 9.7
                            ' is what min/max, the buffers and NewRecord receive.
                            WS = valore

                            ' NUMERIC INDICATOR     -   WindSPEED   -   secondo il valore che arriva     
                            ' dopo aver effettuato le conversioni potrebbe essere necessario 
                            ' effettuare degli arrotondamenti per avere il corretto numero di 
                            ' decimali
                            If WS < wind_min Then wind_min = WS
                            If WS > wind_max Then wind_max = WS
                            ' AddData receives the converted, rounded speed, so each buffered
                            ' sample is in whatever umW was current when it arrived.
                            AddData(WS)
                            GaugeContainer1.NumericIndicators("WindSpeed").Decimals = dec
                            GaugeContainer1.Labels("Label2").Text = errore
                            GaugeContainer1.NumericIndicators("WindSpeed").Value = valore
                            ' INS mode shows the running min/max and the current speed in the
                            ' average slot. Each of the three modes writes the same three
                            ' indicators and error texts. If no radio button is checked, these
                            ' indicators keep their last values.
                            If RadioButton_INS.Checked Then
                                GaugeContainer1.NumericIndicators("wind_min").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_min").Text = errore
                                GaugeContainer1.NumericIndicators("wind_min").Value = wind_min
                                GaugeContainer1.NumericIndicators("wind_max").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_max").Text = errore
                                GaugeContainer1.NumericIndicators("wind_max").Value = wind_max
                                GaugeContainer1.NumericIndicators("wind_avg").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_avg").Text = errore
                                GaugeContainer1.NumericIndicators("wind_avg").Value = WS
                            End If

                            ' 2-minute mode reads min, max and average back from the speed buffer
                            ' functions, after AddData has been called with this sample.
                            If RadioButton_AVG2.Checked Then
                                GaugeContainer1.NumericIndicators("wind_min").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_min").Text = errore
                                GaugeContainer1.NumericIndicators("wind_min").Value = Buffer_2min_MIN()
                                GaugeContainer1.NumericIndicators("wind_max").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_max").Text = errore
                                GaugeContainer1.NumericIndicators("wind_max").Value = Buffer_2min_MAX()
                                GaugeContainer1.NumericIndicators("wind_avg").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_avg").Text = errore
                                GaugeContainer1.NumericIndicators("wind_avg").Value = Buffer_2min_AVG()

                            End If

                            If RadioButton_AVG10.Checked Then
                                GaugeContainer1.NumericIndicators("wind_min").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_min").Text = errore
                                GaugeContainer1.NumericIndicators("wind_min").Value = Buffer_10min_MIN()
                                GaugeContainer1.NumericIndicators("wind_max").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_max").Text = errore
                                GaugeContainer1.NumericIndicators("wind_max").Value = Buffer_10min_MAX()
                                GaugeContainer1.NumericIndicators("wind_avg").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_wind_avg").Text = errore
                                GaugeContainer1.NumericIndicators("wind_avg").Value = Buffer_10min_AVG()
                            End If

                            ' WIND DIRECTION
                            valore = WD
                            ' Direction reuses valore, errore and unita. valore is WD as received
                            ' or overridden, and it is never converted or rounded.
                            errore = WD_E
                            unita = strWindAzimuth


                            ' Min/max are plain comparisons on the raw degree values. An error
                            ' reading contributes its 0.
                            If WD < wind_dir_min Then wind_dir_min = WD
                            If WD > wind_dir_max Then wind_dir_max = WD

                            ' Exponential smoothing with weight 0.25 on the new sample. Example:
                            ' an average of 100 and WD 140 give 75 + 35 = 110, and a second 140
                            ' gives 117.5.
                            wind_dir_avg = 0.75 * wind_dir_avg + 0.25 * WD



                            ' AddDataDIR gets the same WD as the min/max above, so an error
                            ' reading is buffered as 0.
                            AddDataDIR(WD)

                            GaugeContainer1.Labels("Label1").Text = unita

                            If errore = "" Then
                                GaugeContainer1.NumericIndicators("NumericIndicator1").Visible = True
                                GaugeContainer1.Labels("Label3").Visible = False

                            Else

                                GaugeContainer1.NumericIndicators("NumericIndicator1").Visible = False
                                GaugeContainer1.Labels("Label3").Visible = True

                            End If

                            ' Direction is shown with one decimal whatever the speed unit. This
                            ' dec also carries into the temperature block whenever that block does
                            ' not set its own.
                            dec = 1

                            Dim reverse As Double
                            Dim testa As Integer

                            ' Mod on Doubles keeps the fraction, so a bearing from 0 to below 360
                            ' maps into the same range, turned by half a circle. Example: 350
                            ' gives 170, 90 gives 270 and 180 gives 0.
                            reverse = (valore + 180) Mod 360

                            ' Reseeds from this sample after the speed indicators have already
                            ' been written. The speed buffer values shown for this record were
                            ' read before ResetBuffers_SPEED, while the direction buffer readings
                            ' further down come after ResetBuffers_DIR.
                            If fg_primoCampione = True Then
                                fg_primoCampione = False
                                Variabili.wind_min = WS
                                Variabili.wind_max = WS
                                Variabili.wind_dir_min = WD
                                Variabili.wind_dir_max = WD
                                Variabili.wind_dir_avg = WD

                                ResetBuffers_SPEED(WS)
                                ResetBuffers_DIR(WD)

                            End If

                            ' Same reseed as above, requested by fg_reset_buffer instead of the
                            ' first-sample flag. Both flags are cleared when used, so each request
                            ' reseeds once.
                            If (fg_reset_buffer = True) Then
                                fg_reset_buffer = False
                                Variabili.wind_min = WS
                                Variabili.wind_max = WS
                                Variabili.wind_dir_min = WD
                                Variabili.wind_dir_max = WD
                                Variabili.wind_dir_avg = WD

                                ResetBuffers_SPEED(WS)
                                ResetBuffers_DIR(WD)
                            End If


                            GaugeContainer1.NumericIndicators("NumericIndicator1").Decimals = dec
                            GaugeContainer1.Labels("Label3").Text = errore
                            GaugeContainer1.NumericIndicators("NumericIndicator1").Value = valore

                            ' GRAFICO DELLA DIREZIONE AVG_2min E AVG_10min
                            testa = CInt(Fix(reverse / 10))

                            ' Pointer1 is shown and the Default pointer hidden on every record
                            ' that reaches here. Pointer1 is set to the reversed bearing, while
                            ' the WindDirection value shows the 2-minute direction average.
                            CType(GaugeContainer1.CircularGauges("Default").Pointers("Pointer1"), Dundas.Gauges.WinControl.PointerBase).Visible = True
                            CType(GaugeContainer1.CircularGauges("Default").Pointers("Default"), Dundas.Gauges.WinControl.PointerBase).Visible = False
                            GaugeContainer1.Values("WindDirection").Value = Buffer_DIR_2min_AVG()
                            CType(GaugeContainer1.CircularGauges("Default").Pointers("Pointer1"), Dundas.Gauges.WinControl.PointerBase).Value = reverse


                            ' testa is the 10-degree sector of the reversed bearing, from 0 to 35.
                            ' Example: reverse 170 gives testa 17, so the 2-minute call gets 17
                            ' and 'Range17' and the 10-minute call gets 53 and 'Range53'. The
                            ' 10-minute sectors are therefore numbered 36 to 71.
                            Start_watch_2min(testa, "Range" + testa.ToString)
                            Start_watch_10min(testa + 36, "Range" + (testa + 36).ToString)


                            ' In INS mode, min and max are the running values, but the average
                            ' slot shows Wind2minAverage rather than wind_dir_avg.
                            If RadioButton_INS.Checked Then
                                GaugeContainer1.NumericIndicators("dir_min").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_min").Text = errore
                                GaugeContainer1.NumericIndicators("dir_min").Value = wind_dir_min
                                GaugeContainer1.NumericIndicators("dir_max").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_max").Text = errore
                                GaugeContainer1.NumericIndicators("dir_max").Value = wind_dir_max
                                GaugeContainer1.NumericIndicators("dir_avg").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_avg").Text = errore
                                GaugeContainer1.NumericIndicators("dir_avg").Value = Wind2minAverage()
                            End If

                            If RadioButton_AVG2.Checked Then
                                GaugeContainer1.NumericIndicators("dir_min").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_min").Text = errore
                                GaugeContainer1.NumericIndicators("dir_min").Value = Buffer_DIR_2min_MIN()
                                GaugeContainer1.NumericIndicators("dir_max").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_max").Text = errore
                                GaugeContainer1.NumericIndicators("dir_max").Value = Buffer_DIR_2min_MAX()
                                GaugeContainer1.NumericIndicators("dir_avg").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_avg").Text = errore
                                GaugeContainer1.NumericIndicators("dir_avg").Value = Wind2minAverage()
                            End If

                            ' 10-minute mode is the only one that uses Wind10minAverage for the
                            ' average slot.
                            If RadioButton_AVG10.Checked Then
                                GaugeContainer1.NumericIndicators("dir_min").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_min").Text = errore
                                GaugeContainer1.NumericIndicators("dir_min").Value = Buffer_DIR_10min_MIN()
                                GaugeContainer1.NumericIndicators("dir_max").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_max").Text = errore
                                GaugeContainer1.NumericIndicators("dir_max").Value = Buffer_DIR_10min_MAX()
                                GaugeContainer1.NumericIndicators("dir_avg").Decimals = dec
                                GaugeContainer1.Labels("Label_ERR_dir_avg").Text = errore
                                GaugeContainer1.NumericIndicators("dir_avg").Value = Wind10minAverage()
                            End If

                        End If


                        ' TEMPERATURE
                        If (InfoStrumento.InstrCode = 6) _
                            Or (InfoStrumento.InstrCode = 20) _
                            Or (InfoStrumento.InstrCode = 21) _
                            Or (InfoStrumento.InstrCode = 22) _
                            Or (InfoStrumento.InstrCode = 23) _
                            Or (InfoStrumento.InstrCode = 7) _
                            Or (InfoStrumento.InstrCode = 10) _
                            Or (InfoStrumento.InstrCode = 11) _
                            Or (InfoStrumento.InstrCode = 12) _
                            Or (InfoStrumento.InstrCode = 13) _
                            Or (InfoStrumento.InstrCode = 14) _
                            Or (InfoStrumento.InstrCode = 15) _
                            Or (InfoStrumento.InstrCode = 24) _
                            Or (InfoStrumento.InstrCode = 26) _
                            Or (InfoStrumento.InstrCode = 27) _
                            Or (InfoStrumento.InstrCode = 28) _
                            Or (InfoStrumento.InstrCode = 29) _
                            Or (InfoStrumento.InstrCode = 25) _
                            Then
                            ' strumenti che hanno la TEMPERATURA

                            Me.Label21.Text = strT & " (" & umT & ")"
                            ' The InstrCode list above selects the models with temperature. This
                            ' block also covers relative humidity and DP, which are shown only for
                            ' these codes. For other codes, WT, RH and DP go into NewRecord as
                            ' received.
                            Me.Label21.Enabled = True

                            valore = WT
                            errore = WT_E
                            unita = strT
                            ' db_T is taken before conversion and rounding, so Calc_qfe below gets
                            ' the temperature as received or overridden, even when °F is
                            ' displayed.
                            db_T = WT

                            If errore = "" Then

                                GaugeContainer2.NumericIndicators("Indicator2").Visible = True

                                GaugeContainer2.Labels("Label1").Visible = False

                                ' °C passes through. °F uses 1.8·T + 32: 20 gives 68, and -40
                                ' gives -40. Any other umT leaves the value as received, with dec
                                ' still 1 from the direction block, or 0 when the wind block was
                                ' skipped.
                                Select Case umT
                                    Case "°C"
                                        dec = Convert.ToInt32(decimali_C)
                                    Case "°F"
                                        valore = 1.8 * valore + 32
                                        dec = Convert.ToInt32(decimali_F)
                                End Select
                            Else
                                ' On an error, dec keeps the value left by the previous block, and
                                ' the hidden indicator's Decimals is set from it.
                                GaugeContainer2.NumericIndicators("Indicator2").Visible = False

                                GaugeContainer2.Labels("Label1").Visible = True
                            End If

                            ' dal valore ottenuto elimino i decimali in eccesso

                            valore = Math.Round(valore, dec)

                            ' WT now holds the displayed value, and that is what NewRecord
                            ' receives.
                            WT = valore

                            ' NUMERIC INDICATOR     -   TEMPERATURE   -   secondo il valore che arriva     
                            ' dopo aver effettuato le conversioni potrebbe essere necessario 
                            ' effettuare degli arrotondamenti per avere il corretto numero di 
                            ' decimali

                            GaugeContainer2.NumericIndicators("Indicator2").Decimals = dec
                            GaugeContainer2.Labels("Label1").Text = errore
                            GaugeContainer2.NumericIndicators("Indicator2").Value = valore

                            ' RELATIVE HYMIDITY 
                            valore = RH
                            errore = RH_E
                            unita = strRH

                            Label22.Text = unita & " (" & "%" & ")"

                            If errore = "" Then
                                GaugeContainer3.NumericIndicators("Indicator3").Visible = True

                                GaugeContainer3.Labels("Label1").Visible = False
                            Else
                                GaugeContainer3.NumericIndicators("Indicator3").Visible = False

                                GaugeContainer3.Labels("Label1").Visible = True
                            End If
                            ' Relative humidity gets no conversion and no rounding. The
                            ' indicator's Decimals of 1 limits only what is shown, so NewRecord
                            ' gets the full received value.
                            dec = 1


                            GaugeContainer3.NumericIndicators("Indicator3").Decimals = dec
                            GaugeContainer3.Labels("Label1").Text = errore
                            GaugeContainer3.NumericIndicators("Indicator3").Value = valore

                            ' TEMPERATURE
                            valore = DP
                            errore = DP_E
                            unita = strDP

                            ' DP is labelled with the temperature unit and converted like WT. That
                            ' includes carrying over the previous dec for an unknown unit or an
                            ' error.
                            Label23.Text = unita & " (" & umT & ")"

                            If errore = "" Then
                                GaugeContainer4.NumericIndicators("Indicator4").Visible = True

                                GaugeContainer4.Labels("Label1").Visible = False

                                Select Case umT
                                    Case "°C"
                                        dec = Convert.ToInt32(decimali_C)
                                    Case "°F"
                                        valore = 1.8 * valore + 32
                                        dec = Convert.ToInt32(decimali_F)
                                End Select
                            Else
                                GaugeContainer4.NumericIndicators("Indicator4").Visible = False

                                GaugeContainer4.Labels("Label1").Visible = True
                            End If

                            ' dal valore ottenuto elimino i decimali in eccesso

                            valore = Math.Round(valore, dec)

                            ' DP is replaced by its displayed value, which NewRecord then
                            ' receives.
                            DP = valore

                            ' NUMERIC INDICATOR     -   TEMPERATURE   -   secondo il valore che arriva     
                            ' dopo aver effettuato le conversioni potrebbe essere necessario 
                            ' effettuare degli arrotondamenti per avere il corretto numero di 
                            ' decimali

                            GaugeContainer4.NumericIndicators("Indicator4").Decimals = dec
                            GaugeContainer4.Labels("Label1").Text = errore
                            GaugeContainer4.NumericIndicators("Indicator4").Value = valore

                        End If

                        ' PRESSURE
                        If (InfoStrumento.InstrCode = 4) _
                            Or (InfoStrumento.InstrCode = 5) _
                            Or (InfoStrumento.InstrCode = 8) _
                            Or (InfoStrumento.InstrCode = 9) _
                            Or (InfoStrumento.InstrCode = 12) _
                            Or (InfoStrumento.InstrCode = 13) _
                            Or (InfoStrumento.InstrCode = 14) _
                            Or (InfoStrumento.InstrCode = 15) _
                            Or (InfoStrumento.InstrCode = 18) _
                            Or (InfoStrumento.InstrCode = 19) _
                            Or (InfoStrumento.InstrCode = 22) _
                            Or (InfoStrumento.InstrCode = 23) _
                            Or (InfoStrumento.InstrCode = 27) _
                            Or (InfoStrumento.InstrCode = 29) _
                            Or (InfoStrumento.InstrCode = 25) _
                            Then
                            ' strumenti che hanno la PRESSURE
                            valore = AP
                            ' The received pressure is treated as hPa: the hPa case applies no
                            ' factor, and the other cases scale from it.
                            errore = AP_E
                            unita = strAtmPressure

                            Label24.Text = unita & " (" & umP & ")"
                            If errore = "" Then
                                GaugeContainer5.NumericIndicators("Indicator5").Visible = True

                                GaugeContainer5.Labels("Label1").Visible = False

                                GaugeContainer1.NumericIndicators("QNH").Visible = True
                                GaugeContainer1.Labels("Label_ERR_QNH").Visible = False

                                GaugeContainer1.NumericIndicators("QFE").Visible = True
                                GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                                'AGGIORNO EL DEU LABEL PER IL QFE CON IL GIUSTO SIMBOLO U.M.

                                GaugeContainer1.Labels("Label_QFE").Text = "QFE" & " (" & umP & ")"
                                GaugeContainer1.Labels("Label_QNH").Text = "QNH" & " (" & umP & ")"

                                'RICALCOLO QFE DA QNH PER DARE IL GIUSTO VALORE NEL CASO QUALCOSA SIA STATO SBAGLIATO'

                                qfe_val = Calc_qfe(valore, Level_sensor, db_T)

                                ' QFE is computed first, from the received pressure, Level_sensor
                                ' and db_T, while still in hPa. Each unit case then scales the
                                ' displayed value and QFE by the same factor and computes QNH from
                                ' the scaled QFE and Level_airport, so Calc_qnh receives QFE in
                                ' the display unit. A umP that matches no case leaves both values
                                ' in hPa and QNH unchanged from the previous record.
                                Select Case umP
                                    Case "hPa"
                                        dec = Convert.ToInt32(decimali_hPa)

                                        'RICALCOLO QNH PER DARE IL GIUSTO VALORE NEL CASO QUALCOSA SIA STATO SBAGLIATO'
                                        qnh_val = Calc_qnh(qfe_val, Level_airport)

                                    Case "mmHg"
                                        ' Example: 1013.25 hPa × 0.750064 ≈ 760.0 mmHg.
                                        valore = 0.750064 * valore
                                        qfe_val = 0.750064 * qfe_val
                                        qnh_val = Calc_qnh(qfe_val, Level_airport)

                                        dec = Convert.ToInt32(decimali_mmHg)
                                    Case "inchHg"
                                        ' Example: 1013.25 hPa × 0.0295301 ≈ 29.92 inchHg.
                                        valore = 0.0295301 * valore
                                        qfe_val = 0.0295301 * qfe_val
                                        qnh_val = Calc_qnh(qfe_val, Level_airport)

                                        dec = Convert.ToInt32(decimali_inchHg)
                                    Case "mmH2O"
                                        ' Example: 1013.25 hPa × 10.1972 ≈ 10332 mmH2O.
                                        valore = 10.1972 * valore
                                        qfe_val = 10.1972 * qfe_val
                                        qnh_val = Calc_qnh(qfe_val, Level_airport)

                                        dec = Convert.ToInt32(decimali_mmH2O)
                                    Case "inchH2O"
                                        ' Example: 1013.25 hPa × 0.401463 ≈ 406.78 inchH2O.
                                        valore = 0.401463 * valore
                                        qfe_val = 0.401463 * qfe_val
                                        qnh_val = Calc_qnh(qfe_val, Level_airport)

                                        dec = Convert.ToInt32(decimali_inchH2O)
                                    Case "atm"
                                        ' Example: 1013.25 hPa × 0.00098692327 ≈ 1.0000 atm.
                                        valore = 0.00098692327 * valore
                                        qfe_val = 0.00098692327 * qfe_val
                                        qnh_val = Calc_qnh(qfe_val, Level_airport)

                                        dec = Convert.ToInt32(decimali_atm)
                                End Select
                            Else
                                ' On an error, neither QFE nor QNH is recomputed. The hidden
                                ' indicators below therefore get the previous record's values,
                                ' rounded again with whatever dec the earlier blocks left.
                                GaugeContainer5.NumericIndicators("Indicator5").Visible = False

                                GaugeContainer5.Labels("Label1").Visible = True

                                GaugeContainer1.NumericIndicators("QNH").Visible = False
                                GaugeContainer1.Labels("Label_ERR_QNH").Visible = True

                                GaugeContainer1.NumericIndicators("QFE").Visible = False
                                GaugeContainer1.Labels("Label_ERR_QFE").Visible = True
                            End If

                            ' dal valore ottenuto elimino i decimali in eccesso

                            valore = Math.Round(valore, dec)
                            ' AP becomes the displayed value in umP, which NewRecord receives.
                            AP = valore

                            ' QFE and QNH are rounded to the pressure's decimals, so all three
                            ' pressure indicators show the same precision.
                            qfe_val = Math.Round(qfe_val, dec)
                            qnh_val = Math.Round(qnh_val, dec)

                            ' NUMERIC INDICATOR     -   PRESSURE   -   secondo il valore che arriva     
                            ' dopo aver effettuato le conversioni potrebbe essere necessario 
                            ' effettuare degli arrotondamenti per avere il corretto numero di 
                            ' decimali

                            GaugeContainer5.NumericIndicators("Indicator5").Decimals = dec
                            GaugeContainer5.Labels("Label1").Text = errore
                            GaugeContainer5.NumericIndicators("Indicator5").Value = valore

                            GaugeContainer1.NumericIndicators("QNH").Decimals = dec
                            GaugeContainer1.NumericIndicators("QNH").Value = qnh_val
                            GaugeContainer1.Labels("Label_ERR_QNH").Text = errore

                            GaugeContainer1.NumericIndicators("QFE").Decimals = dec
                            GaugeContainer1.NumericIndicators("QFE").Value = qfe_val
                            GaugeContainer1.Labels("Label_ERR_QFE").Text = errore

                        End If

                        ' SOLAR RADIATION -   RADIAZIONE SOLARE
                        If (InfoStrumento.InstrCode = 2) _
                            Or (InfoStrumento.InstrCode = 3) _
                            Or (InfoStrumento.InstrCode = 8) _
                            Or (InfoStrumento.InstrCode = 9) _
                            Or (InfoStrumento.InstrCode = 10) _
                            Or (InfoStrumento.InstrCode = 11) _
                            Or (InfoStrumento.InstrCode = 14) _
                            Or (InfoStrumento.InstrCode = 15) _
                            Or (InfoStrumento.InstrCode = 24) _
                            Or (InfoStrumento.InstrCode = 25) _
                            Then
                            ' strumenti che hanno la radiazione solare
                            valore = SR
                            ' Solar radiation has no unit choice and no rounding. dec 0 affects
                            ' only the display, and NewRecord gets SR as received.
                            errore = SR_E
                            unita = strPyranometer

                            Label25.Text = unita & " (" & "W/m²" & ")"
                            If errore = "" Then
                                GaugeContainer6.NumericIndicators("Indicator6").Visible = True

                                GaugeContainer6.Labels("Label1").Visible = False
                            Else
                                GaugeContainer6.NumericIndicators("Indicator6").Visible = False

                                GaugeContainer6.Labels("Label1").Visible = True
                            End If
                            dec = 0

                            GaugeContainer6.NumericIndicators("Indicator6").Decimals = dec
                            GaugeContainer6.Labels("Label1").Text = errore
                            GaugeContainer6.NumericIndicators("Indicator6").Value = valore

                        End If

                        ' TOTAL RAIN (
                        If (InfoStrumento.InstrCode = 16) _
                            Or (InfoStrumento.InstrCode = 17) _
                            Or (InfoStrumento.InstrCode = 18) _
                            Or (InfoStrumento.InstrCode = 19) _
                            Or (InfoStrumento.InstrCode = 20) _
                            Or (InfoStrumento.InstrCode = 21) _
                            Or (InfoStrumento.InstrCode = 22) _
                            Or (InfoStrumento.InstrCode = 23) _
                            Or (InfoStrumento.InstrCode = 26) _
                            Or (InfoStrumento.InstrCode = 27) _
                            Then
                            ' strumenti che hanno la Total Rain
                            ' la pioggia arriva in mm e se l'utente vuole i pollici devo aggiornare il valore prima di visualizzarlo
                            If umTotalRainFall = strUmTotalRainFall(1) Then
                                ' RICHIESTE IN POLLICI
                                ' HD52.3D LAVORA SEMPRE IN mm
                                tot_rain = tot_rain * 0.0393701

                            End If


                            ' Rain arrives in mm. When the chosen unit is entry 1 of
                            ' strUmTotalRainFall, tot_rain is scaled in place before this line
                            ' (25.4 mm gives 1.0), so both the gauge and NewRecord get the scaled
                            ' figure.
                            valore = tot_rain
                            errore = tot_rain_E
                            unita = strTotalRainFall

                            Label15.Text = unita & " (" & umTotalRainFall & ")"
                            If errore = "" Then
                                GaugeContainer7.NumericIndicators("Indicator7").Visible = True

                                GaugeContainer7.Labels("Label1").Visible = False
                            Else
                                GaugeContainer7.NumericIndicators("Indicator7").Visible = False

                                GaugeContainer7.Labels("Label1").Visible = True
                            End If
                            ' Three decimals on the indicator only; the value itself is not
                            ' rounded.
                            dec = 3

                            GaugeContainer7.NumericIndicators("Indicator7").Decimals = dec
                            GaugeContainer7.Labels("Label1").Text = errore
                            GaugeContainer7.NumericIndicators("Indicator7").Value = valore

                        End If

                        ' RAIN RATE (
                        If (InfoStrumento.InstrCode = 16) _
                            Or (InfoStrumento.InstrCode = 17) _
                            Or (InfoStrumento.InstrCode = 18) _
                            Or (InfoStrumento.InstrCode = 19) _
                            Or (InfoStrumento.InstrCode = 20) _
                            Or (InfoStrumento.InstrCode = 21) _
                            Or (InfoStrumento.InstrCode = 22) _
                            Or (InfoStrumento.InstrCode = 23) _
                            Or (InfoStrumento.InstrCode = 26) _
                            Or (InfoStrumento.InstrCode = 27) _
                            Then
                            ' strumenti che hanno la Total Rain
                            ' la pioggia arriva in mm e se l'utente vuole i pollici devo aggiornare il valore prima di visualizzarlo
                            If umTotalRainFall = strUmTotalRainFall(1) Then
                                ' RICHIESTE IN POLLICI
                                ' HD52.3D LAVORA SEMPRE IN mm
                                rain_rate = rain_rate * 0.0393701

                            End If

                            ' The rain rate's scaling is decided by umTotalRainFall, while its
                            ' label shows umRainRate. GP and RGUR set both units from the same
                            ' index, so the two agree after either reply.
                            valore = rain_rate
                            errore = rain_rate_E
                            unita = strRainRate

                            Label16.Text = unita & " (" & umRainRate & ")"
                            If errore = "" Then
                                GaugeContainer8.NumericIndicators("Indicator8").Visible = True

                                GaugeContainer8.Labels("Label1").Visible = False
                            Else
                                GaugeContainer8.NumericIndicators("Indicator8").Visible = False

                                GaugeContainer8.Labels("Label1").Visible = True
                            End If
                            ' One decimal on the indicator only; NewRecord gets the unrounded
                            ' rate.
                            dec = 1

                            GaugeContainer8.NumericIndicators("Indicator8").Decimals = dec
                            GaugeContainer8.Labels("Label1").Text = errore
                            GaugeContainer8.NumericIndicators("Indicator8").Value = valore

                        End If

                        ' Roll
                        valore = Roll
                        errore = Roll_E
                        unita = strWindSpeed_AVG

                        ' Pitch
                        valore = Pitch
                        errore = Pitch_E
                        unita = strWindAzimuth_AVG

                        ' AH
                        valore = wS_avg
                        errore = wS_avg_E
                        unita = strAH

                        ' WINDW
                        valore = ws_wrap
                        errore = ws_wrap_E
                        unita = strWindWrapAround

                        ' All eight containers are refreshed, including those whose block did not
                        ' run for this InstrCode.
                        Me.GaugeContainer1.Refresh()
                        Me.GaugeContainer2.Refresh()
                        Me.GaugeContainer3.Refresh()
                        Me.GaugeContainer4.Refresh()
                        Me.GaugeContainer5.Refresh()
                        Me.GaugeContainer6.Refresh()
                        Me.GaugeContainer7.Refresh()
                        Me.GaugeContainer8.Refresh()

                        ' ABILITO IL DIV DEI BOTTONI
                        If (Panel5.Visible = False) Then Panel5.Visible = True

                        Dim p As StringBuilder

                        ' NewRecord payload: nine fields in the order
                        ' WS;WD;WT;RH;AP;SR;DP;tot_rain;rain_rate. Each is the number, or the
                        ' received text for an error. Roll, Pitch, wS_avg and ws_wrap are not
                        ' included.
                        p = New StringBuilder

                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (WS_E = "") Then
                            ' Append(Double) formats with the current culture, so numbers carry
                            ' that culture's decimal separator and no fixed number of decimals.
                            ' For example, 18.0 becomes '18'.
                            p.Append(WS)
                        Else
                            p.Append(WS_E)
                        End If
                        p.Append(";")

                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (WD_E = "") Then
                            p.Append(WD)
                        Else
                            p.Append(WD_E)
                        End If
                        p.Append(";")

                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (WT_E = "") Then
                            p.Append(WT)
                        Else
                            p.Append(WT_E)
                        End If
                        p.Append(";")

                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (RH_E = "") Then
                            p.Append(RH)
                        Else
                            p.Append(RH_E)
                        End If
                        p.Append(";")

                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (AP_E = "") Then
                            p.Append(AP)
                        Else
                            p.Append(AP_E)
                        End If
                        p.Append(";")

                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (SR_E = "") Then
                            p.Append(SR)
                        Else
                            p.Append(SR_E)
                        End If
                        p.Append(";")


                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (DP_E = "") Then
                            p.Append(DP)
                        Else
                            p.Append(DP_E)
                        End If
                        p.Append(";")


                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (tot_rain_E = "") Then
                            p.Append(tot_rain)
                        Else
                            p.Append(tot_rain_E)
                        End If
                        p.Append(";")


                        ' CREO UNA STRINGA IN SMMIL DA INVIARE SU KIT')
                        If (rain_rate_E = "") Then
                            p.Append(rain_rate)
                        Else
                            p.Append(rain_rate_E)
                        End If

                        Dim Tmp As String = p.ToString
                        If (SeparatoreDecimale <> ".") Then
                            ' Turns SeparatoreDecimale back into '.', so the record uses the same
                            ' separator the instrument sends. Example with ',': '3,5;270' becomes
                            ' '3.5;270'.
                            Tmp = Tmp.Replace(SeparatoreDecimale, ".")
                        End If

                        ' NewRecord is replaced only when the whole record was processed. An
                        ' exception anywhere above leaves the previous NewRecord in place.
                        NewRecord = newDataMonitor & ";" & Tmp

                    Catch ex As Exception
                        ' The full exception text, including the stack trace, is shown in a modal
                        ' box. Once it is closed, the method continues to the end and clears
                        ' fg_serial_busy.
                        MessageBox.Show(ex.ToString, "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End Try


                ' Model-only reply, read like the non-HD51 path of G0: '&HD52' is removed and the
                ' rest used as a 1-based index. InstrCode is not updated here, so the SM blocks
                ' keep the code set by G0.
                Case "RGM"
                    Dim sDato As String

                    Try
                        sDato = DatoRicevuto.Trim
                        sDato = sDato.Replace("&HD52", "").Trim

                        InfoStrumento.InstrModel = model(Convert.ToUInt16(sDato) - 1)

                    Catch ex As Exception
                        InfoStrumento.InstrModel = ""

                    End Try

                ' Stores the trimmed reply as the serial number.
                Case "RGS"
                    Dim sDato As String

                    Try
                        sDato = DatoRicevuto.Trim
                        InfoStrumento.InstrSN = sDato

                    Catch ex As Exception
                        InfoStrumento.InstrSN = ""

                    End Try

                Case "RGH"

                Case "RGUV"
                    Dim sDato As String = DatoRicevuto.Trim
                    ' Unit replies carry a bare 1-based index. Example: '3' selects the third
                    ' entry of strUmAirSpeed. A non-numeric or negative payload makes
                    ' Convert.ToUInt16 throw, and '0' asks for index -1. Nothing here catches
                    ' either case.
                    umW = strUmAirSpeed(Convert.ToUInt16(sDato) - 1)

                Case "RGUT"
                    Dim sDato As String = DatoRicevuto.Trim
                    ' Same 1-based lookup for the temperature unit, which the SM handler uses to
                    ' choose between °C and °F.
                    umT = strUmTemperature(Convert.ToUInt16(sDato) - 1)

                Case "RGUP"
                    Dim sDato As String = DatoRicevuto.Trim
                    ' Same 1-based lookup for the pressure unit, which selects the scaling factor
                    ' in the SM pressure block.
                    umP = strUmPressure(Convert.ToUInt16(sDato) - 1)

                Case "RGUR"
                    Dim sDato As String = DatoRicevuto.Trim
                    ' Both rain units are set from the same index, as in the GP handling.
                    umTotalRainFall = strUmTotalRainFall(Convert.ToUInt16(sDato) - 1)
                    umRainRate = strUmRainRate(Convert.ToUInt16(sDato) - 1)

                Case "RAG1"
                Case "RAm1"
                Case "RAM1"
                Case "RAF1"
                Case "RAG2"
                Case "RAm2"
                Case "RAM2"
                Case "RAF2"
                Case "RWaM"
                Case "RWaL"
                Case "RPS"
                    '   GENERAL PARAMETERS SETUP
                Case "RUM"
                    '   User Multipoint calibration
                Case "RU1A"
                    '   User 1 point calibration A
                Case "RU1B"
                    '   User 1 point calibration B
                Case "RU1D"
                    '   User 1 point calibration D
                Case "RU2R"
                Case "RU3A"
                Case "RU4B"
                Case "RU4M"
                Case "RU4I"
                Case "RU4R"
                Case "RU5A"
                Case "RU5B"
                Case "RU5M"
                Case "RU5I"
                Case "RU5W"
            End Select


        End If
        ' Reached after every handled or ignored reply, but not after the early Exit Sub in SM or
        ' an exception that escapes one of the cases.
        fg_serial_busy = False

    End Sub


End Class
