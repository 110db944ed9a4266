' Converts the setup form's controls into an instrument configuration, and reads a configuration
' back from a file. SalvaConfigurazione sizes its field array from the model in
' Variabili.InfoStrumento and fills one string per setting. It joins TextBox1's text and those
' fields with semicolons into the strConf field, and it writes each field behind a command prefix
' into Variabili.campiTx. CostruisciStringa turns each display combo selection into one code
' character. ParserConf takes the first configuration line of a file, splits it on semicolons and
' passes the pieces to LoadValue. InfoStrumento must be filled before saving, because array
' lengths and branches depend on it.
Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"


#End Region

    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Its text becomes the first semicolon-separated item of strConf, ahead of all the numbered
    ''' fields.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox27 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Label78's text selects the unit conversion for the speed field. A text that matches none of
    ''' the four cases leaves the value only multiplied by 100.
    ''' </summary>
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents ComboBox28 As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton24 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton28 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton29 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton30 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton31 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton25 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton26 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton27 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton34 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton35 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton36 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton37 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' When GroupBox10 is disabled, the Y/N field is forced to "N" whatever RadioButton33 shows.
    ''' </summary>
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton33 As System.Windows.Forms.RadioButton


    ''' <summary>
    ''' Builds both outputs from the current state of the controls and always returns True, since
    ''' salvataggio is never assigned anything else. An unselected control leaves its slot as
    ''' Nothing, which concatenates as an empty string.
    ''' </summary>
    Public Function SalvaConfigurazione() As Boolean

        Dim salvataggio As Boolean = True
        Dim campiConfSalv() As String
        Dim FirmVer As String = ""


        ' Removes every "V" and the surrounding spaces, so " V01.20" becomes "01.20" for the
        ' version test below.
        FirmVer = Variabili.InfoStrumento.InstrFirmVer.Replace("V", "").Trim

        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            ' An upper bound of 33 gives 34 slots (0..33), and the bounds 27 and 29 give 28 and 30
            ' slots. campiTx is resized to the same length so that its indices line up with
            ' campiConfSalv.
            ReDim campiConfSalv(33)
            ReDim Variabili.campiTx(33)

        Else
            ' Models containing "T" get two extra slots, 28 and 29, for the ComboBox32 choice and
            ' the NumericUpDown11 value.
            If Not Variabili.InfoStrumento.InstrModel.Contains("T") Then
                ReDim campiConfSalv(27)
                ReDim Variabili.campiTx(27)
            Else
                ReDim campiConfSalv(29)
                ReDim Variabili.campiTx(29)
            End If
        End If

        'prima di tutto devo mantere la retrocompatibilita con le vecchie versioni , quindi prendo per buone le stringhe dei comandi iso vecchie
        'senza interessarmi ad eventuali aggiunte nelle nuove che causerebbero uno slittamento degli indici con la indexOf perche non sarebbero presenti nelle vecchie
        If RadioButton13.Checked Then
            ' Slot 0 is never empty: RadioButton13 gives "0", and anything else gives "1".
            campiConfSalv(0) = "0"
        Else
            campiConfSalv(0) = "1"
        End If


        ' The speed is scaled by 100 and then divided by the display unit's factor, giving
        ' hundredths of a metre per second. For example, 36 km/h becomes 3600 / 3.6 = 1000, and
        ' 150 cm/s becomes 15000 / 100 = 150.
        Dim Vel As Decimal = NumericUpDown5.Value
        Vel = Vel * 100

        Select Case Label78.Text
            Case "cm/s"
                Vel = Vel / 100
            Case "km/h"
                Vel = Vel / 3.6
            Case "knots"
                Vel = Vel / 1.9438
            Case "mph"
                Vel = Vel / 2.2369
        End Select
        ' Convert.ToInt32 on a Decimal rounds to the nearest integer, with ties going to even. So
        ' 10 knots (1000 / 1.9438 ≈ 514.46) is sent as "514".
        campiConfSalv(1) = System.Convert.ToInt32(Vel).ToString


        'sempre per la retrocompatibilita continuo a prender per buono il testo del combobox anche se non ce la stringa nuova
        campiConfSalv(2) = ComboBox31.Text

        If RadioButton16.Checked Then
            campiConfSalv(3) = "1"
        Else
            campiConfSalv(3) = "0"
        End If

        ' Combo indices are shifted by one so that the first entry is sent as "1". With no
        ' selection (index -1), the field becomes "0".
        campiConfSalv(4) = (ComboBox2.SelectedIndex + 1).ToString
        campiConfSalv(5) = (ComboBox3.SelectedIndex + 1).ToString
        campiConfSalv(6) = (ComboBox4.SelectedIndex + 1).ToString
        ' A firmware string starting with "P" skips the version test and uses the submodel
        ' mapping. Otherwise, versions that Get_FirmVer ranks below "01.19" read the six generic
        ' radio buttons.
        If Not FirmVer.StartsWith("P") Then
            If Get_FirmVer(FirmVer) < Get_FirmVer("01.19") Then


                ' These are independent Ifs, so the last checked button wins. The value "3" is
                ' never produced here, and if no button is checked, slot 7 stays Nothing.
                If RadioButton1.Checked Then campiConfSalv(7) = "0" 'da 0 a 5 ma chissa cosa ha a che fare con 
                If RadioButton2.Checked Then campiConfSalv(7) = "1" 'la cifra precedente nel messaggio dei comandi dovrebbe essere 7 cmq
                If RadioButton3.Checked Then campiConfSalv(7) = "2"
                If RadioButton4.Checked Then campiConfSalv(7) = "4"
                If RadioButton5.Checked Then campiConfSalv(7) = "5"
                If RadioButton6.Checked Then campiConfSalv(7) = "6"

            Else

                ' The submodel selects which four radio buttons are read. Submodel "0" emits 1 and
                ' 5 where the others emit 2 and 6, and a submodel outside "0".."3" leaves slot 7
                ' as Nothing.
                Select Case Variabili.InfoStrumento.InstrSubModel
                    Case "0"   'anemometrico
                        If RadioButton11.Checked Then campiConfSalv(7) = "0" 'hd52.13B-S1  (CAF122A) analogico
                        If RadioButton25.Checked Then campiConfSalv(7) = "1" 'hd52.13B-S2  (CAF122B) digitale            4
                        If RadioButton12.Checked Then campiConfSalv(7) = "4" 'hd52.13B-S3  (CAF122C) digitale
                        If RadioButton10.Checked Then campiConfSalv(7) = "5" 'hd52.13B-S4  (CAF122D) digitale anche se di solito modbus
                    Case "1"  'anemobaro
                        If RadioButton29.Checked Then campiConfSalv(7) = "0" 'hd52.3D-S1  (CAF232A) analogico
                        If RadioButton31.Checked Then campiConfSalv(7) = "2" 'hd52.3D-S2  (CAF232B) digitale
                        If RadioButton30.Checked Then campiConfSalv(7) = "4" 'hd52.3D-S3  (CAF232C) digitale
                        If RadioButton28.Checked Then campiConfSalv(7) = "6" 'hd52.3D-S4  (CAF232D) digitale anche se di solito modbus
                    Case "2"   'termobaro
                        If RadioButton35.Checked Then campiConfSalv(7) = "0" 'hd52.3TD-S1  (CAF232A) analogico
                        If RadioButton37.Checked Then campiConfSalv(7) = "2" 'hd52.3TD-S2  (CAF232B) digitale
                        If RadioButton36.Checked Then campiConfSalv(7) = "4" 'hd52.3TD-S3  (CAF232C) digitale
                        If RadioButton34.Checked Then campiConfSalv(7) = "6" 'hd52.3TD-S4  (CAF232D) digitale anche se di solito modbus
                    Case "3" 'pluviometrico
                        If RadioButton9.Checked Then campiConfSalv(7) = "0" 'hd52.11P-S1  (CAF111A) analogico
                        If RadioButton27.Checked Then campiConfSalv(7) = "2" 'hd52.11P-S2  (CAF111B) digitale
                        If RadioButton26.Checked Then campiConfSalv(7) = "4" 'hd52.11P-S3  (CAF111C) digitale
                        If RadioButton8.Checked Then campiConfSalv(7) = "6" 'hd52.11P-S4  (CAF111D) digitale anche se di solito modbus
                End Select
            End If
        Else
            ' Same submodel mapping as the branch above, applied to firmware strings starting with
            ' "P".
            Select Case Variabili.InfoStrumento.InstrSubModel
                Case "0"
                    If RadioButton11.Checked Then campiConfSalv(7) = "0"        'CAF122A
                    If RadioButton25.Checked Then campiConfSalv(7) = "1"        'CAF 122B
                    If RadioButton12.Checked Then campiConfSalv(7) = "4"        'CAF 122C
                    If RadioButton10.Checked Then campiConfSalv(7) = "5"        'CAF122D
                Case "1"
                    If RadioButton29.Checked Then campiConfSalv(7) = "0"
                    If RadioButton31.Checked Then campiConfSalv(7) = "2"
                    If RadioButton30.Checked Then campiConfSalv(7) = "4"
                    If RadioButton28.Checked Then campiConfSalv(7) = "6"
                Case "2"
                    If RadioButton35.Checked Then campiConfSalv(7) = "0"
                    If RadioButton37.Checked Then campiConfSalv(7) = "2"
                    If RadioButton36.Checked Then campiConfSalv(7) = "4"
                    If RadioButton34.Checked Then campiConfSalv(7) = "6"
                Case "3"
                    If RadioButton9.Checked Then campiConfSalv(7) = "0"
                    If RadioButton27.Checked Then campiConfSalv(7) = "2"
                    If RadioButton26.Checked Then campiConfSalv(7) = "4"
                    If RadioButton8.Checked Then campiConfSalv(7) = "6"
            End Select
        End If

        ' Slot 8 copies slot 7, so both CAF commands carry the same value. The copy is made again
        ' before campiTx is built.
        campiConfSalv(8) = campiConfSalv(7)

        If RadioButton17.Checked Then campiConfSalv(9) = "0"
        If RadioButton18.Checked Then campiConfSalv(9) = "1"
        If RadioButton19.Checked Then campiConfSalv(9) = "2"
        If RadioButton20.Checked Then campiConfSalv(9) = "3"
        If RadioButton21.Checked Then campiConfSalv(9) = "4"
        If RadioButton22.Checked Then campiConfSalv(9) = "5"


        ' Sent as the combo's displayed text, unlike the index-based combos around it.
        campiConfSalv(10) = ComboBox6.Text

        ' Indices 0..4 map to "3".."7", so index 2 gives "5". Any other index, including -1 when
        ' nothing is selected, leaves slot 11 as Nothing.
        Select Case ComboBox7.SelectedIndex
            Case 0
                campiConfSalv(11) = "3"
            Case 1
                campiConfSalv(11) = "4"
            Case 2
                campiConfSalv(11) = "5"
            Case 3
                campiConfSalv(11) = "6"
            Case 4
                campiConfSalv(11) = "7"
        End Select

        ' Slot 12 starts empty so that CostruisciStringa can append one character per combo, in
        ' the order ComboBox8 to ComboBox18. A selection that matches no known text adds nothing,
        ' which shortens the string and shifts every later position.
        campiConfSalv(12) = ""

        CostruisciStringa(campiConfSalv(12), CType(ComboBox8.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox9.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox10.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox11.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox12.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox13.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox14.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox15.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox16.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox17.SelectedItem, String))
        CostruisciStringa(campiConfSalv(12), CType(ComboBox18.SelectedItem, String))


        Dim numberString As String = ""

        ' The model decides which NumericUpDown feeds slot 13.
        If Variabili.InfoStrumento.InstrModel.Contains("HD51") Then
            numberString = NumericUpDown10.Value.ToString()
        Else
            numberString = NumericUpDown7.Value.ToString()
        End If

        ' Value.ToString follows the current culture, so on a culture that uses a comma, "2,5"
        ' becomes "2.5" before it is stored.
        If numberString.Contains(Variabili.SeparatoreDecimale) AndAlso Variabili.SeparatoreDecimale <> "." Then
            numberString = numberString.Replace(Variabili.SeparatoreDecimale, ".")
        End If

        campiConfSalv(13) = numberString


        ' Slot 14 is the index plus one, like slots 4 to 6, while slots 15 and 16 send the raw
        ' zero-based index.
        campiConfSalv(14) = (ComboBox20.SelectedIndex + 1).ToString
        campiConfSalv(15) = ComboBox19.SelectedIndex.ToString
        campiConfSalv(16) = ComboBox21.SelectedIndex.ToString

        numberString = NumericUpDown8.Value.ToString()
        If numberString.Contains(Variabili.SeparatoreDecimale) AndAlso Variabili.SeparatoreDecimale <> "." Then
            numberString = numberString.Replace(Variabili.SeparatoreDecimale, ".")
        End If
        campiConfSalv(17) = numberString

        numberString = NumericUpDown9.Value.ToString()
        If numberString.Contains(Variabili.SeparatoreDecimale) AndAlso Variabili.SeparatoreDecimale <> "." Then
            numberString = numberString.Replace(Variabili.SeparatoreDecimale, ".")
        End If
        campiConfSalv(18) = numberString

        ' Same index-to-code mapping as ComboBox7: indices 0..4 become "3".."7", and anything else
        ' leaves slot 19 as Nothing.
        Select Case ComboBox22.SelectedIndex
            Case 0
                campiConfSalv(19) = "3"
            Case 1
                campiConfSalv(19) = "4"
            Case 2
                campiConfSalv(19) = "5"
            Case 3
                campiConfSalv(19) = "6"
            Case 4
                campiConfSalv(19) = "7"
        End Select

        campiConfSalv(20) = ComboBox23.SelectedIndex.ToString
        campiConfSalv(21) = ComboBox24.SelectedIndex.ToString
        campiConfSalv(22) = ComboBox25.SelectedIndex.ToString

        ' Sent as displayed text, like ComboBox6.
        campiConfSalv(23) = ComboBox26.Text

        ' HD51 models send ComboBox30's index plus one. Other models map ComboBox27's indices 0..3
        ' to "3".."6", and any other index leaves slot 24 as Nothing.
        If Variabili.InfoStrumento.InstrModel.Contains("HD51") Then
            campiConfSalv(24) = (ComboBox30.SelectedIndex + 1).ToString
        Else
            Select Case ComboBox27.SelectedIndex
                Case 0
                    campiConfSalv(24) = "3"
                Case 1
                    campiConfSalv(24) = "4"
                Case 2
                    campiConfSalv(24) = "5"
                Case 3
                    campiConfSalv(24) = "6"
            End Select
        End If

        If RadioButton23.Checked Then campiConfSalv(25) = "0"
        If RadioButton24.Checked Then campiConfSalv(25) = "1"
        If RadioButton7.Checked Then campiConfSalv(25) = "2"
        ' SelectedIndex is an Integer that is converted implicitly to its decimal string, so no
        ' selection gives "-1".
        campiConfSalv(26) = ComboBox28.SelectedIndex

        ' Without "T", slot 27 holds the RadioButton33 Y/N. With "T", slot 27 holds the ComboBox32
        ' choice and the Y/N moves to slot 29.
        If Not Variabili.InfoStrumento.InstrModel.Contains("HD51") Then
            If Not Variabili.InfoStrumento.InstrModel.Contains("T") Then
                If GroupBox10.Enabled Then
                    If RadioButton33.Checked Then
                        campiConfSalv(27) = "Y"
                    Else
                        campiConfSalv(27) = "N"
                    End If
                Else
                    campiConfSalv(27) = "N"
                End If
            Else 'HD52-S-T uno dei pochi pluviometri che ha anche 2 barometri
                ' ComboBox32's text is compared with the two entries of
                ' Variabili.strUmTotalRainFall. Text that matches neither leaves slot 27 as
                ' Nothing.
                If ComboBox32.Text = Variabili.strUmTotalRainFall(0) Then
                    campiConfSalv(27) = "1"
                End If
                If ComboBox32.Text = Variabili.strUmTotalRainFall(1) Then
                    campiConfSalv(27) = "2"
                End If

                ' The value is scaled by 1000 and truncated toward zero, so 1.2345 becomes 1234.
                Dim value = NumericUpDown11.Value * 1000
                Dim intValue As Integer = CInt(Math.Truncate(value))
                campiConfSalv(28) = intValue.ToString


                If GroupBox10.Enabled Then
                    If RadioButton33.Checked Then
                        campiConfSalv(29) = "Y"
                    Else
                        campiConfSalv(29) = "N"
                    End If
                Else
                    campiConfSalv(29) = "N"
                End If

            End If
        End If
        ' HD51 models fill slots 27 to 32 here, after all the non-HD51 handling above.
        If Variabili.InfoStrumento.InstrModel.Contains("HD51") Then
            If GroupBox10.Enabled Then
                If RadioButton33.Checked Then 'buzzer
                    campiConfSalv(27) = "Y"
                Else
                    campiConfSalv(27) = "N"
                End If
            Else
                campiConfSalv(27) = "N"
            End If
            If RadioButton39.Checked Then 'uscita auxiliaryPower nuova chiamata perche la chiedono diversamente tra firmware e protocollo ISO
                campiConfSalv(28) = "1"
            Else
                campiConfSalv(28) = "0"
            End If

            ' Convert.ToInt32 rounds these Decimal values half to even. The two combo indices
            ' below are converted to strings implicitly, so no selection gives "-1".
            campiConfSalv(29) = System.Convert.ToInt32(NumericUpDown3.Value).ToString  'Power output voltage
            campiConfSalv(30) = System.Convert.ToInt32(NumericUpDown4.Value).ToString  'white screen delay
            campiConfSalv(31) = ComboBox5.SelectedIndex  'imperial/metric
            campiConfSalv(32) = ComboBox29.SelectedIndex  ' log interval
        End If
        Dim str As New System.Text.StringBuilder 'uso un stringbuilder perche lo sconsigliano per le concatenazioni a raffica
        ' If VerificoCampi rejects the fields, nothing is appended and strConf ends up empty, yet
        ' campiTx is still rebuilt below.
        If VerificoCampi(campiConfSalv) Then
            ' The layout is TextBox1's text followed by each slot, each item ending in ";". Text
            ' "A" with slots "0" and "500" gives "A;0;500;", and the trailing ";" is removed
            ' below.
            str.Append(TextBox1.Text & ";")
            For i As Integer = 0 To campiConfSalv.Length - 1
                Try
                    str.Append(campiConfSalv(i) & ";")
                Catch ex As Exception

                End Try
            Next
        End If
        ' This strConf is the class field, unlike the local variable of the same name in
        ' ParserConf.
        strConf = str.ToString
        strConf = strConf.Trim
        If strConf.EndsWith(";") Then strConf = strConf.Substring(0, strConf.Length - 1)


        ' Each command is a fixed prefix followed by the matching slot, so campiTx(i) pairs with
        ' campiConfSalv(i). For example, slot 1 holding "1000" gives "CWC1000".
        Variabili.campiTx(0) = "CGH" & campiConfSalv(0)
        Variabili.campiTx(1) = "CWC" & campiConfSalv(1)
        Variabili.campiTx(2) = "CWaL" & campiConfSalv(2)
        Variabili.campiTx(3) = "CWaM" & campiConfSalv(3)
        Variabili.campiTx(4) = "CGUV" & campiConfSalv(4)
        Variabili.campiTx(5) = "CGUT" & campiConfSalv(5)
        Variabili.campiTx(6) = "CGUP" & campiConfSalv(6)
        Variabili.campiTx(7) = "CAF10" & campiConfSalv(7)
        campiConfSalv(8) = campiConfSalv(7)
        Variabili.campiTx(8) = "CAF20" & campiConfSalv(8)
        Variabili.campiTx(9) = "CUM" & campiConfSalv(9)
        Variabili.campiTx(10) = "CU1A" & campiConfSalv(10)
        Variabili.campiTx(11) = "CU1B" & campiConfSalv(11)
        Variabili.campiTx(12) = "CU1D" & campiConfSalv(12)
        Variabili.campiTx(13) = "CU2R" & campiConfSalv(13)
        Variabili.campiTx(14) = "CU4B" & campiConfSalv(14)
        Variabili.campiTx(15) = "CU4I" & campiConfSalv(15)
        Variabili.campiTx(16) = "CU4M" & campiConfSalv(16)
        Variabili.campiTx(17) = "CU4R" & campiConfSalv(17)
        Variabili.campiTx(18) = "CU5A" & campiConfSalv(18)
        Variabili.campiTx(19) = "CU5B" & campiConfSalv(19)
        Variabili.campiTx(20) = "CU5I" & campiConfSalv(20)
        Variabili.campiTx(21) = "CU5M" & campiConfSalv(21)
        Variabili.campiTx(22) = "CU5W" & campiConfSalv(22)
        Variabili.campiTx(23) = "CU3A" & campiConfSalv(23)
        Variabili.campiTx(24) = "CU2B" & campiConfSalv(24)
        Variabili.campiTx(25) = "CAM" & campiConfSalv(25)
        Variabili.campiTx(26) = "CAH" & campiConfSalv(26)


        ' The prefixes from slot 27 onward depend on the model. "CC" carries the Y/N at slot 27
        ' without "T", and at slot 29 with "T".
        If Not Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            If Not Variabili.InfoStrumento.InstrModel.Contains("T") Then
                Variabili.campiTx(27) = "CC" & campiConfSalv(27)
            Else
                'HD52-S-T uno dei pochi pluviometri che ha anche 2 barometri
                'PTB210
                Variabili.campiTx(27) = "CGUR" & campiConfSalv(27)   'CGUR1 quindi solo uno viene usato CGUR2 no
                Variabili.campiTx(28) = "CRT" & campiConfSalv(28)
                Variabili.campiTx(29) = "CC" & campiConfSalv(29)
            End If

        End If

        ' HD51 models get their prefixes for slots 27 to 32 here, overwriting nothing set by the
        ' non-HD51 block.
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            Variabili.campiTx(27) = "CC" & campiConfSalv(27)
            Variabili.campiTx(28) = "CWgM" & campiConfSalv(28)
            Variabili.campiTx(29) = "CWgL" & campiConfSalv(29)
            Variabili.campiTx(30) = "CWgO" & campiConfSalv(30)
            Variabili.campiTx(31) = "CU2I" & campiConfSalv(31)
            Variabili.campiTx(32) = "CU2M" & campiConfSalv(32)
        End If
        Return salvataggio
    End Function

    ''' <summary>
    ''' Appends one code character for a display item to str, which is passed by reference. Items
    ''' are matched against localized texts from Dizionario.StringaTesto, so matching follows the
    ''' active language. An item that matches no case, or Nothing, appends nothing. The codes skip
    ''' "4" and mix digits with letters, so positions rather than values must be relied on.
    ''' </summary>
    Private Sub CostruisciStringa(ByRef str As String, ByVal item As String)
        Select Case item
            Case Dizionario.StringaTesto(1511) '"senza visualizzazione"
                str = str & "0"
            Case Dizionario.StringaTesto(1512) '"temperatura percepita"
                str = str & "1"
            Case Dizionario.StringaTesto(1513) '"minima temperatura dell’aria"
                str = str & "2"
            Case Dizionario.StringaTesto(1514) '"massima temperatura dell'aria"
                str = str & "3"
            Case Dizionario.StringaTesto(1515) '"temperatura trasduttore"
                str = str & "5"
            Case Dizionario.StringaTesto(1659) '"Patm"
                str = str & "6"
            Case Dizionario.StringaTesto(1516) '"precipitazione"
                str = str & "7"
            Case Dizionario.StringaTesto(1517) '"precipitazione istantanea"
                str = str & "8"
            Case Dizionario.StringaTesto(1518) '"temperatura del trasduttore"
                str = str & "T"
            Case Dizionario.StringaTesto(1519) '"umidità relativa"
                str = str & "C"
            Case Dizionario.StringaTesto(1520) '"evapotraspirazione di riferimento"
                str = str & "E"
            Case Dizionario.StringaTesto(1657) 'velocità e direzione del vento
                str = str & "S"
            Case Dizionario.StringaTesto(1658) '"velocità e direzione della raffica"
                str = str & "G"
        End Select
    End Sub

    ''' <summary>
    ''' Reads a configuration file, loads its first configuration line into the form through
    ''' LoadValue and returns LoadValue's result. An exception from ReadAllText is not caught here.
    ''' </summary>
    Private Function ParserConf(ByVal path As String) As Boolean
        Dim caricamento As Boolean = False


        Dim str As String = System.IO.File.ReadAllText(path)
        ' CRLF is collapsed to CR before splitting on CR, so files using CRLF or CR split into one
        ' line per element. A file that uses only LF stays a single element.
        str = str.Replace(ControlChars.CrLf, ControlChars.Cr)
        Dim temp() As String = str.Split(ControlChars.Cr)
        Dim strConf As String = ""

        Dim campiConfCaric() As String

        For i As Integer = 0 To temp.Length - 1
            ' The prefix test runs before Trim, so an indented "#" line is taken as configuration.
            ' An empty line is skipped.
            If Not temp(i).StartsWith("#") AndAlso temp(i).Trim <> "" Then
                If Not temp(i).StartsWith("/*#@") Then
                    strConf = temp(i).Trim
                    Exit For
                End If
            End If
        Next

        ' If no line qualifies, strConf is empty and Split returns one empty element, which
        ' LoadValue still receives.
        campiConfCaric = strConf.Split(";")

        caricamento = LoadValue(campiConfCaric)
        Return caricamento

    End Function


End Class
