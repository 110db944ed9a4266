' Checks whether an array of string fields describing an instrument's setup holds acceptable
' values, field by field. It returns False at the first field that fails to parse or falls outside
' its allowed set, and True only when every checked field passes. The current variant picks the
' expected field count and some per-index rules from the model string in
' Variabili.InfoStrumento.InstrModel (HD51 prefix or not), while the older variant expects exactly
' 27 fields with fixed rules. Numeric fields go through Integer.TryParse with the current culture,
' and single-character fields are tested by character code. The current variant also writes
' trimmed text back into some elements of the caller's array.
#Region " Imports "

Imports System.Globalization
Imports Microsoft.VisualBasic.CompilerServices
Imports CabLib

#End Region ' Imports

Partial Public Class FormSetup
    Inherits Form


#Region " Verify instrument charge "

    'ripeto qui tutta la programmazione dello strumento,
    'se i campi sono 34 allora è uno strumento che ha la gestione della testa CXDR
    '(alimentazione e selezione bit), con la release 1.04 della DLL
    '------------------------------------------------------------------------------
    Private Function VerificoCampi(ByVal campi() As String) As Boolean
        ' Models whose name starts with HD51 use a different layout: 33 or 34 fields, against 28
        ' or 30 for every other model. The same prefix test is repeated below to pick the
        ' model-specific checks at index 2 and from index 24 onward.
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            ' The empty Then branch lets an accepted count fall through, and any other count is
            ' refused before an index is read. This keeps the fixed indexes below in range: the
            ' HD51 path reads up to index 32, so 33 fields is its minimum.
            If campi.Length = 34 OrElse campi.Length = 33 Then Else Return False
        Else
            ' For the other models, 28 fields end with the pump enable flag at index 27, and 30
            ' fields put the start pump procedure and timeout before that flag; a 29-field array
            ' is refused.
            If campi.Length = 28 OrElse campi.Length = 30 Then Else Return False
        End If

        ' valore is reused by every TryParse below, retval holds each parse result and car holds
        ' the character code for the single-character fields.
        Dim retval As Boolean
        Dim valore As Integer
        Dim car As Byte

        ' 00 Probe power ON/OFF
        retval = Integer.TryParse(campi(0), NumberStyles.Integer, Nothing, valore)
        ' Integer.TryParse with NumberStyles.Integer and no provider uses the current culture,
        ' tolerates surrounding white space and a leading sign, and rejects empty text, decimals
        ' such as 1.5 and values beyond Integer range, so any of these fails the whole check.
        If retval = False Then Return False
        If Not (valore = 0 OrElse valore = 1) Then Return False
        '-----------------------------------------------------
        ' 1 Power manager time
        retval = Integer.TryParse(campi(1), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Inclusive range: 0 and 1000 pass and 1001 fails, while "1,000" already fails the parse
        ' because NumberStyles.Integer allows no thousands separator.
        If valore < 0 Or valore > 1000 Then Return False
        '-----------------------------------------------------
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
            '2 Power manager time interval
            retval = Integer.TryParse(campi(2), NumberStyles.Integer, Nothing, valore)
            If retval = False Then Return False
            ' For HD51 the value at index 2 must lie in 1..600.
            If valore < 1 Or valore > 600 Then Return False
        Else
            '2 Virtual odometer (only on HD52-3D)
            retval = Integer.TryParse(campi(2), NumberStyles.Integer, Nothing, valore)
            ' Other models only need index 2 to parse as an integer; any value, negative ones
            ' included, is accepted.
            If retval = False Then Return False
        End If
        '-----------------------------------------------------
        ' 3 Alarm raising enable on power off
        retval = Integer.TryParse(campi(3), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If Not (valore = 0 OrElse valore = 1) Then Return False
        '-----------------------------------------------------
        ' 4 Sample calculation time
        retval = Integer.TryParse(campi(4), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 5 Then Return False '[1..5] 0,25 .. 2,0
        '-----------------------------------------------------
        ' 5 1 = MG-Y 2 = 1/4 MG-G
        retval = Integer.TryParse(campi(5), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 2 Then Return False
        '-----------------------------------------------------
        ' 6 Measure unit for methane
        retval = Integer.TryParse(campi(6), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 6 Then Return False
        '-----------------------------------------------------
        ' 7 Measure unit for hydrogen
        retval = Integer.TryParse(campi(7), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Hydrogen here and oxygen below accept 0 to 6 except 3, while the carbon dioxide unit
        ' accepts 0 to 5 with 3 included.
        Select Case valore
            Case 0, 1, 2, 4, 5, 6
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        ' 8 Measure unit for Oxygen 
        retval = Integer.TryParse(campi(8), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 4, 5, 6
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        ' 9 Measure unit for Carbon Dioxide
        retval = Integer.TryParse(campi(9), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 3, 4, 5
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '10 Language
        ' An empty field has no character to test and is refused.
        If campi(10) = "" Then Return False
        ' Asc returns the code of the first character only, so a longer string is judged by that
        ' character: "It" gives 73 and passes. The four tests below keep ASCII digits 48-57,
        ' capitals 65-90 and lowercase 97-122, so "?" (63) falls in the 58-64 gap and "_" (95) in
        ' the 91-96 gap, and both are refused.
        car = Convert.ToByte(Asc(campi(10)))
        If car < 48 Then Return False
        If car > 122 Then Return False
        If car > 57 AndAlso car < 65 Then Return False
        If car > 90 AndAlso car < 97 Then Return False
        '-----------------------------------------------------
        '11 Bit configuration
        retval = Integer.TryParse(campi(11), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Only 3 through 7 pass; 0, 1, 2 and anything above 7 are refused.
        Select Case valore
            Case 3, 4, 5, 6, 7
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '12 Alarm 5 detector 1,2 => programmazioni disponibili
        Dim st As String
        Dim st2() As Char
        ' Every character of index 12 must be a digit from 0 to 8 or one of T, C, E, S and G. For
        ' example "12TC" passes and "129" fails on the 9, while an empty string passes because the
        ' loop runs zero times.
        st = campi(12)
        st2 = st.ToCharArray
        For a As Integer = 0 To st2.Length - 1
            If st2(a) <> Convert.ToChar("0") AndAlso
                st2(a) <> Convert.ToChar("1") AndAlso
                st2(a) <> Convert.ToChar("2") AndAlso
                st2(a) <> Convert.ToChar("3") AndAlso
                st2(a) <> Convert.ToChar("4") AndAlso
                st2(a) <> Convert.ToChar("5") AndAlso
                st2(a) <> Convert.ToChar("6") AndAlso
                st2(a) <> Convert.ToChar("7") AndAlso
                st2(a) <> Convert.ToChar("8") AndAlso
                st2(a) <> Convert.ToChar("T") AndAlso
                st2(a) <> Convert.ToChar("C") AndAlso
                st2(a) <> Convert.ToChar("E") AndAlso
                st2(a) <> Convert.ToChar("S") AndAlso
                st2(a) <> Convert.ToChar("G") Then Return False
        Next
        '-----------------------------------------------------
        '13 Alarm 5 maximum duration 1 to 3600
        retval = Integer.TryParse(campi(13), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 3600 Then Return False
        '-----------------------------------------------------
        '14 Detection Logic (concentration)
        retval = Integer.TryParse(campi(14), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 7 Then Return False
        '-----------------------------------------------------
        '15 Programmed position: 2= open (NC Logic) (outdated)
        '                        1= stop
        '                        0= close (NO Logic)
        retval = Integer.TryParse(campi(15), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Accepts exactly the three positions 0, 1 and 2.
        If valore < 0 Or valore > 2 Then Return False
        '-----------------------------------------------------
        '16 Number of pulses to command the closing
        retval = Integer.TryParse(campi(16), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 0 Or valore > 5 Then Return False
        '-----------------------------------------------------
        '17 Radio modem address low byte
        retval = Integer.TryParse(campi(17), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 255 Then Return False
        '-----------------------------------------------------
        '18 Number of the specific master
        retval = Integer.TryParse(campi(18), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' The range stops at 247, not at 255 like the address at index 17.
        If valore < 1 Or valore > 247 Then Return False
        '-----------------------------------------------------
        '19 Type of network used
        retval = Integer.TryParse(campi(19), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Same accepted set as the bit configuration at index 11.
        Select Case valore
            Case 3, 4, 5, 6, 7
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '20 Function of the output alarm 3,4
        retval = Integer.TryParse(campi(20), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '21 Horn intermittence (outdated)
        retval = Integer.TryParse(campi(21), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 3, 4, 5
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '22 Display backlight power ON/ND
        retval = Integer.TryParse(campi(22), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If Not (valore = 0 OrElse valore = 1) Then Return False
        '-----------------------------------------------------
        ' 23 Type of detector-   A = H2,  B = %vol
        If campi(23) = "" Then Return False
        ' Same first-character test as index 10: only an ASCII digit or letter passes.
        car = Convert.ToByte(Asc(campi(23)))
        If car < 48 Then Return False
        If car > 122 Then Return False
        If car > 57 AndAlso car < 65 Then Return False
        If car > 90 AndAlso car < 97 Then Return False
        '-----------------------------------------------------
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then

            ' 14 Detection Logic (concentration)
            retval = Integer.TryParse(campi(14), NumberStyles.Integer, Nothing, valore)
            If retval = False Then Return False
            If valore < 1 Or valore > 7 Then Return False

        Else
            ' 24 Methane gas unit
            retval = Integer.TryParse(campi(24), NumberStyles.Integer, Nothing, valore)
            If retval = False Then Return False

            ' Non-HD51 models accept only 3 to 6 at index 24, so 1 and 2, which are valid for the
            ' methane unit at index 6, are refused here.
            Select Case valore
                Case 3, 4, 5, 6
                Case Else : Return False
            End Select

        End If
        '-----------------------------------------------------
        '25 Type of oxygen correction
        retval = Integer.TryParse(campi(25), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '26 Language
        retval = Integer.TryParse(campi(26), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            ' 0 to 17 inclusive; the older check stops at 11.
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17
            Case Else : Return False
        End Select

        ' The empty Then branch skips the pump fields for HD51, whose indexes 28 to 32 are checked
        ' in the next block.
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then
        Else
            ' Given the length check at the top, more than 28 fields here means exactly 30.
            If campi.Length > 28 Then

                '27 Start pump procedure
                campi(27) = campi(27).Trim
                ' An array is passed as a reference even ByVal, so the trimmed text stays in the
                ' caller's array. After trimming only "1" or "2" passes.
                If campi(27) <> "1" AndAlso campi(27) <> "2" Then Return False

                '28 Start pump timeout
                campi(28) = campi(28).Trim
                retval = Integer.TryParse(campi(28), NumberStyles.Integer, Nothing, valore)
                If retval = False Then Return False
                ' Inclusive timeout range: 50 and 1599 pass, while 49 and 1600 fail.
                If valore < 50 Or valore > 1599 Then Return False

                '29 Enable or Disable the start pump procedure
                campi(29) = campi(29).Trim
                ' Five spellings of the flag are accepted: 1, -1, 0, N or Y. Anything else, such
                ' as "yes" or an empty string, fails.
                If campi(29) <> "1" AndAlso campi(29) <> "-1" AndAlso
                        campi(29) <> "0" AndAlso campi(29) <> "N" AndAlso campi(29) <> "Y" Then Return False
            Else

                '27 Enable or Disable the start pump procedure
                campi(27) = campi(27).Trim
                ' With 28 fields the flag is the last element, index 27, and takes the same five
                ' spellings.
                If campi(27) <> "1" AndAlso campi(27) <> "-1" AndAlso
                         campi(27) <> "0" AndAlso campi(27) <> "N" AndAlso campi(27) <> "Y" Then Return False
            End If
        End If

        ' HD51 only: indexes 28 to 32 carry the model's extra settings, and with 34 fields the
        ' element at index 33 is not examined.
        If Variabili.InfoStrumento.InstrModel.StartsWith("HD51") Then

            '30 Attivazione allarme 4F / nessuno
            campi(28) = campi(28).Trim
            ' After trimming only "0" or "1" passes; the trimmed value is written back like the
            ' pump fields above.
            If campi(28) <> "0" AndAlso campi(28) <> "1" Then Return False

            '31 Tipo di contenitore per casnifras
            campi(29) = campi(29).Trim
            retval = Integer.TryParse(campi(29), NumberStyles.Integer, Nothing, valore)
            If retval = False Then Return False
            ' Inclusive range: 1 to 100.
            If valore < 1 Or valore > 100 Then Return False

            '32 Fondo scala gas
            campi(30) = campi(30).Trim
            retval = Integer.TryParse(campi(30), NumberStyles.Integer, Nothing, valore)
            If retval = False Then Return False
            ' Inclusive range: 1 to 600, the same bounds as index 2 on HD51.
            If valore < 1 Or valore > 600 Then Return False

            '33 Tipo CH4
            campi(31) = campi(31).Trim
            retval = Integer.TryParse(campi(31), NumberStyles.Integer, Nothing, valore)
            If retval = False Then Return False
            Select Case valore
                Case 0, 1, 2 'MOL, C-MOL, EX
                Case Else : Return False
            End Select

            '34 Intermittenza per CH4
            retval = Integer.TryParse(campi(32), NumberStyles.Integer, Nothing, valore)
            ' Index 32 is parsed without a Trim and is not written back; TryParse already skips
            ' surrounding white space.
            If retval = False Then Return False
            Select Case valore 'continua, lenta, media, rapida, molto rapida
                Case 0, 1, 2, 3, 4, 5
                Case Else : Return False
            End Select

        End If

        ' Reached only when every checked field has passed.
        Return True

    End Function
    '-----------------------------------------------------------------------------
    Private Function VerificoCampi_Old(ByVal campi() As String) As Boolean
        ' Fixed 27-field layout with no model dependence. Compared with VerificoCampi it allows
        ' only 1..9 at index 2, leaves 5, S and G out of the index 12 character set, always checks
        ' index 24 and caps the language at 11. It never trims or writes back any element.
        If campi.Length <> 27 Then Return False
        Dim retval As Boolean
        Dim valore As Integer
        Dim car As Byte

        ' 00 Probe power ON/OFF
        retval = Integer.TryParse(campi(0), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If Not (valore = 0 OrElse valore = 1) Then Return False
        '-----------------------------------------------------
        ' 1 Power manager time
        retval = Integer.TryParse(campi(1), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 0 Or valore > 1000 Then Return False
        '-----------------------------------------------------
        ' 2 Power manager time interval
        retval = Integer.TryParse(campi(2), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Narrower than the 1..600 accepted for HD51 in VerificoCampi: 10 fails here.
        If valore < 1 Or valore > 9 Then Return False
        '-----------------------------------------------------
        ' 3 Alarm raising enable on power off
        retval = Integer.TryParse(campi(3), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If Not (valore = 0 OrElse valore = 1) Then Return False
        '-----------------------------------------------------
        ' 4 Sample calculation time
        retval = Integer.TryParse(campi(4), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 5 Then Return False '[1..5] 0,25 .. 2,0
        '-----------------------------------------------------
        ' 5 1 = MG-Y 2 = 1/4 MG-G
        retval = Integer.TryParse(campi(5), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 2 Then Return False
        '-----------------------------------------------------
        ' 6 Measure unit for methane
        retval = Integer.TryParse(campi(6), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 6 Then Return False
        '-----------------------------------------------------
        ' 7 Measure unit for hydrogen
        retval = Integer.TryParse(campi(7), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 4, 5, 6
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        ' 8 Measure unit for Oxygen 
        retval = Integer.TryParse(campi(8), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 4, 5, 6
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        ' 9 Measure unit for Carbon Dioxide
        retval = Integer.TryParse(campi(9), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 3, 4, 5
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '10 Language
        If campi(10) = "" Then Return False
        ' Same first-character code test as in VerificoCampi: only ASCII digits and letters pass.
        car = Convert.ToByte(Asc(campi(10)))
        If car < 48 Then Return False
        If car > 122 Then Return False
        If car > 57 AndAlso car < 65 Then Return False
        If car > 90 AndAlso car < 97 Then Return False
        '-----------------------------------------------------
        '11 Bit configuration
        retval = Integer.TryParse(campi(11), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 3, 4, 5, 6, 7
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '12 Alarm 5 detector 1,2 => programmazioni disponibili
        Dim st As String
        Dim st2() As Char
        ' Allowed characters are 0-4, 6-8, T, C and E, so "15" fails on the 5 and "S" fails, while
        ' an empty string still passes.
        st = campi(12)
        st2 = st.ToCharArray
        For a As Integer = 0 To st2.Length - 1
            If st2(a) <> Convert.ToChar("0") AndAlso
                st2(a) <> Convert.ToChar("1") AndAlso
                st2(a) <> Convert.ToChar("2") AndAlso
                st2(a) <> Convert.ToChar("3") AndAlso
                st2(a) <> Convert.ToChar("4") AndAlso
                st2(a) <> Convert.ToChar("6") AndAlso
                st2(a) <> Convert.ToChar("7") AndAlso
                st2(a) <> Convert.ToChar("8") AndAlso
                st2(a) <> Convert.ToChar("T") AndAlso
                st2(a) <> Convert.ToChar("C") AndAlso
                st2(a) <> Convert.ToChar("E") Then Return False
        Next
        '-----------------------------------------------------
        '13 Alarm 5 maximum duration 1 to 3600
        retval = Integer.TryParse(campi(13), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 3600 Then Return False
        '-----------------------------------------------------
        '14 Detection Logic (concentration)
        retval = Integer.TryParse(campi(14), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 7 Then Return False
        '-----------------------------------------------------
        '15 Programmed position: 2= open (NC Logic) (outdated)
        '                        1= stop
        '                        0= close (NO Logic)
        retval = Integer.TryParse(campi(15), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 0 Or valore > 2 Then Return False
        '-----------------------------------------------------
        '16 Number of pulses to command the closing
        retval = Integer.TryParse(campi(16), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 0 Or valore > 5 Then Return False
        '-----------------------------------------------------
        '17 Radio modem address low byte
        retval = Integer.TryParse(campi(17), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 255 Then Return False
        '-----------------------------------------------------
        '18 Number of the specific master
        retval = Integer.TryParse(campi(18), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If valore < 1 Or valore > 247 Then Return False
        '-----------------------------------------------------
        '19 Type of network used
        retval = Integer.TryParse(campi(19), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 3, 4, 5, 6, 7
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '20 Function of the output alarm 3,4
        retval = Integer.TryParse(campi(20), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '21 Horn intermittence (outdated)
        retval = Integer.TryParse(campi(21), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2, 3, 4, 5
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '22 Display backlight power ON/ND
        retval = Integer.TryParse(campi(22), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        If Not (valore = 0 OrElse valore = 1) Then Return False
        '-----------------------------------------------------
        ' 23 Type of detector-   A = H2,  B = %vol
        If campi(23) = "" Then Return False
        car = Convert.ToByte(Asc(campi(23)))
        If car < 48 Then Return False
        If car > 122 Then Return False
        If car > 57 AndAlso car < 65 Then Return False
        If car > 90 AndAlso car < 97 Then Return False
        '-----------------------------------------------------
        '24 Methane gas unit
        retval = Integer.TryParse(campi(24), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        ' Checked for every instrument here, with 3 to 6 accepted.
        Select Case valore
            Case 3, 4, 5, 6
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '25 Type of oxygen correction
        retval = Integer.TryParse(campi(25), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            Case 0, 1, 2
            Case Else : Return False
        End Select
        '-----------------------------------------------------
        '26 Language
        retval = Integer.TryParse(campi(26), NumberStyles.Integer, Nothing, valore)
        If retval = False Then Return False
        Select Case valore
            ' 0 to 11 only, so 12 to 17, which VerificoCampi accepts, fail here.
            Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
            Case Else : Return False
        End Select
        ' Reached only when all 27 fields have passed.
        Return True
    End Function
    '--------------------------------------------------------------------------------


#End Region ' Verify instrument charge

End Class
