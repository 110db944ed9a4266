' Fills the setup form's controls from one received frame of instrument settings that has already
' been split into string fields. loadValue_Old first sets the GroupBox10 radio pair from
' fg_bussola and checks that exactly 28 fields arrived. It then shows field 0 in TextBox1 and
' copies fields 1 to 27 into a 27-element array, which VerificoCampi_Old must accept before
' anything else is decoded. Each later field is parsed as an integer and mapped onto radio
' buttons, combo text or numeric controls, often through lookup tables such as baud_RS485,
' baud_MODBUS and StringaTesto. The decoding reads Variabili.umW and the InfoStrumento firmware,
' model and submodel, and it writes the analog output label into subtype_analog_output.
Imports System.IO.Ports
Imports System.Security.Cryptography
Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form

#Region "Ricezione Info e Stato"


    ''' <summary>
    ''' Returns False when the field count is not 28 or VerificoCampi_Old rejects the fields.
    ''' Otherwise it returns the outcome of the last integer parse, the one on field 24 that feeds
    ''' baud_RS232, so a failed parse of an earlier field does not change the result.
    ''' </summary>
    Public Function loadValue_Old(ByVal campiRx() As String) As Boolean
        ' This runs before the length check, so GroupBox10 and its two radio buttons are updated
        ' even when the frame is rejected afterwards. -1 disables the group, and 0 and 1 enable it
        ' and pick RadioButton32 or RadioButton33. Any other value leaves the group as it was.
        Select Case fg_bussola
            Case -1
                GroupBox10.Enabled = False
            Case 0
                GroupBox10.Enabled = True
                RadioButton33.Checked = False
                RadioButton32.Checked = True
            Case 1
                GroupBox10.Enabled = True
                RadioButton33.Checked = True
                RadioButton32.Checked = False
        End Select

        ' Index 0 is the value shown in TextBox1, and indexes 1 to 27 are the 27 settings decoded
        ' below. Any other count stops here with False, and no further control is touched.
        If campiRx.Length <> 28 Then Return False

        Dim i As Integer
        Dim bitMap_RS485 As String

        'pannello Info strumento
        TextBox1.Text = campiRx(0)

        ' The upper bound of 26 gives 27 elements. campi_letti(k) is campiRx(k + 1), so every
        ' index used below is offset by one from the received frame.
        Dim campi_letti(26) As String

        For i = 0 To 26
            campi_letti(i) = campiRx(i + 1)
        Next

        ' Validation runs on the shifted copy after TextBox1 and GroupBox10 have already been set.
        ' A rejection leaves those two changes in place and returns False.
        If VerificoCampi_Old(campi_letti) = False Then
            Return False
        End If

        ' tmp_valI is reused by every parse. Integer.TryParse sets it to 0 when the text is not a
        ' valid integer, so a bad field is decoded as code 0 rather than keeping the previous
        ' field's number.
        Dim test As Boolean
        Dim tmp_valI As Integer
        Dim tmp_valD As Decimal

        'verifico imhh

        test = Integer.TryParse(campi_letti(0), Globalization.NumberStyles.Integer, Nothing, tmp_valI)

        ' 0 selects RadioButton13, and any other number, including a negative one, selects
        ' RadioButton14. A field that fails to parse also lands on RadioButton13.
        If tmp_valI = 0 Then
            RadioButton13.Checked = True
            RadioButton14.Checked = False
        Else
            RadioButton13.Checked = False
            RadioButton14.Checked = True
        End If

        'verifico jdd.d


        test = Integer.TryParse(campi_letti(1), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' The raw integer is taken as a speed in cm/s and is scaled below into the unit named by
        ' Variabili.umW. For example, raw 50 is displayed as 0.50 m/s, 50 cm/s, 1.800 km/h, 0.972
        ' knots or 1.118 mph.
        tmp_valD = tmp_valI


        'rischio di avere un errore standard che dopo la conversione non sta piu nei valori
        Dim nUMW_DecimalPlaces As Integer
        Dim nUMW_INC As Double
        Dim nUMW_MIN As Decimal
        Dim nUMW_MAX As Decimal


        ' The string must match one of the five units exactly. Any other value leaves the minimum,
        ' maximum, decimal places and increment at their default of 0, so the range collapses to 0
        ' and the displayed value always ends up 0.
        Select Case Variabili.umW
            Case "m/s"
                nUMW_DecimalPlaces = 2
                nUMW_INC = 0.01
                nUMW_MIN = 0
                nUMW_MAX = 1
                ' Raw 100 scales to 1.00, which is exactly the maximum. Raw 101 gives 1.01, which
                ' is above it, so the catch below shows 1.
                tmp_valD = tmp_valD * 0.01

            ' cm/s is the raw unit, so no scaling is applied and the range of 0 to 100 matches the
            ' raw count directly.
            Case "cm/s"
                nUMW_DecimalPlaces = 0
                nUMW_INC = 1
                nUMW_MIN = 0
                nUMW_MAX = 100

            Case "km/h"
                nUMW_DecimalPlaces = 3
                nUMW_INC = 0.001
                nUMW_MIN = 0
                ' Each maximum is 100 cm/s in that unit, as 1 m/s and 100 cm/s above: 3.6 km/h,
                ' 1.9438 knots, 2.2369 mph.
                nUMW_MAX = 3.6
                ' 0.036 is km/h per cm/s. Raw 25 gives 0.9, displayed with three decimals as
                ' 0.900.
                tmp_valD = tmp_valD * 0.036

            Case "knots"
                nUMW_DecimalPlaces = 3
                nUMW_INC = 0.001
                nUMW_MIN = 0
                nUMW_MAX = 1.9438
                ' 0.019438 is knots per cm/s. Raw 100 gives 1.9438, which equals the maximum and
                ' is accepted, and it is displayed as 1.944 because only three decimals are shown.
                tmp_valD = tmp_valD * 0.019438

            Case "mph"
                nUMW_DecimalPlaces = 3
                nUMW_INC = 0.001
                nUMW_MIN = 0
                nUMW_MAX = 2.2369
                ' 0.022369 is mph per cm/s. Raw 10 gives 0.22369, displayed as 0.224.
                tmp_valD = tmp_valD * 0.022369

        End Select

        ' Label78 shows the unit string exactly as stored in Variabili.umW, even when it matched
        ' none of the cases above.
        Label78.Text = Variabili.umW
        With NumericUpDown5
            ' SuspendLayout and ResumeLayout bracket the range, format and value changes, so the
            ' control lays itself out once after all of them.
            .SuspendLayout()
            .Minimum = nUMW_MIN
            .Maximum = nUMW_MAX
            .DecimalPlaces = nUMW_DecimalPlaces
            ' The step is held as a Double and converted here with New Decimal, so 0.01 and 0.001
            ' reach the control as decimal increments.
            .Increment = New Decimal(nUMW_INC)

            Try
                ' NumericUpDown throws when Value is outside Minimum to Maximum. The catch sets
                ' the maximum in both directions, so a value below the minimum also ends up at the
                ' maximum. For example, km/h raw 150 gives 5.4, which is above 3.6, so 3.6 is
                ' shown.
                .Value = tmp_valD
            Catch ex As Exception
                .Value = nUMW_MAX
            End Try
            .ResumeLayout()
        End With

        'verifico sjj.d

        test = Integer.TryParse(campi_letti(2), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' The parsed integer is written back as text, so the combo shows the number without
        ' leading zeros or spaces, for example 7 for "007". A field that fails to parse shows 0.
        ComboBox31.Text = tmp_valI.ToString()

        'verifico lnn.n

        test = Integer.TryParse(campi_letti(3), Globalization.NumberStyles.Integer, Nothing, tmp_valI)

        ' Only the value 1 selects RadioButton16. Every other number, including a failed parse,
        ' selects RadioButton15.
        If tmp_valI = 1 Then
            RadioButton16.Checked = True
            RadioButton15.Checked = False
        Else
            RadioButton16.Checked = False
            RadioButton15.Checked = True
        End If

        'verifico nuu
        test = Integer.TryParse(campi_letti(4), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' The three unit codes are one-based. Code 1 picks entry 0 of strUmAirSpeed,
        ' strUmTemperature or strUmPressure, code 2 picks entry 1, and so on.
        ComboBox2.Text = strUmAirSpeed(tmp_valI - 1)
        test = Integer.TryParse(campi_letti(5), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ComboBox3.Text = strUmTemperature(tmp_valI - 1)
        test = Integer.TryParse(campi_letti(6), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ComboBox4.Text = strUmPressure(tmp_valI - 1)

        'verifico prr
        test = Integer.TryParse(campi_letti(7), Globalization.NumberStyles.Integer, Nothing, tmp_valI)

        ' msg collects the analog output range label. It stays empty unless the newer-firmware
        ' branch below recognizes the code.
        Dim msg As String

        msg = ""

        ' The firmware text has every capital V removed and is trimmed before Get_FirmVer turns it
        ' into a comparable value. Versions below 01.19 use the first decoding, and 01.19 and
        ' later decode by submodel.
        Select Case Get_FirmVer(InfoStrumento.InstrFirmVer.Replace("V", "").Trim)
            Case Is < Get_FirmVer("01.19")
                'HD52.3D-S-USB IS > VER 1.19 ALWAIS VOLTAGE!!!!!
                Select Case tmp_valI
                    ' Older firmware maps codes 0, 1 and 2 to RadioButton1 to RadioButton3, and
                    ' codes 4, 5 and 6 to RadioButton4 to RadioButton6. Code 3 and any other
                    ' number select nothing. No label is set on this path, so msg stays empty.
                    Case 0
                        RadioButton1.Checked = True 'input voltage 0..10
                    Case 1
                        RadioButton2.Checked = True 'input voltage 0:5           
                    Case 2
                        RadioButton3.Checked = True 'input voltage
                    Case 4
                        RadioButton4.Checked = True 'output voltage 10..0         
                    Case 5
                        RadioButton5.Checked = True 'output voltage         
                    Case 6
                        RadioButton6.Checked = True 'output voltage
                End Select
            Case Else
                ' InstrSubModel is compared as text. "0" chooses among the mA ranges, and "1", "2"
                ' and "3" choose among voltage ranges. Any other submodel selects no button and
                ' leaves msg empty.
                Select Case InfoStrumento.InstrSubModel
                    Case "0" 'ma
                        ' For submodel "0", codes 0, 1, 4 and 5 each check one button and set the
                        ' label; for example, code 4 gives "20...4mA". Codes 2 and 6 match empty
                        ' cases and change nothing.
                        Select Case tmp_valI
                            Case 0
                                RadioButton11.Checked = True
                                msg = "4...20mA"
                            Case 1
                                RadioButton25.Checked = True
                                msg = "0...20mA"
                            Case 2
                                'nothing
                            Case 4
                                RadioButton12.Checked = True
                                msg = "20...4mA"
                            Case 5
                                RadioButton10.Checked = True
                                msg = "20...0mA"
                            Case 6

                        End Select
                    Case "1" 'v
                        ' For submodel "1", codes 0, 2, 4 and 6 set a button and a label. For
                        ' example, code 2 checks RadioButton31 and sets msg to "0.2...1V".
                        Select Case tmp_valI
                            Case 0
                                RadioButton29.Checked = True
                                msg = "0...1V"
                            Case 1

                            Case 2
                                RadioButton31.Checked = True
                                msg = "0.2...1V"
                            Case 4
                                RadioButton30.Checked = True
                                msg = "1...0V"
                            ' Case 1 and Case 5 have no statements. Visual Basic cases do not fall
                            ' through, so code 5 does not reach the Case 6 body, and both codes
                            ' leave the buttons and msg unchanged. The same holds in the "2" and
                            ' "3" tables.
                            Case 5
                            Case 6
                                RadioButton28.Checked = True
                                msg = "1...0.2V"
                        End Select
                    Case "2" 'v
                        ' Submodel "2" uses the same code layout as "1" with the 5 V ranges. For
                        ' example, code 6 checks RadioButton34 and sets "5...1V".
                        Select Case tmp_valI
                            Case 0
                                RadioButton35.Checked = True
                                msg = "0...5V"
                            Case 1

                            Case 2
                                RadioButton37.Checked = True
                                msg = "1...5V"
                            Case 4
                                RadioButton36.Checked = True
                                msg = "5...0V"
                            Case 5
                            Case 6
                                RadioButton34.Checked = True
                                msg = "5...1V"
                        End Select
                    Case "3" 'v
                        ' Submodel "3" uses the same layout with the 10 V ranges. For example,
                        ' code 0 checks RadioButton9 and sets "0...10V".
                        Select Case tmp_valI
                            Case 0
                                RadioButton9.Checked = True
                                msg = "0...10V"
                            Case 1

                            Case 2
                                RadioButton27.Checked = True
                                msg = "2...10V"
                            Case 4
                                RadioButton26.Checked = True
                                msg = "10...0V"
                            Case 5

                            Case 6
                                RadioButton8.Checked = True
                                msg = "10...2V"
                        End Select
                End Select
        End Select

        ' For the six entries 24 to 29 of Variabili.model, the label is cleared after decoding.
        ' Their buttons may still be checked, but subtype_analog_output ends up empty. Or does not
        ' short-circuit, so all six comparisons are evaluated.
        If InfoStrumento.InstrModel = Variabili.model(24) Or
            InfoStrumento.InstrModel = Variabili.model(25) Or
            InfoStrumento.InstrModel = Variabili.model(26) Or
            InfoStrumento.InstrModel = Variabili.model(27) Or
            InfoStrumento.InstrModel = Variabili.model(28) Or
            InfoStrumento.InstrModel = Variabili.model(29) Then
            msg = ""
        End If
        ' The form field is overwritten each time decoding reaches this point. It receives an
        ' empty string whenever no label applied.
        subtype_analog_output = msg

        'verifico tauu
        campi_letti(8) = campi_letti(7)

        'verifico nnui
        test = Integer.TryParse(campi_letti(9), Globalization.NumberStyles.Integer, Nothing, tmp_valI)

        ' Field 9 is decoded here. Field 8 was overwritten just above with a copy of field 7 and
        ' is not read afterwards. Codes 0 to 5 select RadioButton17 to RadioButton22 in order, and
        ' any other code leaves the current choice in place.
        Select Case tmp_valI
            Case 0 : RadioButton17.Checked = True
            Case 1 : RadioButton18.Checked = True
            Case 2 : RadioButton19.Checked = True
            Case 3 : RadioButton20.Checked = True
            Case 4 : RadioButton21.Checked = True
            Case 5 : RadioButton22.Checked = True
        End Select

        'verifico q
        ComboBox6.Text = campi_letti(10)

        'verifico urrrr
        test = Integer.TryParse(campi_letti(11), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' Codes 3 to 7 map to baud_RS485 entries 0 to 4, so the index is the code minus 3; for
        ' example, code 5 shows baud_RS485(2). Other codes, including 0 from a failed parse, leave
        ' ComboBox7 unchanged.
        Select Case tmp_valI
            Case 3
                ComboBox7.Text = baud_RS485(0)
            Case 4
                ComboBox7.Text = baud_RS485(1)
            Case 5
                ComboBox7.Text = baud_RS485(2)
            Case 6
                ComboBox7.Text = baud_RS485(3)
            Case 7
                ComboBox7.Text = baud_RS485(4)
        End Select

        ' Field 12 carries one character per RS485 slot. This first char array keeps the original
        ' length, which decides how much padding follows. Both branches below rebuild the array
        ' from the padded string.
        Dim aBitMap() As Char = campi_letti(12).ToCharArray
        bitMap_RS485 = campi_letti(12)

        ' This pads with "X" up to 12 characters so that indexes 0 to 10, read below, always
        ' exist. For example, "0T3" becomes "0T3XXXXXXXXX", and the eight padded slots read below
        ' show "---". Longer text is kept as is, and only its first 11 characters are read.
        If aBitMap.Length < 12 Then For i = aBitMap.Length To 11 : bitMap_RS485 = bitMap_RS485 & "X" : Next

        ' HD51 models accept the characters X, 0 to 3, 5, 7, 8, T, C, E, S and G. Other models
        ' accept 6 instead of 5 and have no S or G. In both branches, a character outside the
        ' accepted set leaves that combo's text unchanged.
        If InfoStrumento.InstrModel.StartsWith("HD51") Then
            'tranne per la mat32 che a quanto pare o le versioni nuove non la supportano
            aBitMap = bitMap_RS485.ToCharArray

            ' Slot k of the map drives ComboBox(8 + k) for k from 0 to 10, each through the same
            ' character table. "X" shows "---", and each other accepted character shows the
            ' StringaTesto entry listed beside it.
            Select Case aBitMap(0)
                Case "X"c : ComboBox8.Text = "---"
                Case "0"c : ComboBox8.Text = StringaTesto(1511)
                Case "1"c : ComboBox8.Text = StringaTesto(1512)
                Case "2"c : ComboBox8.Text = StringaTesto(1513)
                Case "3"c : ComboBox8.Text = StringaTesto(1514)
                Case "5"c : ComboBox8.Text = StringaTesto(1515)
                Case "7"c : ComboBox8.Text = StringaTesto(1516)
                Case "8"c : ComboBox8.Text = StringaTesto(1517)
                Case "T"c : ComboBox8.Text = StringaTesto(1518)
                Case "C"c : ComboBox8.Text = StringaTesto(1519)
                Case "E"c : ComboBox8.Text = StringaTesto(1520)
                Case "S"c : ComboBox8.Text = StringaTesto(1657)
                Case "G"c : ComboBox8.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(1)
                Case "X"c : ComboBox9.Text = "---"
                Case "0"c : ComboBox9.Text = StringaTesto(1511)
                Case "1"c : ComboBox9.Text = StringaTesto(1512)
                Case "2"c : ComboBox9.Text = StringaTesto(1513)
                Case "3"c : ComboBox9.Text = StringaTesto(1514)
                Case "5"c : ComboBox9.Text = StringaTesto(1515)
                Case "7"c : ComboBox9.Text = StringaTesto(1516)
                Case "8"c : ComboBox9.Text = StringaTesto(1517)
                Case "T"c : ComboBox9.Text = StringaTesto(1518)
                Case "C"c : ComboBox9.Text = StringaTesto(1519)
                Case "E"c : ComboBox9.Text = StringaTesto(1520)
                Case "S"c : ComboBox9.Text = StringaTesto(1657)
                Case "G"c : ComboBox9.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(2)
                Case "X"c : ComboBox10.Text = "---"
                Case "0"c : ComboBox10.Text = StringaTesto(1511)
                Case "1"c : ComboBox10.Text = StringaTesto(1512)
                Case "2"c : ComboBox10.Text = StringaTesto(1513)
                Case "3"c : ComboBox10.Text = StringaTesto(1514)
                Case "5"c : ComboBox10.Text = StringaTesto(1515)
                Case "7"c : ComboBox10.Text = StringaTesto(1516)
                Case "8"c : ComboBox10.Text = StringaTesto(1517)
                Case "T"c : ComboBox10.Text = StringaTesto(1518)
                Case "C"c : ComboBox10.Text = StringaTesto(1519)
                Case "E"c : ComboBox10.Text = StringaTesto(1520)
                Case "S"c : ComboBox10.Text = StringaTesto(1657)
                Case "G"c : ComboBox10.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(3)
                Case "X"c : ComboBox11.Text = "---"
                Case "0"c : ComboBox11.Text = StringaTesto(1511)
                Case "1"c : ComboBox11.Text = StringaTesto(1512)
                Case "2"c : ComboBox11.Text = StringaTesto(1513)
                Case "3"c : ComboBox11.Text = StringaTesto(1514)
                Case "5"c : ComboBox11.Text = StringaTesto(1515)
                Case "7"c : ComboBox11.Text = StringaTesto(1516)
                Case "8"c : ComboBox11.Text = StringaTesto(1517)
                Case "T"c : ComboBox11.Text = StringaTesto(1518)
                Case "C"c : ComboBox11.Text = StringaTesto(1519)
                Case "E"c : ComboBox11.Text = StringaTesto(1520)
                Case "S"c : ComboBox11.Text = StringaTesto(1657)
                Case "G"c : ComboBox11.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(4)
                Case "X"c : ComboBox12.Text = "---"
                Case "0"c : ComboBox12.Text = StringaTesto(1511)
                Case "1"c : ComboBox12.Text = StringaTesto(1512)
                Case "2"c : ComboBox12.Text = StringaTesto(1513)
                Case "3"c : ComboBox12.Text = StringaTesto(1514)
                Case "5"c : ComboBox12.Text = StringaTesto(1515)
                Case "7"c : ComboBox12.Text = StringaTesto(1516)
                Case "8"c : ComboBox12.Text = StringaTesto(1517)
                Case "T"c : ComboBox12.Text = StringaTesto(1518)
                Case "C"c : ComboBox12.Text = StringaTesto(1519)
                Case "E"c : ComboBox12.Text = StringaTesto(1520)
                Case "S"c : ComboBox12.Text = StringaTesto(1657)
                Case "G"c : ComboBox12.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(5)
                Case "X"c : ComboBox13.Text = "---"
                Case "0"c : ComboBox13.Text = StringaTesto(1511)
                Case "1"c : ComboBox13.Text = StringaTesto(1512)
                Case "2"c : ComboBox13.Text = StringaTesto(1513)
                Case "3"c : ComboBox13.Text = StringaTesto(1514)
                Case "5"c : ComboBox13.Text = StringaTesto(1515)
                Case "7"c : ComboBox13.Text = StringaTesto(1516)
                Case "8"c : ComboBox13.Text = StringaTesto(1517)
                Case "T"c : ComboBox13.Text = StringaTesto(1518)
                Case "C"c : ComboBox13.Text = StringaTesto(1519)
                Case "E"c : ComboBox13.Text = StringaTesto(1520)
                Case "S"c : ComboBox13.Text = StringaTesto(1657)
                Case "G"c : ComboBox13.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(6)
                Case "X"c : ComboBox14.Text = "---"
                Case "0"c : ComboBox14.Text = StringaTesto(1511)
                Case "1"c : ComboBox14.Text = StringaTesto(1512)
                Case "2"c : ComboBox14.Text = StringaTesto(1513)
                Case "3"c : ComboBox14.Text = StringaTesto(1514)
                Case "5"c : ComboBox14.Text = StringaTesto(1515)
                Case "7"c : ComboBox14.Text = StringaTesto(1516)
                Case "8"c : ComboBox14.Text = StringaTesto(1517)
                Case "T"c : ComboBox14.Text = StringaTesto(1518)
                Case "C"c : ComboBox14.Text = StringaTesto(1519)
                Case "E"c : ComboBox14.Text = StringaTesto(1520)
                Case "S"c : ComboBox14.Text = StringaTesto(1657)
                Case "G"c : ComboBox14.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(7)
                Case "X"c : ComboBox15.Text = "---"
                Case "0"c : ComboBox15.Text = StringaTesto(1511)
                Case "1"c : ComboBox15.Text = StringaTesto(1512)
                Case "2"c : ComboBox15.Text = StringaTesto(1513)
                Case "3"c : ComboBox15.Text = StringaTesto(1514)
                Case "5"c : ComboBox15.Text = StringaTesto(1515)
                Case "7"c : ComboBox15.Text = StringaTesto(1516)
                Case "8"c : ComboBox15.Text = StringaTesto(1517)
                Case "T"c : ComboBox15.Text = StringaTesto(1518)
                Case "C"c : ComboBox15.Text = StringaTesto(1519)
                Case "E"c : ComboBox15.Text = StringaTesto(1520)
                Case "S"c : ComboBox15.Text = StringaTesto(1657)
                Case "G"c : ComboBox15.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(8)
                Case "X"c : ComboBox16.Text = "---"
                Case "0"c : ComboBox16.Text = StringaTesto(1511)
                Case "1"c : ComboBox16.Text = StringaTesto(1512)
                Case "2"c : ComboBox16.Text = StringaTesto(1513)
                Case "3"c : ComboBox16.Text = StringaTesto(1514)
                Case "5"c : ComboBox16.Text = StringaTesto(1515)
                Case "7"c : ComboBox16.Text = StringaTesto(1516)
                Case "8"c : ComboBox16.Text = StringaTesto(1517)
                Case "T"c : ComboBox16.Text = StringaTesto(1518)
                Case "C"c : ComboBox16.Text = StringaTesto(1519)
                Case "E"c : ComboBox16.Text = StringaTesto(1520)
                Case "S"c : ComboBox16.Text = StringaTesto(1657)
                Case "G"c : ComboBox16.Text = StringaTesto(1658)
            End Select
            Select Case aBitMap(9)
                Case "X"c : ComboBox17.Text = "---"
                Case "0"c : ComboBox17.Text = StringaTesto(1511)
                Case "1"c : ComboBox17.Text = StringaTesto(1512)
                Case "2"c : ComboBox17.Text = StringaTesto(1513)
                Case "3"c : ComboBox17.Text = StringaTesto(1514)
                Case "5"c : ComboBox17.Text = StringaTesto(1515)
                Case "7"c : ComboBox17.Text = StringaTesto(1516)
                Case "8"c : ComboBox17.Text = StringaTesto(1517)
                Case "T"c : ComboBox17.Text = StringaTesto(1518)
                Case "C"c : ComboBox17.Text = StringaTesto(1519)
                Case "E"c : ComboBox17.Text = StringaTesto(1520)
                Case "S"c : ComboBox17.Text = StringaTesto(1657)
                Case "G"c : ComboBox17.Text = StringaTesto(1658)
            End Select
            ' Slot 10 is the last one read, so the twelfth character of the padded map is never
            ' used.
            Select Case aBitMap(10)
                Case "X"c : ComboBox18.Text = "---"
                Case "0"c : ComboBox18.Text = StringaTesto(1511)
                Case "1"c : ComboBox18.Text = StringaTesto(1512)
                Case "2"c : ComboBox18.Text = StringaTesto(1513)
                Case "3"c : ComboBox18.Text = StringaTesto(1514)
                Case "5"c : ComboBox18.Text = StringaTesto(1515)
                Case "7"c : ComboBox18.Text = StringaTesto(1516)
                Case "8"c : ComboBox18.Text = StringaTesto(1517)
                Case "T"c : ComboBox18.Text = StringaTesto(1518)
                Case "C"c : ComboBox18.Text = StringaTesto(1519)
                Case "E"c : ComboBox18.Text = StringaTesto(1520)
                Case "S"c : ComboBox18.Text = StringaTesto(1657)
                Case "G"c : ComboBox18.Text = StringaTesto(1658)
            End Select
        Else
            aBitMap = bitMap_RS485.ToCharArray

            ' This uses the same slot-to-combo layout as the HD51 branch, except that "6" maps to
            ' StringaTesto(1659) and "5", "S" and "G" are not recognized.
            Select Case aBitMap(0)
                Case "X"c : ComboBox8.Text = "---"
                Case "0"c : ComboBox8.Text = StringaTesto(1511)
                Case "1"c : ComboBox8.Text = StringaTesto(1512)
                Case "2"c : ComboBox8.Text = StringaTesto(1513)
                Case "3"c : ComboBox8.Text = StringaTesto(1514)
                Case "6"c : ComboBox8.Text = StringaTesto(1659)
                Case "7"c : ComboBox8.Text = StringaTesto(1516)
                Case "8"c : ComboBox8.Text = StringaTesto(1517)
                Case "T"c : ComboBox8.Text = StringaTesto(1518)
                Case "C"c : ComboBox8.Text = StringaTesto(1519)
                Case "E"c : ComboBox8.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(1)
                Case "X"c : ComboBox9.Text = "---"
                Case "0"c : ComboBox9.Text = StringaTesto(1511)
                Case "1"c : ComboBox9.Text = StringaTesto(1512)
                Case "2"c : ComboBox9.Text = StringaTesto(1513)
                Case "3"c : ComboBox9.Text = StringaTesto(1514)
                Case "6"c : ComboBox9.Text = StringaTesto(1659)
                Case "7"c : ComboBox9.Text = StringaTesto(1516)
                Case "8"c : ComboBox9.Text = StringaTesto(1517)
                Case "T"c : ComboBox9.Text = StringaTesto(1518)
                Case "C"c : ComboBox9.Text = StringaTesto(1519)
                Case "E"c : ComboBox9.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(2)
                Case "X"c : ComboBox10.Text = "---"
                Case "0"c : ComboBox10.Text = StringaTesto(1511)
                Case "1"c : ComboBox10.Text = StringaTesto(1512)
                Case "2"c : ComboBox10.Text = StringaTesto(1513)
                Case "3"c : ComboBox10.Text = StringaTesto(1514)
                Case "6"c : ComboBox10.Text = StringaTesto(1659)
                Case "7"c : ComboBox10.Text = StringaTesto(1516)
                Case "8"c : ComboBox10.Text = StringaTesto(1517)
                Case "T"c : ComboBox10.Text = StringaTesto(1518)
                Case "C"c : ComboBox10.Text = StringaTesto(1519)
                Case "E"c : ComboBox10.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(3)
                Case "X"c : ComboBox11.Text = "---"
                Case "0"c : ComboBox11.Text = StringaTesto(1511)
                Case "1"c : ComboBox11.Text = StringaTesto(1512)
                Case "2"c : ComboBox11.Text = StringaTesto(1513)
                Case "3"c : ComboBox11.Text = StringaTesto(1514)
                Case "6"c : ComboBox11.Text = StringaTesto(1659)
                Case "7"c : ComboBox11.Text = StringaTesto(1516)
                Case "8"c : ComboBox11.Text = StringaTesto(1517)
                Case "T"c : ComboBox11.Text = StringaTesto(1518)
                Case "C"c : ComboBox11.Text = StringaTesto(1519)
                Case "E"c : ComboBox11.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(4)
                Case "X"c : ComboBox12.Text = "---"
                Case "0"c : ComboBox12.Text = StringaTesto(1511)
                Case "1"c : ComboBox12.Text = StringaTesto(1512)
                Case "2"c : ComboBox12.Text = StringaTesto(1513)
                Case "3"c : ComboBox12.Text = StringaTesto(1514)
                Case "6"c : ComboBox12.Text = StringaTesto(1659)
                Case "7"c : ComboBox12.Text = StringaTesto(1516)
                Case "8"c : ComboBox12.Text = StringaTesto(1517)
                Case "T"c : ComboBox12.Text = StringaTesto(1518)
                Case "C"c : ComboBox12.Text = StringaTesto(1519)
                Case "E"c : ComboBox12.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(5)
                Case "X"c : ComboBox13.Text = "---"
                Case "0"c : ComboBox13.Text = StringaTesto(1511)
                Case "1"c : ComboBox13.Text = StringaTesto(1512)
                Case "2"c : ComboBox13.Text = StringaTesto(1513)
                Case "3"c : ComboBox13.Text = StringaTesto(1514)
                Case "6"c : ComboBox13.Text = StringaTesto(1659)
                Case "7"c : ComboBox13.Text = StringaTesto(1516)
                Case "8"c : ComboBox13.Text = StringaTesto(1517)
                Case "T"c : ComboBox13.Text = StringaTesto(1518)
                Case "C"c : ComboBox13.Text = StringaTesto(1519)
                Case "E"c : ComboBox13.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(6)
                Case "X"c : ComboBox14.Text = "---"
                Case "0"c : ComboBox14.Text = StringaTesto(1511)
                Case "1"c : ComboBox14.Text = StringaTesto(1512)
                Case "2"c : ComboBox14.Text = StringaTesto(1513)
                Case "3"c : ComboBox14.Text = StringaTesto(1514)
                Case "6"c : ComboBox14.Text = StringaTesto(1659)
                Case "7"c : ComboBox14.Text = StringaTesto(1516)
                Case "8"c : ComboBox14.Text = StringaTesto(1517)
                Case "T"c : ComboBox14.Text = StringaTesto(1518)
                Case "C"c : ComboBox14.Text = StringaTesto(1519)
                Case "E"c : ComboBox14.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(7)
                Case "X"c : ComboBox15.Text = "---"
                Case "0"c : ComboBox15.Text = StringaTesto(1511)
                Case "1"c : ComboBox15.Text = StringaTesto(1512)
                Case "2"c : ComboBox15.Text = StringaTesto(1513)
                Case "3"c : ComboBox15.Text = StringaTesto(1514)
                Case "6"c : ComboBox15.Text = StringaTesto(1659)
                Case "7"c : ComboBox15.Text = StringaTesto(1516)
                Case "8"c : ComboBox15.Text = StringaTesto(1517)
                Case "T"c : ComboBox15.Text = StringaTesto(1518)
                Case "C"c : ComboBox15.Text = StringaTesto(1519)
                Case "E"c : ComboBox15.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(8)
                Case "X"c : ComboBox16.Text = "---"
                Case "0"c : ComboBox16.Text = StringaTesto(1511)
                Case "1"c : ComboBox16.Text = StringaTesto(1512)
                Case "2"c : ComboBox16.Text = StringaTesto(1513)
                Case "3"c : ComboBox16.Text = StringaTesto(1514)
                Case "6"c : ComboBox16.Text = StringaTesto(1659)
                Case "7"c : ComboBox16.Text = StringaTesto(1516)
                Case "8"c : ComboBox16.Text = StringaTesto(1517)
                Case "T"c : ComboBox16.Text = StringaTesto(1518)
                Case "C"c : ComboBox16.Text = StringaTesto(1519)
                Case "E"c : ComboBox16.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(9)
                Case "X"c : ComboBox17.Text = "---"
                Case "0"c : ComboBox17.Text = StringaTesto(1511)
                Case "1"c : ComboBox17.Text = StringaTesto(1512)
                Case "2"c : ComboBox17.Text = StringaTesto(1513)
                Case "3"c : ComboBox17.Text = StringaTesto(1514)
                Case "6"c : ComboBox17.Text = StringaTesto(1659)
                Case "7"c : ComboBox17.Text = StringaTesto(1516)
                Case "8"c : ComboBox17.Text = StringaTesto(1517)
                Case "T"c : ComboBox17.Text = StringaTesto(1518)
                Case "C"c : ComboBox17.Text = StringaTesto(1519)
                Case "E"c : ComboBox17.Text = StringaTesto(1520)
            End Select
            Select Case aBitMap(10)
                Case "X"c : ComboBox18.Text = "---"
                Case "0"c : ComboBox18.Text = StringaTesto(1511)
                Case "1"c : ComboBox18.Text = StringaTesto(1512)
                Case "2"c : ComboBox18.Text = StringaTesto(1513)
                Case "3"c : ComboBox18.Text = StringaTesto(1514)
                Case "6"c : ComboBox18.Text = StringaTesto(1659)
                Case "7"c : ComboBox18.Text = StringaTesto(1516)
                Case "8"c : ComboBox18.Text = StringaTesto(1517)
                Case "T"c : ComboBox18.Text = StringaTesto(1518)
                Case "C"c : ComboBox18.Text = StringaTesto(1519)
                Case "E"c : ComboBox18.Text = StringaTesto(1520)
            End Select
        End If

        'verifico dii
        test = Integer.TryParse(campi_letti(13), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' Field 13 is written only when it differs from the current value, so an equal number
        ' leaves the control as it is. A number outside the control's Minimum to Maximum range
        ' makes the Value setter throw, and that exception leaves this function.
        If NumericUpDown7.Value <> tmp_valI Then NumericUpDown7.Value = tmp_valI

        'verifico vvr

        test = Integer.TryParse(campi_letti(14), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' baud_NMEA is indexed one-based like the unit tables, so code 1 shows entry 0.
        ComboBox20.Text = baud_NMEA(tmp_valI - 1)

        'verifico  vvr
        test = Integer.TryParse(campi_letti(15), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' interfaccia_NMEA here and parita_NMEA below are indexed by the code directly, so code 0
        ' shows entry 0.
        ComboBox19.Text = interfaccia_NMEA(tmp_valI)

        'verifico dvr
        test = Integer.TryParse(campi_letti(16), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ComboBox21.Text = parita_NMEA(tmp_valI)

        'verifico svrq
        test = Integer.TryParse(campi_letti(17), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' This follows the same pattern as NumericUpDown7: the value is written only when it
        ' differs, and the control's own range limits what it accepts.
        If NumericUpDown8.Value <> tmp_valI Then NumericUpDown8.Value = tmp_valI

        'verifico eh
        test = Integer.TryParse(campi_letti(18), Globalization.NumberStyles.Integer, Nothing, tmp_valI)

        If NumericUpDown9.Value <> tmp_valI Then NumericUpDown9.Value = tmp_valI


        'zzzrr
        test = Integer.TryParse(campi_letti(19), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' Codes 3 to 7 map to baud_MODBUS entries 0 to 4. The Try makes any failure in that lookup
        ' fall back to entry 0. Codes outside 3 to 7 match no case and leave ComboBox22 as it was.
        Try
            Select Case tmp_valI
                Case 3
                    ComboBox22.Text = baud_MODBUS(0)
                Case 4
                    ComboBox22.Text = baud_MODBUS(1)
                Case 5
                    ComboBox22.Text = baud_MODBUS(2)
                Case 6
                    ComboBox22.Text = baud_MODBUS(3)
                Case 7
                    ComboBox22.Text = baud_MODBUS(4)
            End Select
        Catch ex As Exception
            ComboBox22.Text = baud_MODBUS(0)
        End Try

        'verifico  tfffb
        test = Integer.TryParse(campi_letti(20), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' The MODBUS interface, parity and wait lookups use the parsed code as a zero-based index
        ' with no offset, so code 2 shows entry 2 of each table.
        ComboBox23.Text = interfaccia_MODBUS(tmp_valI)

        'verifico eh
        test = Integer.TryParse(campi_letti(21), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ComboBox24.Text = parita_MODBUS(tmp_valI)

        'verifico cw
        test = Integer.TryParse(campi_letti(22), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ComboBox25.Text = attesa_MODBUS(tmp_valI)

        'verifico  q
        ComboBox26.Text = campi_letti(23).Trim()

        'verifico eh
        test = Integer.TryParse(campi_letti(24), Globalization.NumberStyles.Integer, Nothing, tmp_valI)
        ' RS232 has four mapped codes, 3 to 6, which map to entries 0 to 3. Code 7 has no case
        ' here, unlike RS485 and MODBUS, so it leaves ComboBox27 unchanged.
        Select Case tmp_valI
            Case 3
                ComboBox27.Text = baud_RS232(0)
            Case 4
                ComboBox27.Text = baud_RS232(1)
            Case 5
                ComboBox27.Text = baud_RS232(2)
            Case 6
                ComboBox27.Text = baud_RS232(3)
        End Select

        'verifico rrccctt
        Select Case campi_letti(25)
            ' Field 25 is compared as raw text without parsing or trimming, so only the exact
            ' strings "0", "1" and "2" select one of the three buttons. Each case also clears the
            ' other two explicitly.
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

        'verifico qq

        Try
            ' The trimmed field 26 becomes the selected index. Text that CInt cannot convert, or
            ' an index outside the item list, throws. The catch shows the exception text in a
            ' message box, and decoding continues.
            ComboBox28.SelectedIndex = CInt(campi_letti(26).Trim)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

        Try
            ' This reselects ComboBox1 from the item at Variabili.tipoConnConfigurazione. If that
            ' index is not in the list, the exception is swallowed and ComboBox1 keeps its current
            ' text.
            ComboBox1.Text = ComboBox1.Items(Variabili.tipoConnConfigurazione).ToString
        Catch ex As Exception

        End Try

        ' test holds only the result of parsing field 24, so True means that field was a valid
        ' integer. Earlier fields that failed to parse were already decoded as 0 and shown as
        ' such.
        Return test
    End Function

#End Region

End Class
