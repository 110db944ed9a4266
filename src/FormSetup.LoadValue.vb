' Fills the setup form from one instrument reply that has already been split into string fields,
' picking a field layout from the instrument model and the field count. LoadValue checks the
' count, passes 28-field replies to loadValue_Old, and copies every field after the first into the
' local array campi, so each later index is one lower than in the reply. It then runs
' VerificoCampi on campi and reads the fields in a fixed order, turning numeric codes into control
' states through lookup tables held in Variabili. fg_load is raised before the first control
' changes and lowered on the paths that finish loading. Variabili.fg_bussola sets the compass
' group at entry and is rewritten from the reply, and Variabili.subtype_analog_output receives the
' text of the chosen analog range.
Imports CabLib
Imports System.Globalization

Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the reply fields, with campiRx(0) going to TextBox1 and the rest to the controls, and
    ''' returns False when the field count or VerificoCampi rejects them. Otherwise it returns the
    ''' outcome of the last Int32.TryParse that ran, not the outcome of the whole load. Exceptions
    ''' from table lookups or control ranges that are not wrapped in Try leave the method without a
    ''' return value.
    ''' </summary>
    Public Function LoadValue(ByVal campiRx() As String) As Boolean
        ' numDecimals, increment, min and max describe NumericUpDown5 for the current wind speed
        ' unit. Integer, Double and Decimal locals start at 0, so if Variabili.umW matches no Case
        ' below, all four stay 0.
        Dim numDecimals As Integer
        Dim increment As Double
        Dim min As Decimal
        Dim max As Decimal
        ' Raised before any control is changed, so it covers every control write in this method.
        ' It is lowered again only where loading ends normally: after loadValue_Old and just
        ' before the final Return.
        fg_load = True

        ' This first pass uses the compass state kept from a previous load, not from this reply.
        ' For non-HD51 models the compass field read near the end of the method can override it
        ' and store a new value in Variabili.fg_bussola.
        Select Case Variabili.fg_bussola
            Case -1
                ' -1 only disables the group. RadioButton32 and RadioButton33 keep whatever states
                ' they already had.
                GroupBox10.Enabled = False
            Case 0
                ' 0 selects RadioButton32 and clears RadioButton33. Both are set explicitly, so
                ' the result does not depend on their previous states.
                GroupBox10.Enabled = True
                RadioButton33.Checked = False
                RadioButton32.Checked = True
            Case 1
                ' 1 is the mirror case: RadioButton33 is selected and RadioButton32 is cleared.
                GroupBox10.Enabled = True
                RadioButton33.Checked = True
                RadioButton32.Checked = False
        End Select

        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            ' HD51 replies must have exactly 35 fields. Other models accept 29 or 31 fields, and
            ' 28 fields are loaded by loadValue_Old alone. Any other count returns False before any
            ' control is touched.
            If campiRx.Length <> 35 Then Return False
        Else
            ' Reading the nested tests in order: 29 falls through to the main load, 28 takes the
            ' old-instrument branch, 31 falls through, and any other count returns False.
            If campiRx.Length <> 29 Then
                If campiRx.Length <> 28 Then
                    If campiRx.Length <> 31 Then Return False
                Else
                    ' The old loader's result becomes this method's return value. fg_load is
                    ' cleared here because the remainder of this method, including the final
                    ' reset, is skipped on this path.
                    LoadValue = loadValue_Old(campiRx) '13.07.022 SUPPORTO VECCHI STRUMENTI
                    fg_load = False
                    Return LoadValue
                End If
            End If
        End If

        ' The first reply field is shown as-is and is not copied into campi. From here on,
        ' campi(n) holds reply field n + 1; for example, campiRx(13) is read below as campi(13 -
        ' 1) = campi(12), the RS485 data-order map.
        TextBox1.Text = campiRx(0)

        ' k carries the minimum wind speed after conversion into the unit shown on NumericUpDown5.
        Dim k As Decimal
        Dim result As Boolean
        ' Index is reused by every numeric field. Int32.TryParse overwrites it each time and sets
        ' it to 0 when parsing fails, so a value from one field never carries over to the next. A
        ' bad field is read as code 0.
        Dim Index As Integer
        Dim campi() As String
        ' HD51 replies are 35 fields, so ReDim campi(33) creates 34 elements, indexes 0 to 33,
        ' which cover the HD51-only tail read at indexes 28 to 32.
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            ReDim campi(33)
            For i = 0 To 33
                campi(i) = campiRx(i + 1)
            Next
        Else
            ' 31 fields become 30 elements (indexes 0 to 29), which carry the rain unit, rain
            ' calibration and compass flag at 27, 28 and 29. A 29-field reply becomes 28 elements
            ' (0 to 27), with only the compass flag at 27.
            If campiRx.Length = 31 Then
                ReDim campi(29)
                For i = 0 To 29
                    campi(i) = campiRx(i + 1)
                Next
            Else
                ReDim campi(27)
                For i = 0 To 27
                    campi(i) = campiRx(i + 1)
                Next
            End If
        End If
        '----------------------------------------
        ' SUPPORTO HD52.3D rel. 1.6
        '----------------------------------------
        If Not VerificoCampi(campi) Then Return False
        '--------------------------------------------------------------------------
        'TIPO CONNESSIONE SERIALE
        result = Int32.TryParse(campi(0), NumberStyles.Integer, Nothing, Index)
        ' A value of 0, including a field that failed to parse, selects RadioButton13. Any other
        ' number selects RadioButton14.
        If Index = 0 Then
            RadioButton13.Checked = True
            RadioButton14.Checked = False
        Else
            RadioButton13.Checked = False
            RadioButton14.Checked = True
        End If
        '--------------------------------------------------------------------------
        'VELOCITA' MINIMA
        result = Int32.TryParse(campi(1), NumberStyles.Integer, Nothing, Index)
        ' The raw integer is taken as centimetres per second; each unit below scales it and sets a
        ' range equivalent to 0 to 100 cm/s. For example, a raw 50 stays 50 in cm/s, becomes 0.5
        ' in m/s and 1.8 in km/h.
        k = Index
        Select Case Variabili.umW
            ' m/s: 0.01 per raw step with two decimals. A raw 35 shows as 0.35, and the maximum
            ' raw 100 gives exactly 1.
            Case "m/s"
                numDecimals = 2
                increment = 0.01
                min = 0
                max = 1
                k = k * 0.01
            Case "cm/s"
                ' cm/s keeps the raw integer unchanged, with no decimals and a step of 1, in the
                ' range 0 to 100.
                numDecimals = 0
                increment = 1
                min = 0
                max = 100
            Case "km/h"
                ' km/h: 100 cm/s equals 3.6 km/h, so each raw unit is 0.036. A raw 25 shows 0.900
                ' with three decimals.
                numDecimals = 3
                increment = 0.001
                min = 0
                max = 3.6D
                k = k * 0.036
            Case "knots"
                ' knots: each raw unit is 0.019438, so raw 50 gives 0.9719, which the control
                ' shows as 0.972 with three decimals; the top of the range is 1.9438.
                numDecimals = 3
                increment = 0.001
                min = 0
                max = 1.9438D
                k = k * 0.019438
            Case "mph"
                ' mph: each raw unit is 0.022369. Raw 100 reaches the maximum 2.2369, and raw 40
                ' shows 0.895.
                numDecimals = 3
                increment = 0.001
                min = 0
                max = 2.2369D
                k = k * 0.022369
        End Select

        ' The unit label follows the same Variabili.umW value that chose the scaling, so the label
        ' and the numeric range always match.
        Label78.Text = Variabili.umW
        With NumericUpDown5
            ' Minimum, Maximum, DecimalPlaces and Increment are all set before Value, so the new
            ' value is checked against the range for the current unit rather than the previous
            ' one.
            .SuspendLayout()
            .Minimum = min
            .Maximum = max
            .DecimalPlaces = numDecimals
            .Increment = increment
            Try
                ' NumericUpDown throws when the value is outside Minimum to Maximum; for example,
                ' a raw 150 in cm/s exceeds 100. It also throws for a negative raw value, since
                ' min is 0.
                .Value = k
            Catch ex As Exception
                ' Any value the control rejects is replaced by the top of the range. When no unit
                ' matched, max is 0, so the control shows 0.
                .Value = max
            End Try
            ' Pairs with the SuspendLayout above; layout resumes whether or not the assignment
            ' fell into the Catch.
            .ResumeLayout()
        End With

        '--------------------------------------------------------------------------
        'BAUD RATE SERIALE
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            result = Int32.TryParse(campi(2), NumberStyles.Integer, Nothing, Index)
            ' The parsed code is shown as plain text with no table lookup. A field that does not
            ' parse shows "0".
            ComboBox31.Text = Index.ToString
        Else
            result = Int32.TryParse(campi(2), NumberStyles.Integer, Nothing, Index)
            ' Non-HD51 models read and show the same field in the same way.
            ComboBox31.Text = Index.ToString
        End If
        '--------------------------------------------------------------------------
        'RS232  RS485
        'logica inversa
        result = Int32.TryParse(campi(3), NumberStyles.Integer, Nothing, Index)
        ' Only an exact value of 1 selects RadioButton16. Every other value, including a parse
        ' failure, selects RadioButton15.
        If Index = 1 Then
            RadioButton16.Checked = True
            RadioButton15.Checked = False
        Else
            RadioButton16.Checked = False
            RadioButton15.Checked = True
        End If
        '--------------------------------------------------------------------------
        'UM AIR SPEED
        result = Int32.TryParse(campi(4), NumberStyles.Integer, Nothing, Index)
        ' This field is a 1-based index into strUmAirSpeed: code 1 reads element 0. A code of 0,
        ' or a field that fails to parse, gives index -1, and the array throws an
        ' IndexOutOfRangeException that is not caught here, so it leaves LoadValue.
        ComboBox2.Text = Variabili.strUmAirSpeed(Index - 1)
        '--------------------------------------------------------------------------
        'UM TEMPERATURE
        result = Int32.TryParse(campi(5), NumberStyles.Integer, Nothing, Index)
        ' The temperature unit uses the same 1-based rule against strUmTemperature, with the same
        ' exception on code 0.
        ComboBox3.Text = Variabili.strUmTemperature(Index - 1)
        '--------------------------------------------------------------------------
        'UM PRESSURE
        result = Int32.TryParse(campi(6), NumberStyles.Integer, Nothing, Index)
        ' The pressure unit is also 1-based, against strUmPressure.
        ComboBox4.Text = Variabili.strUmPressure(Index - 1)
        '--------------------------------------------------------------------------
        ' ANALOG OUTPUT
        result = Int32.TryParse(campi(7), NumberStyles.Integer, Nothing, Index)

        ' Holds the label of the analog range that gets selected. It stays empty when the older
        ' firmware mapping is used or when the code matches a Case with no body.
        Dim analog_output As String = ""
        Dim firmware As String = ""

        ' GESTIONE ANALOGICA VECCHIA SENZA PRESSION TENSION
        firmware = Variabili.InfoStrumento.InstrFirmVer.Replace("V", "").Trim

        ' The firmware text has every "V" removed and is trimmed before this test. Text starting
        ' with "P" skips the numeric comparison and goes straight to the sub-model mapping further
        ' down.
        If Not firmware.StartsWith("P") Then
            ' Both versions are passed through Get_FirmVer before being compared. For example,
            ' "V01.18" becomes "01.18" and is compared with the value for "01.19"; if it is lower,
            ' the older single-group mapping below applies.
            If Get_FirmVer(firmware) < Get_FirmVer("01.19") Then
                ' The older mapping selects one of RadioButton1 to RadioButton6 for codes 0, 1, 2,
                ' 4, 5 and 6. Code 3 and any other value leave all six unchanged, and
                ' analog_output stays empty.
                Select Case Index
                    Case 0
                        RadioButton1.Checked = True
                    Case 1
                        RadioButton2.Checked = True
                    Case 2
                        RadioButton3.Checked = True
                    Case 4
                        RadioButton4.Checked = True
                    Case 5
                        RadioButton5.Checked = True
                    Case 6
                        RadioButton6.Checked = True
                End Select
            Else
                ' GESTIONE ANALOGICA NUOVA
                Select Case Variabili.InfoStrumento.InstrSubModel
                    ' The sub-model picks which radio group matches the hardware range. Sub-model
                    ' "0" is the current-output group: code 0 selects RadioButton11 and records
                    ' "4...20mA", and code 5 selects RadioButton10 with "20...0mA".
                    Case "0"
                        Select Case Index
                            Case 0
                                RadioButton11.Checked = True
                                analog_output = "4...20mA"
                            Case 1
                                RadioButton25.Checked = True
                                analog_output = "0...20mA"
                            Case 2
                            ' A Case with no body changes no control and leaves analog_output
                            ' empty. With "Case 4" directly below, code 4 selects RadioButton12
                            ' and records "20...4mA".
                            Case 4
                                RadioButton12.Checked = True
                                analog_output = "20...4mA"
                            Case 5
                                RadioButton10.Checked = True
                                analog_output = "20...0mA"
                            Case 6
                        End Select
                    ' Sub-model "1" is the 0 to 1 V group. Only the Case entries with a body
                    ' select a button: 0, 2, 4 and 6 choose RadioButton29, RadioButton31,
                    ' RadioButton30 and RadioButton28.
                    Case "1"
                        Select Case Index
                            Case 0
                                RadioButton29.Checked = True
                                analog_output = "0...1V"
                            Case 1
                            Case 2
                                RadioButton31.Checked = True
                                analog_output = "0.2...1V"
                            Case 4
                                RadioButton30.Checked = True
                                analog_output = "1...0V"
                            Case 5
                            Case 6
                                RadioButton28.Checked = True
                                analog_output = "1...0.2V"
                        End Select
                    ' Sub-model "2" is the 0 to 5 V group, with the same code layout. For example,
                    ' code 4 selects RadioButton36 and stores "5...0V".
                    Case "2"
                        Select Case Index
                            Case 0
                                RadioButton35.Checked = True
                                analog_output = "0...5V"
                            Case 1
                            Case 2
                                RadioButton37.Checked = True
                                analog_output = "1...5V"
                            Case 4
                                RadioButton36.Checked = True
                                analog_output = "5...0V"
                            Case 5
                            Case 6
                                RadioButton34.Checked = True
                                analog_output = "5...1V"
                        End Select
                    ' Sub-model "3" is the 0 to 10 V group. Code 2 selects RadioButton27 and
                    ' records "2...10V"; code 6 selects RadioButton8 with "10...2V".
                    Case "3"
                        Select Case Index
                            Case 0
                                RadioButton9.Checked = True
                                analog_output = "0...10V"
                            Case 1
                            Case 2
                                RadioButton27.Checked = True
                                analog_output = "2...10V"
                            Case 4
                                RadioButton26.Checked = True
                                analog_output = "10...0V"
                            Case 5
                            Case 6
                                RadioButton8.Checked = True
                                analog_output = "10...2V"
                        End Select
                End Select
            End If
        Else
            ' nuova gestione firmware 01.19 e superiori
            Select Case Variabili.InfoStrumento.InstrSubModel
                ' Firmware marked with "P" uses the same sub-model tables as the numeric
                ' 01.19-or-later branch: the same buttons and the same labels.
                Case "0"
                    Select Case Index
                        Case 0
                            RadioButton11.Checked = True
                            analog_output = "4...20mA"
                        Case 1
                            RadioButton25.Checked = True
                            analog_output = "0...20mA"
                        Case 2
                        Case 4
                            RadioButton12.Checked = True
                            analog_output = "20...4mA"
                        Case 5
                            RadioButton10.Checked = True
                            analog_output = "20...0mA"
                        Case 6
                    End Select
                ' Same voltage mapping as the numeric branch for sub-model "1"; the codes with no
                ' body leave the group unchanged.
                Case "1"
                    Select Case Index
                        Case 0
                            RadioButton29.Checked = True
                            analog_output = "0...1V"
                        Case 1
                        Case 2
                            RadioButton31.Checked = True
                            analog_output = "0.2...1V"
                        Case 4
                            RadioButton30.Checked = True
                            analog_output = "1...0V"
                        Case 5
                        Case 6
                            RadioButton28.Checked = True
                            analog_output = "1...0.2V"
                    End Select
                ' Sub-model "2" in the "P" branch matches the numeric branch case for case.
                Case "2"
                    Select Case Index
                        Case 0
                            RadioButton35.Checked = True
                            analog_output = "0...5V"
                        Case 1
                        Case 2
                            RadioButton37.Checked = True
                            analog_output = "1...5V"
                        Case 4
                            RadioButton36.Checked = True
                            analog_output = "5...0V"
                        Case 5
                        Case 6
                            RadioButton34.Checked = True
                            analog_output = "5...1V"
                    End Select
                ' Sub-model "3" in the "P" branch likewise mirrors the numeric branch. A sub-model
                ' other than "0" to "3" selects nothing and leaves analog_output empty.
                Case "3"
                    Select Case Index
                        Case 0
                            RadioButton9.Checked = True
                            analog_output = "0...10V"
                        Case 1
                        Case 2
                            RadioButton27.Checked = True
                            analog_output = "2...10V"
                        Case 4
                            RadioButton26.Checked = True
                            analog_output = "10...0V"
                        Case 5
                        Case 6
                            RadioButton8.Checked = True
                            analog_output = "10...2V"
                    End Select
            End Select
        End If

        ' Publishes the selected range text, possibly empty, through the shared Variabili module,
        ' where code outside this form can read it.
        Variabili.subtype_analog_output = analog_output
        campi(8) = campi(7)
        '--------------------------------------------------------------------------
        ' FILTRO
        result = Int32.TryParse(campi(9), NumberStyles.Integer, Nothing, Index)

        ' Filter codes 0 to 5 select RadioButton17 to RadioButton22 in order; a field that fails
        ' to parse reads as 0 and selects RadioButton17. Any other code leaves the filter buttons
        ' as they were.
        Select Case Index
            Case 0
                RadioButton17.Checked = True
            Case 1
                RadioButton18.Checked = True
            Case 2
                RadioButton19.Checked = True
            Case 3
                RadioButton20.Checked = True
            Case 4
                RadioButton21.Checked = True
            Case 5
                RadioButton22.Checked = True
        End Select
        '--------------------------------------------------------------------------
        ' PRESSURE
        ComboBox6.Text = campi(10)
        '--------------------------------------------------------------------------
        'BAUD RATE RS485
        result = Int32.TryParse(campi(11), NumberStyles.Integer, Nothing, Index)
        ' RS485 baud codes start at 3: code 3 reads baud_RS485(0) and code 7 reads baud_RS485(4),
        ' so code 5 shows baud_RS485(2). Codes outside 3 to 7 leave ComboBox7's text unchanged.
        Select Case Index
            Case 3
                ComboBox7.Text = Variabili.baud_RS485(0)
            Case 4
                ComboBox7.Text = Variabili.baud_RS485(1)
            Case 5
                ComboBox7.Text = Variabili.baud_RS485(2)
            Case 6
                ComboBox7.Text = Variabili.baud_RS485(3)
            Case 7
                ComboBox7.Text = Variabili.baud_RS485(4)
        End Select
        '--------------------------------------------------------------------------
        'RS485 DATA ORDER --------------------------------------------------------

        Dim bitMap As String = campi(12)
        ' Each character of the data-order field names one item in the RS485 output frame.
        ' Character positions 0 to 10 fill ComboBox8 to ComboBox18 in order.
        Dim aBitMap() As Char = bitMap.ToCharArray
        Dim bitMap_RS485 As String = campi(12)
        Dim lung As Integer
        ' Shorter maps are padded with "X" to exactly 11 characters, so indexes 0 to 10 always
        ' exist below. For example, a 7-character map "0123CEX" gets four more "X" from the loop
        ' j2 = 7 to 10, and an empty field becomes eleven "X". Longer maps are used unchanged and
        ' anything after position 10 is ignored.
        If aBitMap.Length < 11 Then
            lung = aBitMap.Length
            For j2 = lung To 10
                bitMap_RS485 = bitMap_RS485 & "X"
            Next
        End If
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            ' The padded string, not the raw field, is split here. This is what makes reading
            ' position 10 valid for short maps.
            Dim aBitMap_RS485() As Char = bitMap_RS485.ToCharArray
            Select Case aBitMap_RS485(0)
                ' "X", whether sent by the instrument or added as padding, shows "---". A
                ' character that matches no Case leaves the combo with its previous text.
                Case "X"
                    ComboBox8.Text = "---"
                Case "0"
                    ComboBox8.Text = StringaTesto(1511)             'Speed
                Case "1"
                    ComboBox8.Text = StringaTesto(1512)             'Direction
                Case "2"
                    ComboBox8.Text = StringaTesto(1513)             'Temperature
                Case "3"
                    ComboBox8.Text = StringaTesto(1514)             'Pressure
                ' On HD51 the character "5" is accepted and "6" is not; the non-HD51 table below
                ' swaps them.
                Case "5"
                    ComboBox8.Text = StringaTesto(1515)             'Tension
                Case "7"
                    ComboBox8.Text = StringaTesto(1516)             'Rain
                Case "8"
                    ComboBox8.Text = StringaTesto(1517)             'Wind Index
                Case "T"
                    ComboBox8.Text = StringaTesto(1518)             'CheckSum GILL
                Case "C"
                    ComboBox8.Text = StringaTesto(1519)             'CheckSum
                Case "E"
                    ComboBox8.Text = StringaTesto(1520)             'End
                Case "S"
                    ' Both "S" and "G" are recognised at every one of the 11 HD51 positions, each
                    ' with its own StringaTesto text.
                    ComboBox8.Text = StringaTesto(1657)
                Case "G"
                    ComboBox8.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(1)
                ' Same character table as position 0, applied to ComboBox9.
                Case "X"
                    ComboBox9.Text = "---"
                Case "0"
                    ComboBox9.Text = StringaTesto(1511)             'Speed
                Case "1"
                    ComboBox9.Text = StringaTesto(1512)            'Direction
                Case "2"
                    ComboBox9.Text = StringaTesto(1513)            'Temperature
                Case "3"
                    ComboBox9.Text = StringaTesto(1514)            'Pressure
                Case "5"
                    ComboBox9.Text = StringaTesto(1515)            'Tension
                Case "7"
                    ComboBox9.Text = StringaTesto(1516)            'Rain
                Case "8"
                    ComboBox9.Text = StringaTesto(1517)            'Wind Index
                Case "T"
                    ComboBox9.Text = StringaTesto(1518)            'CheckSum GILL
                Case "C"
                    ComboBox9.Text = StringaTesto(1519)            'CheckSum
                Case "E"
                    ComboBox9.Text = StringaTesto(1520)            'End
                Case "S"
                    ComboBox9.Text = StringaTesto(1657)
                Case "G"
                    ComboBox9.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(2)
                Case "X"
                    ComboBox10.Text = "---"
                Case "0"
                    ComboBox10.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox10.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox10.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox10.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox10.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox10.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox10.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox10.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox10.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox10.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox10.Text = StringaTesto(1657)
                Case "G"
                    ComboBox10.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(3)
                Case "X"
                    ComboBox11.Text = "---"
                Case "0"
                    ComboBox11.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox11.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox11.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox11.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox11.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox11.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox11.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox11.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox11.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox11.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox11.Text = StringaTesto(1657)
                Case "G"
                    ComboBox11.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(4)
                Case "X"
                    ComboBox12.Text = "---"
                Case "0"
                    ComboBox12.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox12.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox12.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox12.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox12.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox12.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox12.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox12.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox12.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox12.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox12.Text = StringaTesto(1657)
                Case "G"
                    ComboBox12.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(5)
                ' Each position uses an identical Case list, so adding a new frame item to the
                ' HD51 map means changing all eleven blocks.
                Case "X"
                    ComboBox13.Text = "---"
                Case "0"
                    ComboBox13.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox13.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox13.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox13.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox13.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox13.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox13.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox13.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox13.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox13.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox13.Text = StringaTesto(1657)
                Case "G"
                    ComboBox13.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(6)
                Case "X"
                    ComboBox14.Text = "---"
                Case "0"
                    ComboBox14.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox14.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox14.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox14.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox14.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox14.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox14.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox14.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox14.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox14.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox14.Text = StringaTesto(1657)
                Case "G"
                    ComboBox14.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(7)
                Case "X"
                    ComboBox15.Text = "---"
                Case "0"
                    ComboBox15.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox15.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox15.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox15.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox15.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox15.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox15.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox15.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox15.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox15.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox15.Text = StringaTesto(1657)
                Case "G"
                    ComboBox15.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(8)
                Case "X"
                    ComboBox16.Text = "---"
                Case "0"
                    ComboBox16.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox16.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox16.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox16.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox16.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox16.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox16.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox16.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox16.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox16.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox16.Text = StringaTesto(1657)
                Case "G"
                    ComboBox16.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(9)
                Case "X"
                    ComboBox17.Text = "---"
                Case "0"
                    ComboBox17.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox17.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox17.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox17.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox17.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox17.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox17.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox17.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox17.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox17.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox17.Text = StringaTesto(1657)
                Case "G"
                    ComboBox17.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(10)
                ' The last position, index 10, is always present because of the padding above, and
                ' it fills ComboBox18.
                Case "X"
                    ComboBox18.Text = "---"
                Case "0"
                    ComboBox18.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox18.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox18.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox18.Text = StringaTesto(1514)   'Pressure
                Case "5"
                    ComboBox18.Text = StringaTesto(1515)   'Tension
                Case "7"
                    ComboBox18.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox18.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox18.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox18.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox18.Text = StringaTesto(1520)   'End
                Case "S"
                    ComboBox18.Text = StringaTesto(1657)
                Case "G"
                    ComboBox18.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
        Else
            ' Non-HD51 instruments use the same 11-position layout with a different character set.
            Dim aBitMap_RS485() As Char = bitMap_RS485.ToCharArray
            Select Case aBitMap_RS485(0)
                Case "X"
                    ComboBox8.Text = "---"
                Case "0"
                    ComboBox8.Text = StringaTesto(1511)             'Speed
                Case "1"
                    ComboBox8.Text = StringaTesto(1512)             'Direction
                Case "2"
                    ComboBox8.Text = StringaTesto(1513)             'Temperature
                Case "3"
                    ComboBox8.Text = StringaTesto(1514)             'Pressure
                ' "6" is accepted here and shown with StringaTesto(1659); "5" has no Case on this
                ' branch, so a "5" leaves the combo's text unchanged.
                Case "6"
                    ComboBox8.Text = StringaTesto(1659)             'Attitude
                Case "7"
                    ComboBox8.Text = StringaTesto(1516)             'Rain
                Case "8"
                    ComboBox8.Text = StringaTesto(1517)             'Wind Index
                Case "T"
                    ComboBox8.Text = StringaTesto(1518)             'CheckSum GILL
                Case "C"
                    ComboBox8.Text = StringaTesto(1519)             'CheckSum
                Case "E"
                    ComboBox8.Text = StringaTesto(1520)             'End
                ' On this branch, "S" and "G" have Case entries only for position 0. At positions
                ' 1 to 10 they fall through and leave the combo's earlier text.
                Case "S"
                    ComboBox8.Text = StringaTesto(1657)
                Case "G"
                    ComboBox8.Text = StringaTesto(1658)
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(1)
                ' Positions 1 to 10 here accept X, 0 to 3, 6, 7, 8, T, C and E.
                Case "X"
                    ComboBox9.Text = "---"
                Case "0"
                    ComboBox9.Text = StringaTesto(1511)             'Speed
                Case "1"
                    ComboBox9.Text = StringaTesto(1512)            'Direction
                Case "2"
                    ComboBox9.Text = StringaTesto(1513)            'Temperature
                Case "3"
                    ComboBox9.Text = StringaTesto(1514)            'Pressure
                Case "6"
                    ComboBox9.Text = StringaTesto(1659)             'Attitude
                Case "7"
                    ComboBox9.Text = StringaTesto(1516)            'Rain
                Case "8"
                    ComboBox9.Text = StringaTesto(1517)            'Wind Index
                Case "T"
                    ComboBox9.Text = StringaTesto(1518)            'CheckSum GILL
                Case "C"
                    ComboBox9.Text = StringaTesto(1519)            'CheckSum
                Case "E"
                    ComboBox9.Text = StringaTesto(1520)            'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(2)
                Case "X"
                    ComboBox10.Text = "---"
                Case "0"
                    ComboBox10.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox10.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox10.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox10.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox10.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox10.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox10.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox10.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox10.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox10.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(3)
                Case "X"
                    ComboBox11.Text = "---"
                Case "0"
                    ComboBox11.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox11.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox11.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox11.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox11.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox11.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox11.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox11.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox11.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox11.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(4)
                Case "X"
                    ComboBox12.Text = "---"
                Case "0"
                    ComboBox12.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox12.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox12.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox12.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox12.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox12.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox12.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox12.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox12.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox12.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(5)
                Case "X"
                    ComboBox13.Text = "---"
                Case "0"
                    ComboBox13.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox13.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox13.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox13.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox13.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox13.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox13.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox13.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox13.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox13.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(6)
                Case "X"
                    ComboBox14.Text = "---"
                Case "0"
                    ComboBox14.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox14.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox14.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox14.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox14.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox14.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox14.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox14.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox14.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox14.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(7)
                Case "X"
                    ComboBox15.Text = "---"
                Case "0"
                    ComboBox15.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox15.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox15.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox15.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox15.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox15.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox15.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox15.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox15.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox15.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(8)
                Case "X"
                    ComboBox16.Text = "---"
                Case "0"
                    ComboBox16.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox16.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox16.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox16.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox16.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox16.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox16.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox16.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox16.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox16.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(9)
                Case "X"
                    ComboBox17.Text = "---"
                Case "0"
                    ComboBox17.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox17.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox17.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox17.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox17.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox17.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox17.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox17.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox17.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox17.Text = StringaTesto(1520)   'End
            End Select
            '------------------------------------------------------------------------------------
            Select Case aBitMap_RS485(10)
                ' The final non-HD51 position follows the same reduced set as positions 1 to 9.
                Case "X"
                    ComboBox18.Text = "---"
                Case "0"
                    ComboBox18.Text = StringaTesto(1511)    'Speed
                Case "1"
                    ComboBox18.Text = StringaTesto(1512)   'Direction
                Case "2"
                    ComboBox18.Text = StringaTesto(1513)   'Temperature
                Case "3"
                    ComboBox18.Text = StringaTesto(1514)   'Pressure
                Case "6"
                    ComboBox18.Text = StringaTesto(1659)    'Attitude
                Case "7"
                    ComboBox18.Text = StringaTesto(1516)   'Rain
                Case "8"
                    ComboBox18.Text = StringaTesto(1517)   'Wind Index
                Case "T"
                    ComboBox18.Text = StringaTesto(1518)   'CheckSum GILL
                Case "C"
                    ComboBox18.Text = StringaTesto(1519)   'CheckSum
                Case "E"
                    ComboBox18.Text = StringaTesto(1520)   'End
            End Select
        End If
        '--------------------------------------------------------------------------
        'NUM CHAR + STX 
        result = Int32.TryParse(campi(13), NumberStyles.Integer, Nothing, Index)
        ' The check is made against NumericUpDown7 alone, so NumericUpDown10 is written only when
        ' NumericUpDown7 changes too. A code outside either control's Minimum to Maximum makes
        ' NumericUpDown throw an exception that is not caught here.
        If NumericUpDown7.Value <> Index Then
            NumericUpDown7.Value = Index
            NumericUpDown10.Value = Index
        End If
        '--------------------------------------------------------------------------
        'VELOCITA' NMEA
        result = Int32.TryParse(campi(14), NumberStyles.Integer, Nothing, Index)
        ' The NMEA speed field is 1-based: code 3 reads baud_NMEA(2), and code 0 or a parse
        ' failure indexes -1 and throws.
        ComboBox20.Text = Variabili.baud_NMEA(Index - 1)

        '--------------------------------------------------------------------------
        'VELOCITA' INTERFACCIA NMEA    
        result = Int32.TryParse(campi(15), NumberStyles.Integer, Nothing, Index)
        ' Unlike the speed field, the NMEA interface and parity fields are 0-based: code 0 reads
        ' element 0 directly.
        ComboBox19.Text = Variabili.interfaccia_NMEA(Index)
        '--------------------------------------------------------------------------
        'PARITA NMEA
        result = Int32.TryParse(campi(16), NumberStyles.Integer, Nothing, Index)
        ' The parity code indexes parita_NMEA from 0, with no Try around it.
        ComboBox21.Text = Variabili.parita_NMEA(Index)
        '--------------------------------------------------------------------------
        'STOP BIT
        result = Int32.TryParse(campi(17), NumberStyles.Integer, Nothing, Index)
        ' Stop bits are written only when they differ from the value already shown. The control's
        ' own Minimum and Maximum still apply, and it throws if the code is outside them.
        If NumericUpDown8.Value <> Index Then NumericUpDown8.Value = Index
        '--------------------------------------------------------------------------
        'DATA BITS
        result = Int32.TryParse(campi(18), NumberStyles.Integer, Nothing, Index)
        ' Data bits follow the same compare-then-write pattern with NumericUpDown9.
        If NumericUpDown9.Value <> Index Then NumericUpDown9.Value = Index
        '--------------------------------------------------------------------------
        'VELOCITA' MODBUS
        result = Int32.TryParse(campi(19), NumberStyles.Integer, Nothing, Index)
        ' Modbus baud codes 3 to 7 map to baud_MODBUS(0) to baud_MODBUS(4); other codes leave
        ' ComboBox22 unchanged. Any exception from the lookup, for example a table with fewer than
        ' five entries, falls back to element 0.
        Try
            Select Case Index
                Case 3
                    ComboBox22.Text = Variabili.baud_MODBUS(0)
                Case 4
                    ComboBox22.Text = Variabili.baud_MODBUS(1)
                Case 5
                    ComboBox22.Text = Variabili.baud_MODBUS(2)
                Case 6
                    ComboBox22.Text = Variabili.baud_MODBUS(3)
                Case 7
                    ComboBox22.Text = Variabili.baud_MODBUS(4)
            End Select
        Catch ex As Exception
            ComboBox22.Text = Variabili.baud_MODBUS(0)
        End Try

        '--------------------------------------------------------------------------
        'INTERFACCIA MODBUS    
        result = Int32.TryParse(campi(20), NumberStyles.Integer, Nothing, Index)
        ' The interface, parity and wait tables below are all read 0-based and are not wrapped in
        ' Try, so an out-of-range code leaves the method with an exception.
        ComboBox23.Text = Variabili.interfaccia_MODBUS(Index)
        '--------------------------------------------------------------------------
        'PARITA MODBUS
        result = Int32.TryParse(campi(21), NumberStyles.Integer, Nothing, Index)
        ComboBox24.Text = Variabili.parita_MODBUS(Index)
        '--------------------------------------------------------------------------
        'COMMAND GO
        result = Int32.TryParse(campi(22), NumberStyles.Integer, Nothing, Index)
        ' The wait time for the Modbus command is taken from attesa_MODBUS at the parsed position.
        ComboBox25.Text = Variabili.attesa_MODBUS(Index)
        '--------------------------------------------------------------------------
        'INDIRIZZO MODBUS
        ComboBox26.Text = campi(23).Trim
        '--------------------------------------------------------------------------
        'BAUD NMEA
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            ' HD51 puts an NMEA baud code in this field, read 1-based into ComboBox30, while other
            ' models put an RS232 baud code here.
            result = Int32.TryParse(campi(24), NumberStyles.Integer, Nothing, Index)
            ComboBox30.Text = Variabili.baud_NMEA(Index - 1)
        Else
            result = Int32.TryParse(campi(24), NumberStyles.Integer, Nothing, Index)
            ' RS232 codes 3 to 6 map to baud_RS232(0) to baud_RS232(3); for example, code 4 shows
            ' baud_RS232(1). Other codes leave ComboBox27 unchanged.
            Select Case Index
                Case 3
                    ComboBox27.Text = Variabili.baud_RS232(0)
                Case 4
                    ComboBox27.Text = Variabili.baud_RS232(1)
                Case 5
                    ComboBox27.Text = Variabili.baud_RS232(2)
                Case 6
                    ComboBox27.Text = Variabili.baud_RS232(3)
            End Select
        End If
        '--------------------------------------------------------------------------
        'MODALITA' NMEA
        Select Case campi(25)
            ' The mode is compared as raw text without Trim. Only "0", "1" or "2" select one of
            ' the three buttons; any other text, including padded values, leaves all three as they
            ' were.
            Case "0"
                RadioButton23.Checked = True
                RadioButton24.Checked = False
                RadioButton7.Checked = False
            Case "1"
                RadioButton23.Checked = False
                RadioButton24.Checked = True
                RadioButton7.Checked = False
            Case "2"
                RadioButton23.Checked = False
                RadioButton24.Checked = False
                RadioButton7.Checked = True
        End Select
        '--------------------------------------------------------------------------
        ' ANALOG OUTPUT1
        Try
            ' CInt throws on text that is not numeric, and SelectedIndex throws when the index is
            ' outside the item list. The empty Catch leaves the current selection in both cases.
            ComboBox28.SelectedIndex = CInt(campi(26).Trim)
        Catch ex As Exception

        End Try

        Try
            ' This value comes from Variabili.tipoConnConfigurazione, not from the reply. It picks
            ' the item at that position in ComboBox1's own list, and an index with no item is
            ' ignored by the empty Catch.
            ComboBox1.Text = ComboBox1.Items(Variabili.tipoConnConfigurazione).ToString()

        Catch ex As Exception
        End Try


        ' The rain and compass fields exist only on non-HD51 layouts. HD51 uses indexes 27 onward
        ' for its serial settings instead.
        If Not Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            '--------------------------------------------------------------------------
            'PARAMETRI PLUVIO
            Dim field_bussola As String = ""

            ' Length > 28 identifies the 30-element array built from a 31-field reply. A 29-field
            ' reply gives 28 elements and goes to the Else branch, where the compass flag sits at
            ' index 27.
            If campi.Length > 28 Then
                result = Int32.TryParse(campi(27), NumberStyles.Integer, Nothing, Index)
                If result Then
                    ' The rain unit is 1-based like the other unit tables. This field's parse
                    ' result is checked, so a non-numeric field leaves ComboBox32 unchanged
                    ' instead of indexing -1.
                    ComboBox32.Text = Variabili.strUmTotalRainFall(Index - 1)
                End If

                result = Int32.TryParse(campi(28), NumberStyles.Integer, Nothing, Index)
                If result Then
                    ' The calibration arrives in thousandths: 200 becomes 0.2 and 1250 becomes
                    ' 1.25. The assigned value must fall within NumericUpDown11's range, or the
                    ' control throws.
                    NumericUpDown11.Value = Index / 1000
                End If

                field_bussola = campi(29).Trim
                ' Letters and digits are both accepted: "N" or "0" selects RadioButton32, "Y" or
                ' "1" selects RadioButton33. The chosen state is stored in Variabili.fg_bussola,
                ' which the Select Case at the top of LoadValue reads on the next call.
                Select Case field_bussola
                    Case "N", "0"
                        GroupBox10.Enabled = True
                        RadioButton33.Checked = False
                        RadioButton32.Checked = True
                        Variabili.fg_bussola = 0
                    Case "Y", "1"
                        GroupBox10.Enabled = True
                        RadioButton33.Checked = True
                        RadioButton32.Checked = False
                        Variabili.fg_bussola = 1
                    Case Else
                        ' Any other value, including an empty field, disables the compass group
                        ' and stores -1.
                        GroupBox10.Enabled = False
                        Variabili.fg_bussola = -1
                End Select
            Else
                '--------------------------------------------------------------------------
                ' SCRITTURA imu
                field_bussola = campi(27).Trim
                ' Same mapping as the 31-field case, read one position earlier because this layout
                ' has no rain fields before it.
                Select Case field_bussola
                    Case "N", "0"
                        GroupBox10.Enabled = True
                        RadioButton33.Checked = False
                        RadioButton32.Checked = True
                        Variabili.fg_bussola = 0
                    Case "Y", "1"
                        GroupBox10.Enabled = True
                        RadioButton33.Checked = True
                        RadioButton32.Checked = False
                        Variabili.fg_bussola = 1
                    Case Else
                        GroupBox10.Enabled = False
                        Variabili.fg_bussola = -1
                End Select
            End If
        End If
        '==============================================================================
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            '===============================================================================
            'CTS  REQUEST
            campi(28) = campi(28).Trim
            ' After trimming, only "1" selects RadioButton39. Every other value selects
            ' RadioButton38.
            If campi(28) = "1" Then
                RadioButton39.Checked = True
                RadioButton38.Checked = False
            Else
                RadioButton39.Checked = False
                RadioButton38.Checked = True
            End If
            '==============================================================================
            'BAUD RATE
            campi(29) = campi(29).Trim
            ' Convert.ToDecimal parses the trimmed text with the current culture and throws
            ' FormatException on non-numeric text. Neither that nor a value outside
            ' NumericUpDown3's range is caught here.
            NumericUpDown3.Value = Convert.ToDecimal(campi(29))
            '==============================================================================
            'RATE
            campi(30) = campi(30).Trim
            ' The rate field has the same parsing rules and the same uncaught exceptions, applied
            ' to NumericUpDown4.
            NumericUpDown4.Value = Convert.ToDecimal(campi(30))
            '==============================================================================
            'INTERFACCIA
            campi(31) = campi(31).Trim
            ' CInt converts the trimmed interface code, which then indexes
            ' interfaccia_Configurazione from 0; a bad code throws out of the method.
            ComboBox5.Text = Variabili.interfaccia_Configurazione(CInt(campi(31)))
            '==============================================================================
            'PARITA
            campi(32) = campi(32).Trim
            Try
                ' HD51 parity reuses the parita_NMEA table. Unlike the interface field just above,
                ' a bad code is swallowed and ComboBox29 keeps its text.
                ComboBox29.Text = Variabili.parita_NMEA(CInt(campi(32)))
            Catch ex As Exception
            End Try

        End If

        ' Cleared only when loading reaches this point. A Return False or an exception earlier in
        ' the method leaves it set.
        fg_load = False

        ' result holds the last TryParse that ran. For HD51 and 29-field replies that is the baud
        ' field at campi(24); for 31-field replies it is the rain calibration at campi(28). So if
        ' campi(28) is "abc", the method returns False even though every control was filled.
        Return result
    End Function

End Class
