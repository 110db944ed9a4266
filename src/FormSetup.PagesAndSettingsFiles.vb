' Code behind the setup form that switches between its setup pages, enables controls according to
' the instrument code, scrolls the main panel with the mouse wheel, and stores two small settings
' files in DirectoryIni. Ten header panels are routed through Seleziona, which highlights one
' header and shows its content panel while resetting the others. LeggiConfigurazione creates
' qfe_qnh.txt and resolution.txt with defaults when they are missing, loads them into shared
' variables and controls, and then raises fg_leggiSetup. InviaConfigurazione does the reverse, but
' only after SalvaConfigurazione succeeds, and ends by raising fg_invioSetup. Both routines set
' the wait cursor and do not restore it here.
Imports System.Globalization.CultureInfo
Imports CabLib
Imports System.IO
Imports System.Math
Imports HD52_3D_S.Variabili

Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form

#Region "Variabili"

    ''' <summary>
    ''' Builds a four-digit version code from a dotted version string by zero-padding the first two
    ''' parts to two digits each, so "3.15" gives "0315" and "1.2" gives "0102". A part longer than
    ''' two digits is not truncated, so "1.123" gives "01123". Any parts after the second are
    ''' ignored.
    ''' </summary>
    Private Function Get_FirmVer(Version As String) As String
        ' Version must contain at least one dot. With only one element, MemoString(1) raises an
        ' index exception.
        Dim MemoString() As String = Split(Version, ".")

        ' Int converts each part to a number and truncates it before the 00 format pads it.
        ' Non-numeric text in either part throws a conversion error.
        Return String.Format("{0:00}{1:00}", Int(MemoString(0)), Int(MemoString(1)))
    End Function


#End Region

#Region "Routine Setup"

    ''' <summary>
    ''' Enables or disables groups of controls based on InfoStrumento.InstrCode, so the form offers
    ''' only the options that apply to the connected instrument code. It must run after InstrCode is
    ''' known. Each call sets every affected control both ways, so calling it again after a code
    ''' change is enough.
    ''' </summary>
    Private Sub MascheraSetup()
        ' Parity decides GroupBox3. Odd codes enable it and even codes disable it. For example,
        ' code 25 enables it and code 18 disables it.
        If (InfoStrumento.InstrCode Mod 2 = 0) Then
            GroupBox3.Enabled = False
        Else
            GroupBox3.Enabled = True
        End If

        ' The Label15/ComboBox4 pair is enabled only for the listed codes and disabled for all
        ' others. Code 18 is even, so GroupBox3 is off, yet it is in this list and in the next
        ' one. Codes 25 and 29 are in this list only.
        If InfoStrumento.InstrCode = 4 Or InfoStrumento.InstrCode = 5 Or InfoStrumento.InstrCode = 8 Or InfoStrumento.InstrCode = 9 Or
            InfoStrumento.InstrCode = 12 Or InfoStrumento.InstrCode = 13 Or InfoStrumento.InstrCode = 14 Or InfoStrumento.InstrCode = 15 Or
            InfoStrumento.InstrCode = 18 Or InfoStrumento.InstrCode = 19 Or InfoStrumento.InstrCode = 25 Or
            InfoStrumento.InstrCode = 22 Or InfoStrumento.InstrCode = 23 Or InfoStrumento.InstrCode = 27 Or InfoStrumento.InstrCode = 29 Then
            Label15.Enabled = True
            ComboBox4.Enabled = True
        Else
            Label15.Enabled = False
            ComboBox4.Enabled = False
        End If

        ' A separate list controls the Label110/ComboBox32/Label111/NumericUpDown11 set. Codes 16
        ' to 23, 26 and 27 enable it. Code 18 therefore enables both this set and ComboBox4, while
        ' code 25 enables only ComboBox4.
        If (InfoStrumento.InstrCode = 16 Or InfoStrumento.InstrCode = 17 Or InfoStrumento.InstrCode = 18 Or InfoStrumento.InstrCode = 19 Or
            InfoStrumento.InstrCode = 20 Or InfoStrumento.InstrCode = 21 Or InfoStrumento.InstrCode = 22 Or InfoStrumento.InstrCode = 23 Or
            InfoStrumento.InstrCode = 26 Or InfoStrumento.InstrCode = 27) Then
            Label110.Enabled = True
            ComboBox32.Enabled = True
            Label111.Enabled = True
            NumericUpDown11.Enabled = True
        Else
            Label110.Enabled = False
            ComboBox32.Enabled = False
            Label111.Enabled = False
            NumericUpDown11.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows one setup page by number. The chosen header panel and label get ActiveCaption colours
    ''' and their content panel becomes visible. Every other header goes back to Control colours and
    ''' its content panel is hidden, so after any handled number exactly one page is visible. The
    ''' mapping is 1 to Panel3, 3 to Panel9, 4 to Panel10, 5 to Panel11, 6 to Panel13, 7 to Panel15,
    ''' 8 to Panel19, 9 to Panel20, 10 to Panel21 and 11 to Panel27. Any other value, including 2,
    ''' matches no case and changes nothing.
    ''' </summary>
    Private Sub Seleziona(num As Integer)
        Select Case num
            ' Each case repeats the full reset of the other nine headers. A new page needs its own
            ' case and a reset line in every existing case, or two pages can end up visible
            ' together.
            Case 10
                Panel5.BackColor = SystemColors.ActiveCaption
                Label77.ForeColor = SystemColors.ActiveCaptionText
                Panel21.Visible = True

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 6
                Panel12.BackColor = SystemColors.ActiveCaption
                Label24.ForeColor = SystemColors.ActiveCaptionText
                Panel13.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 1
                Panel2.BackColor = SystemColors.ActiveCaption
                Label1.ForeColor = SystemColors.ActiveCaptionText
                Panel3.Visible = True

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 3
                Panel6.BackColor = SystemColors.ActiveCaption
                Label6.ForeColor = SystemColors.ActiveCaptionText
                Panel9.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 4
                Panel7.BackColor = SystemColors.ActiveCaption
                Label7.ForeColor = SystemColors.ActiveCaptionText
                Panel10.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 5
                Panel8.BackColor = SystemColors.ActiveCaption
                Label8.ForeColor = SystemColors.ActiveCaptionText
                Panel11.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 7
                Panel14.BackColor = SystemColors.ActiveCaption
                Label37.ForeColor = SystemColors.ActiveCaptionText
                Panel15.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 8
                Panel16.BackColor = SystemColors.ActiveCaption
                Label47.ForeColor = SystemColors.ActiveCaptionText
                Panel19.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 9
                Panel17.BackColor = SystemColors.ActiveCaption
                Label49.ForeColor = SystemColors.ActiveCaptionText
                Panel20.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel23.BackColor = System.Drawing.SystemColors.Control
                Label83.ForeColor = System.Drawing.SystemColors.ControlText
                Panel27.Visible = False

            Case 11
                Panel23.BackColor = SystemColors.ActiveCaption
                Label83.ForeColor = SystemColors.ActiveCaptionText
                Panel27.Visible = True

                Panel2.BackColor = SystemColors.Control
                Label1.ForeColor = SystemColors.ControlText
                Panel3.Visible = False

                Panel6.BackColor = SystemColors.Control
                Label6.ForeColor = SystemColors.ControlText
                Panel9.Visible = False

                Panel7.BackColor = SystemColors.Control
                Label7.ForeColor = SystemColors.ControlText
                Panel10.Visible = False

                Panel8.BackColor = SystemColors.Control
                Label8.ForeColor = SystemColors.ControlText
                Panel11.Visible = False

                Panel12.BackColor = SystemColors.Control
                Label24.ForeColor = SystemColors.ControlText
                Panel13.Visible = False

                Panel14.BackColor = SystemColors.Control
                Label37.ForeColor = SystemColors.ControlText
                Panel15.Visible = False

                Panel5.BackColor = System.Drawing.SystemColors.Control
                Label77.ForeColor = System.Drawing.SystemColors.ControlText
                Panel21.Visible = False

                Panel16.BackColor = SystemColors.Control
                Label47.ForeColor = SystemColors.ControlText
                Panel19.Visible = False

                Panel17.BackColor = SystemColors.Control
                Label49.ForeColor = SystemColors.ControlText
                Panel20.Visible = False
        End Select
    End Sub
    ''' <summary>
    ''' Closes the form without calling InviaConfigurazione, so unsent changes in the controls are
    ''' not written to the settings files.
    ''' </summary>
    Private Sub button_2_Click(sender As Object, e As EventArgs) Handles Button_Exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each header panel and its label share one handler, so a click on either the panel background
    ''' or the caption text selects the same page.
    ''' </summary>
    Private Sub Panel2_Click(sender As Object, e As EventArgs) Handles Panel2.Click, Label1.Click
        Seleziona(1)
    End Sub

    Private Sub Panel6_Click(sender As Object, e As EventArgs) Handles Panel6.Click, Label6.Click
        Seleziona(3)
    End Sub

    Private Sub Panel7_Click(sender As Object, e As EventArgs) Handles Panel7.Click, Label7.Click
        Seleziona(4)
    End Sub

    Private Sub Panel8_Click(sender As Object, e As EventArgs) Handles Panel8.Click, Label8.Click
        Seleziona(5)
    End Sub

    Private Sub Panel12_Click(sender As Object, e As EventArgs) Handles Panel12.Click, Label24.Click
        Seleziona(6)
    End Sub

    Private Sub Panel14_Click(sender As Object, e As EventArgs) Handles Panel14.Click, Label37.Click
        Seleziona(7)
    End Sub

    Private Sub Panel16_Click(sender As Object, e As EventArgs) Handles Panel16.Click, Label47.Click
        Seleziona(8)
    End Sub

    ''' <summary>
    ''' Panel17, Panel5 and Panel23 also route their PictureBox icons to the same page number as the
    ''' panel.
    ''' </summary>
    Private Sub Panel17_Click(sender As Object, e As EventArgs) Handles Panel17.Click, PictureBox9.Click, Label49.Click
        Seleziona(9)
    End Sub

    Private Sub Panel5_Click(sender As Object, e As EventArgs) Handles Panel5.Click, PictureBox2.Click, Label77.Click
        Seleziona(10)
    End Sub

    Private Sub Panel23_Click(sender As Object, e As EventArgs) Handles Panel23.Click, PictureBox20.Click, Label83.Click
        Seleziona(11)
    End Sub
#End Region

    Private Sub FormSetup_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
    End Sub

    ''' <summary>
    ''' Scrolls Panel1 with the wheel even when the pointer is over the form rather than the panel.
    ''' Each notch moves the panel by Delta divided by 1.5, so a standard notch of 120 moves it 80
    ''' units.
    ''' </summary>
    Private Sub FormSetup_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
        ' A negative Delta means the wheel turned toward the user. The sign is read from the first
        ' character of the number's text, so -120 takes this branch and 120 takes the other.
        If e.Delta.ToString.Substring(0, 1) = "-" Then 'Verso in basso
            ' Subtracting a negative Delta raises the value, so from 100 with Delta -120 the new
            ' value is 180. If that would pass Maximum, the scroll position is left unchanged
            ' rather than clamped.
            If ((Panel1.VerticalScroll.Value - (e.Delta / 1.5) >= Panel1.VerticalScroll.Minimum) And
            (Panel1.VerticalScroll.Value - (e.Delta / 1.5) <= Panel1.VerticalScroll.Maximum)) Then
                Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Value - (e.Delta / 1.5)
            End If
        Else 'Verso in alto
            ' The same expression is used for upward turns, where a positive Delta lowers the
            ' value. From 200 with Delta 120 the new value is 120.
            If ((Panel1.VerticalScroll.Value - (e.Delta / 1.5) >= Panel1.VerticalScroll.Minimum) And
            (Panel1.VerticalScroll.Value - (e.Delta / 1.5) <= Panel1.VerticalScroll.Maximum)) Then
                Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Value - (e.Delta / 1.5)
            Else
                ' When an upward turn would go below Minimum, the value is clamped instead of
                ' ignored. From 50 with Delta 120 the computed -30 becomes Minimum, so the panel
                ' reaches the top exactly.
                Panel1.VerticalScroll.Value = Panel1.VerticalScroll.Minimum
            End If
        End If
    End Sub
#Region " INVIO - CONFIGURAZIONE "

    ''' <summary>
    ''' Copies the form's values into the shared variables and the two settings files, then flags
    ''' that the setup is to be sent. Nothing happens unless SalvaConfigurazione returns True, so a
    ''' failed save writes no files and leaves fg_invioSetup unchanged.
    ''' </summary>
    Private Sub InviaConfigurazione()
        If (SalvaConfigurazione()) Then
            Level_airport = NumericUpDown2.Value
            Level_sensor = NumericUpDown1.Value

            ' Levels are stored as whole hundredths. For example, 1000.00 becomes 100000 and 30.00
            ' becomes 3000. This keeps the file free of decimal separators and matches the
            ' division by 100 in LeggiConfigurazione.
            Dim mlevel_airport As String = Convert.ToInt64(((Level_airport * 100))).ToString
            Dim mlevel_sensor As String = Convert.ToInt64(((Level_sensor * 100))).ToString

            ' The file format is airport level, then sensor level, separated by a semicolon. It is
            ' overwritten whole each time, and LeggiConfigurazione reads the fields in this order.
            File.WriteAllText(DirectoryIni & "qfe_qnh.txt", mlevel_airport & ";" & mlevel_sensor)

            decimali_ms = NumericUpDown_res_ms.Value
            decimali_cms = NumericUpDown_res_cms.Value
            decimali_kmh = NumericUpDown_res_kmh.Value
            decimali_knots = NumericUpDown_res_knots.Value
            decimali_mph = NumericUpDown_res_mph.Value
            decimali_hPa = NumericUpDown_res_hPa.Value
            decimali_mmHg = NumericUpDown_res_mmHg.Value
            decimali_inchHg = NumericUpDown_res_inchHg.Value
            decimali_mmH2O = NumericUpDown_res_mmH2O.Value
            decimali_inchH2O = NumericUpDown_res_inchH2O.Value
            decimali_atm = NumericUpDown_res_atm.Value
            decimali_C = NumericUpDown_res_C.Value
            decimali_F = NumericUpDown_res_F.Value

            ' Writes all thirteen resolutions in a fixed order, from ms through to F.
            ' LeggiConfigurazione reads them back by position, so adding a unit or reordering them
            ' must change both routines and the default string together.
            File.WriteAllText(DirectoryIni & "resolution.txt", decimali_ms.ToString & ";" & decimali_cms.ToString & ";" & decimali_kmh.ToString & ";" & decimali_knots.ToString & ";" & decimali_mph.ToString & ";" & decimali_hPa.ToString & ";" & decimali_mmHg.ToString & ";" & decimali_inchHg.ToString & ";" & decimali_mmH2O.ToString & ";" & decimali_inchH2O.ToString & ";" & decimali_atm.ToString & ";" & decimali_C.ToString & ";" & decimali_F.ToString)


            ' Maps the connection type text to 0, 1 or 2. Any other text matches no case and
            ' leaves tipoConnConfigurazione at its previous value.
            Select Case ComboBox1.Text
                Case "RS232"
                    tipoConnConfigurazione = 0
                Case "RS485"
                    tipoConnConfigurazione = 1
                Case "RS422"
                    tipoConnConfigurazione = 2
            End Select


            ' The wait cursor is set here together with fg_invioSetup. This routine does not
            ' restore the cursor.
            Me.Cursor = Cursors.WaitCursor
            fg_invioSetup = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Loads the two settings files into the shared variables and the form's controls, then raises
    ''' fg_leggiSetup. Each file is created with defaults first if it is missing, so the reads that
    ''' follow always find a file.
    ''' </summary>
    Private Sub LeggiConfigurazione()
        Dim qfe_qnh As String
        ' The default "100000;3000" reads back as airport level 1000 and sensor level 30 after the
        ' division by 100.
        If (Not File.Exists(DirectoryIni & "qfe_qnh.txt")) Then
            File.WriteAllText(DirectoryIni & "qfe_qnh.txt", "100000;3000")
        End If
        qfe_qnh = ""
        qfe_qnh = File.ReadAllText(DirectoryIni & "qfe_qnh.txt")
        ' Trim removes a trailing newline or spaces, which would otherwise end up in the last
        ' field and break its conversion.
        qfe_qnh = qfe_qnh.Trim

        Dim sVal() As String = qfe_qnh.Split(";")
        ' Reverses the hundredths encoding, so 100000 gives 1000. A file with no semicolon makes
        ' sVal(1) raise an index exception, and non-numeric text makes Convert.ToDecimal throw.
        Level_airport = Convert.ToDouble(Convert.ToDecimal(sVal(0))) / 100
        Level_sensor = Convert.ToDouble(Convert.ToDecimal(sVal(1))) / 100



        ' NumericUpDown raises an exception when Value is outside its Minimum and Maximum, so a
        ' stored level beyond the control's range stops the load at this point.
        NumericUpDown2.Value = Convert.ToDecimal(Level_airport)
        NumericUpDown1.Value = Convert.ToDecimal(Level_sensor)


        Dim resolution As String
        If (Not File.Exists(DirectoryIni & "resolution.txt")) Then
            ' The default string holds thirteen fields: ms 2, cms 0, kmh through C 1, and F 2.
            ' This is the same order InviaConfigurazione writes.
            File.WriteAllText(DirectoryIni & "resolution.txt", "2;0;1;1;1;1;1;1;1;1;1;1;2")
        End If
        resolution = ""
        resolution = File.ReadAllText(DirectoryIni & "resolution.txt")
        resolution = resolution.Trim

        ' sVal is reused for the second file. A file with fewer than thirteen fields raises an
        ' index exception at the first missing position.
        sVal = resolution.Split(";")


        decimali_ms = Convert.ToDecimal(sVal(0))
        decimali_cms = Convert.ToDecimal(sVal(1))
        decimali_kmh = Convert.ToDecimal(sVal(2))
        decimali_knots = Convert.ToDecimal(sVal(3))
        decimali_mph = Convert.ToDecimal(sVal(4))
        decimali_hPa = Convert.ToDecimal(sVal(5))
        decimali_mmHg = Convert.ToDecimal(sVal(6))
        decimali_inchHg = Convert.ToDecimal(sVal(7))
        decimali_mmH2O = Convert.ToDecimal(sVal(8))
        decimali_inchH2O = Convert.ToDecimal(sVal(9))
        decimali_atm = Convert.ToDecimal(sVal(10))
        decimali_C = Convert.ToDecimal(sVal(11))
        decimali_F = Convert.ToDecimal(sVal(12))


        ' The shared variables are assigned before the controls. A value outside a control's range
        ' throws here, after the variables already hold the file's values.
        NumericUpDown_res_ms.Value = decimali_ms
        NumericUpDown_res_cms.Value = decimali_cms
        NumericUpDown_res_kmh.Value = decimali_kmh
        NumericUpDown_res_knots.Value = decimali_knots
        NumericUpDown_res_mph.Value = decimali_mph
        NumericUpDown_res_hPa.Value = decimali_hPa
        NumericUpDown_res_mmHg.Value = decimali_mmHg
        NumericUpDown_res_inchHg.Value = decimali_inchHg
        NumericUpDown_res_mmH2O.Value = decimali_mmH2O
        NumericUpDown_res_inchH2O.Value = decimali_inchH2O
        NumericUpDown_res_atm.Value = decimali_atm
        NumericUpDown_res_C.Value = decimali_C
        NumericUpDown_res_F.Value = decimali_F

        ' fg_let is cleared before fg_leggiSetup is raised, so both flags change together at the
        ' end of a successful load. The wait cursor is set with them and is not restored in this
        ' routine.
        fg_let = False

        Me.Cursor = Cursors.WaitCursor
        fg_leggiSetup = True

    End Sub
    Private Sub Set_SetupStrumento()

    End Sub


End Class
