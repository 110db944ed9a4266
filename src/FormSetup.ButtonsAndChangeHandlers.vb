' Runs the setup form's buttons and its change tracking. Load Cfg opens a .txt file and passes it
' to ParserConf. Save Cfg writes strConf, after a header line chosen by instrument model, once
' SalvaConfigurazione returns True. Apply calls InviaConfigurazione, and Reload calls
' LeggiConfigurazione, which also runs when the form is first shown. Every change handler returns
' at once while fg_load is True; otherwise it shows a marker picture beside the changed group,
' enables Button_Apply and sets fg_modifyvalue. A new air-speed unit is stored in umW_tmp first,
' then the analog-output list and the wind threshold are rebuilt in that unit.
Imports System.Array
Imports System.Math
Imports System
Imports System.IO
Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can attach to them; RadioButton15 picks
    ''' Label5's text, and RadioButton32 feeds fg_bussola.
    ''' </summary>
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RadioButton32 As System.Windows.Forms.RadioButton


#Region "BTN"
    ''' <summary>
    ''' Loads a configuration file; the dialog starts in DirectoryDati and offers only *.txt files,
    ''' titled with dictionary text 1546.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button_Load_Cfg.Click
        With OpenFileDialog1
            .FileName = "*.txt"
            .InitialDirectory = DirectoryDati
            .Filter = Dizionario.StringaTesto(1546) & " (*.txt)|*.txt"
            .FilterIndex = 1
            .Title = Dizionario.StringaTesto(1546)
        End With
        ' Cancelling or closing the dialog leaves the form and its state untouched.
        If OpenFileDialog1.ShowDialog <> Windows.Forms.DialogResult.OK Then : Exit Sub
        End If
        Try
            Dim finf As New System.IO.FileInfo(OpenFileDialog1.FileName)
            ' The extension test ignores case, as the dialog's filter does.
            If finf.Extension.ToLower = ".txt" Then
                ' ParserConf's return value does not change the flow: any .txt file that was read
                ' enables Apply, so the loaded values can be sent with InviaConfigurazione.
                If Not ParserConf(OpenFileDialog1.FileName) Then
                End If
                Button_Apply.Enabled = True
            End If

        Catch ex As Exception
            ' Any exception from FileInfo or ParserConf ends up here as a warning box built from
            ' dictionary texts 586 and 587.
            MessageBox.Show(Dizionario.StringaTesto(586), Dizionario.StringaTesto(587), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Saves the configuration; strsernum starts empty, so the dialog suggests no file name.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button_Save_Cfg.Click
        Dim strsernum As String = ""

        ' If SalvaConfigurazione returns False, the save dialog never opens and the explorer trees
        ' are not refreshed.
        If Not SalvaConfigurazione() Then
            Exit Sub
        End If


        With SaveFileDialog1
            .InitialDirectory = DirectoryDati
            .DefaultExt = "txt"
            .FileName = strsernum
            .Filter = Dizionario.StringaTesto(1546) & " (*.txt)|*.txt"

            .FilterIndex = 1
            .OverwritePrompt = True
            .Title = Dizionario.StringaTesto(1546)
        End With
        ' OverwritePrompt asks before replacing a file, and DefaultExt adds .txt when the user
        ' types no extension.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                strsernum = SaveFileDialog1.FileName
                ' The dialog returns a full path, and Path.Combine returns a rooted second
                ' argument unchanged, so MyDocuments would only be used for a relative name.
                Dim s As String = (System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, strsernum))
                Dim iniSern As String = ""
                ' The header is the HD51 identification string only for models starting with
                ' "HD51"; any other model, empty included, gets the HD52 string.
                If InfoStrumento.InstrModel.StartsWith("HD51") Then
                    iniSern = stringaDiRiconoscimento_HD51
                Else
                    iniSern = stringaDiRiconoscimento_HD52
                End If
                iniSern += vbCrLf
                iniSern += strConf
                ' Writes header, CRLF, then strConf; append is False, so an existing file is
                ' replaced rather than extended.
                My.Computer.FileSystem.WriteAllText(s, iniSern, False)
            Catch ex As Exception
                ' A write failure is passed to the caller instead of being shown as a message,
                ' unlike in the load handler.
                Throw ex
            End Try

        End If
        ' Each explorer tree on MDIParent1 that has a selected item is refreshed, whether or not
        ' the save dialog was confirmed.
        If MDIParent1.ExpTree1.SelectedItem IsNot Nothing Then
            MDIParent1.ExpTree1.Refresh()
        End If
        If MDIParent1.ExpTree2.SelectedItem IsNot Nothing Then
            MDIParent1.ExpTree2.Refresh()
        End If
    End Sub

    Private Sub Button_1_Click(sender As Object, e As EventArgs) Handles Button_Apply.Click

        ' Apply is disabled before sending, so it stays off until a change handler or a file load
        ' enables it again.
        Button_Apply.Enabled = False

        InviaConfigurazione()


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button_Reload.Click

        ' Reload is disabled before the read starts.
        Button_Reload.Enabled = False

        LeggiConfigurazione()
    End Sub
#End Region
#Region "COMBO"


    ''' <summary>
    ''' Converts the wind threshold in NumericUpDown5 from the unit shown in Label78 to the unit in
    ''' umW_tmp by way of m/s, and sets its range, decimals and step for the new unit. Example: 10
    ''' knots / 1.9438 = 5.1446 m/s, then × 2.2369 = 11.508 mph. Every unit's maximum is 10 m/s
    ''' converted: 1000 cm/s, 36 km/h, 19.438 knots, 22.369 mph.
    ''' </summary>
    Public Sub SetSogliaVento()
        Dim decN As Integer = 0
        Dim incN As Decimal = 0D
        Dim minN As Decimal = 0D
        Dim maxN As Decimal = 0D
        Dim u_ind_new As String = umW_tmp
        ' Label78 holds the unit the current value is expressed in; it must be read here, before
        ' it is overwritten further down.
        Dim u_ind_old As String = Label78.Text

        Dim valore As Decimal = NumericUpDown5.Value

        ' An unknown old unit is left unconverted and treated as m/s.
        Select Case u_ind_old
            Case "m/s"
                valore = valore
            Case "cm/s"
                valore = valore / 100
            Case "km/h"
                valore = valore / 3.6
            Case "knots"
                valore = valore / 1.9438
            Case "mph"
                valore = valore / 2.2369
        End Select

        ' For an unknown new unit, min, max, decimals and step all stay 0, so the value ends up as
        ' 0.
        Select Case u_ind_new
            Case "m/s"
                decN = 2
                incN = 0.01
                minN = 0D
                maxN = 10D
                valore = valore
            Case "cm/s"
                decN = 0
                incN = 1
                minN = 0D
                maxN = 1000
                valore = valore * 100
            Case "km/h"
                decN = 3
                incN = 0.001
                minN = 0D
                maxN = 36
                valore = valore * 3.6
            Case "knots"
                decN = 3
                incN = 0.001
                minN = 0D
                maxN = 19.438
                valore = valore * 1.9438
            Case "mph"
                decN = 3
                incN = 0.001
                minN = 0D
                maxN = 22.369
                valore = valore * 2.2369
        End Select


        ' Recorded after the conversion, so the next call converts from this unit.
        Label78.Text = umW_tmp

        With NumericUpDown5
            ' Range and step are set before Value; changing them can already move Value and raise
            ' ValueChanged, which is ignored only while fg_load is True.
            .SuspendLayout()
            .Minimum = minN
            .Maximum = maxN
            .DecimalPlaces = decN
            .Increment = incN

            ' A converted value outside the new range makes the Value setter throw; the catch
            ' replaces it with maxN.
            Try
                .Value = valore
            Catch ex As Exception
                .Value = maxN
            End Try
            .ResumeLayout()
        End With
    End Sub

    ''' <summary>
    ''' Refills ComboBox28 with the full-scale list for umW_tmp and keeps the same position in the
    ''' list. The per-unit AirSpeedMaxOut arrays are read as parallel lists, so entry n means the
    ''' same output in every unit.
    ''' </summary>
    Private Sub SetOutAnalogica()
        Dim indice As Integer = ComboBox28.SelectedIndex
        ' With no selection (index −1), the first entry is used.
        If indice < 0 Or indice > AirSpeedMaxOut_ms.Length Then
            indice = 0
        End If

        ' An empty unit is taken as m/s, and the value is stored back into umW_tmp.
        If umW_tmp = "" Then
            umW_tmp = "m/s"
        End If
        ComboBox28.Items.Clear()
        Select Case umW_tmp
            Case "m/s"
                For i As Integer = 0 To AirSpeedMaxOut_ms.Length - 1
                    ComboBox28.Items.Add(AirSpeedMaxOut_ms(i))
                Next
            Case "cm/s"
                For i As Integer = 0 To AirSpeedMaxOut_cms.Length - 1
                    ComboBox28.Items.Add(AirSpeedMaxOut_cms(i))
                Next
            Case "km/h"
                For i As Integer = 0 To AirSpeedMaxOut_kmh.Length - 1
                    ComboBox28.Items.Add(AirSpeedMaxOut_kmh(i))
                Next
            Case "knots"
                For i As Integer = 0 To AirSpeedMaxOut_knots.Length - 1
                    ComboBox28.Items.Add(AirSpeedMaxOut_knots(i))
                Next
            Case "mph"
                For i As Integer = 0 To AirSpeedMaxOut_mph.Length - 1
                    ComboBox28.Items.Add(AirSpeedMaxOut_mph(i))
                Next
        End Select
        ' The item at the kept index is written as text, so the list shows the matching value in
        ' the new unit.
        ComboBox28.Text = CStr(ComboBox28.Items(indice))
        ComboBox28.Refresh()
    End Sub


    ''' <summary>
    ''' Template shared by the change handlers below. It does nothing while fg_load is True, so
    ''' filling the form from code marks nothing. Otherwise it shows the group's marker picture,
    ''' enables Apply and sets fg_modifyvalue; these handlers never hide a marker again.
    ''' </summary>
    Private Sub RadioButton13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton13.CheckedChanged, RadioButton14.CheckedChanged
        If fg_load Then Return
        PicCGH.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    ''' <summary>
    ''' Label5 shows dictionary text 1596 while RadioButton15 is checked, and 1595 otherwise.
    ''' </summary>
    Private Sub RadioButton16_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton16.CheckedChanged, RadioButton15.CheckedChanged
        If fg_load Then Return
        PicCWaM.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
        If RadioButton15.Checked Then
            Label5.Text = Dizionario.StringaTesto(1596)
        Else
            Label5.Text = Dizionario.StringaTesto(1595)
        End If
    End Sub

    Private Sub NumericUpDown5_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown5.ValueChanged
        If fg_load Then Return
        PicCWC.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    ''' <summary>
    ''' One handler serves all 22 listed radio buttons, which share the PicCAF1 marker.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton31.CheckedChanged, RadioButton30.CheckedChanged, RadioButton29.CheckedChanged, RadioButton28.CheckedChanged, RadioButton27.CheckedChanged, RadioButton26.CheckedChanged, RadioButton25.CheckedChanged, RadioButton4.CheckedChanged, RadioButton9.CheckedChanged, RadioButton8.CheckedChanged, RadioButton3.CheckedChanged, RadioButton37.CheckedChanged, RadioButton36.CheckedChanged, RadioButton35.CheckedChanged, RadioButton34.CheckedChanged, RadioButton2.CheckedChanged, RadioButton5.CheckedChanged, RadioButton12.CheckedChanged, RadioButton11.CheckedChanged, RadioButton10.CheckedChanged, RadioButton6.CheckedChanged, RadioButton1.CheckedChanged
        If fg_load Then Return
        PicCAF1.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If fg_load Then Return
        PicG0.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub


    ''' <summary>
    ''' umW_tmp must be set before SetOutAnalogica and SetSogliaVento, because both read it to
    ''' choose the new unit.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If fg_load Then Return
        PicCGUV.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
        umW_tmp = strUmAirSpeed(ComboBox2.SelectedIndex)
        SetOutAnalogica()
        SetSogliaVento()
    End Sub

    ''' <summary>
    ''' Only the temperature unit string is stored; unlike air speed, no dependent control is
    ''' recomputed.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        If fg_load Then Return
        PicCGUT.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
        umT_tmp = strUmTemperature(ComboBox3.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Stores the pressure unit chosen by index from strUmPressure, with no further recalculation.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        If fg_load Then Return
        PicCGUP.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
        umP_tmp = strUmPressure(ComboBox4.SelectedIndex)
    End Sub

    ''' <summary>
    ''' The rain entry is converted to String with CStr before it is stored in umRain_tmp.
    ''' </summary>
    Private Sub ComboBox32_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox32.SelectedIndexChanged
        If fg_load Then Return
        PicCGUR.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
        umRain_tmp = CStr(strTotalRainFall(ComboBox32.SelectedIndex))
    End Sub

    Private Sub NumericUpDown11_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown11.ValueChanged
        If fg_load Then Return
        PicCRT.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    ''' <summary>
    ''' Six radio buttons share the PicCUM marker.
    ''' </summary>
    Private Sub RadioButton17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton19.CheckedChanged, RadioButton18.CheckedChanged, RadioButton17.CheckedChanged, RadioButton20.CheckedChanged, RadioButton21.CheckedChanged, RadioButton22.CheckedChanged
        If fg_load Then Return
        PicCUM.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If fg_load Then Return
        PicCU0I.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        If fg_load Then Return
        PicCU1A.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        If fg_load Then Return
        PicCU1B.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub NumericUpDown7_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown7.ValueChanged
        If fg_load Then Return
        PicCU2R.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    ''' <summary>
    ''' One handler serves the eleven combo boxes ComboBox8 to ComboBox18, which share PicCU1D.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox18.SelectedIndexChanged, ComboBox17.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox8.SelectedIndexChanged
        If fg_load Then Return
        PicCU1D.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub ComboBox20_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox20.SelectedIndexChanged
        If fg_load Then Return
        PicCU4B.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox19_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox19.SelectedIndexChanged
        If fg_load Then Return
        PicCU4I.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox21.SelectedIndexChanged
        If fg_load Then Return
        PicCU4M.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub NumericUpDown8_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown8.ValueChanged
        If fg_load Then Return
        PicCU4R.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub NumericUpDown9_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown9.ValueChanged
        If fg_load Then Return
        PicCU5A.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox22.SelectedIndexChanged
        If fg_load Then Return
        PicCU5B.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox23_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox23.SelectedIndexChanged
        If fg_load Then Return
        PicCU5I.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox24_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox24.SelectedIndexChanged
        If fg_load Then Return
        PicCU5M.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox25_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox25.SelectedIndexChanged
        If fg_load Then Return
        PicCU5W.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox26_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox26.SelectedIndexChanged
        If fg_load Then Return
        PicCU3A.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    Private Sub ComboBox27_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox27.SelectedIndexChanged
        If fg_load Then Return
        PicCU2B.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached with AddHandler. fg_let is set before
    ''' LoadValue(campiR), so later ticks skip the load until fg_let is cleared. Ticks are also
    ''' skipped while fg_leggiSetup or fg_load is set.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fg_load Then Return
        If fg_let Then Exit Sub
        If fg_leggiSetup Then Exit Sub
        fg_let = True
        LoadValue(campiR)
    End Sub

    ''' <summary>
    ''' Shown fires only the first time the form is displayed, so the configuration is read once per
    ''' form instance.
    ''' </summary>
    Private Sub FormSetup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LeggiConfigurazione()
    End Sub

    Private Sub ComboBox28_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox28.SelectedIndexChanged
        If fg_load Then Return
        Pic_CAM1.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    ''' <summary>
    ''' RadioButton23, 24 and 7 have separate handlers but all mark PicCAG1.
    ''' </summary>
    Private Sub RadioButton23_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton23.CheckedChanged
        If fg_load Then Return
        PicCAG1.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub



    Private Sub RadioButton24_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton24.CheckedChanged
        If fg_load Then Return
        PicCAG1.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub RadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton7.CheckedChanged
        If fg_load Then Return
        PicCAG1.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub


    ''' <summary>
    ''' Clicking a caption label checks its radio button, whose CheckedChanged handler then marks
    ''' the change.
    ''' </summary>
    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click, Label5.Click
        RadioButton23.Checked = True
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click, Label16.Click
        RadioButton24.Checked = True
    End Sub
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click, Label19.Click
        RadioButton7.Checked = True
    End Sub


    ''' <summary>
    ''' Runs for both buttons, the one unchecking and the one checking. fg_bussola ends as 1 for
    ''' RadioButton33, 0 for RadioButton32, and −1 if neither is checked. While fg_load is True it
    ''' is not updated.
    ''' </summary>
    Private Sub RadioButton33_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton33.CheckedChanged, RadioButton32.CheckedChanged
        If fg_load Then Return
        PictureBox12.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
        fg_bussola = -1
        If RadioButton33.Checked Then
            fg_bussola = 1
        End If
        If RadioButton32.Checked Then
            fg_bussola = 0
        End If
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' The default button is No, so only an explicit Yes sets fg_primoCampione.
        Dim dr As DialogResult = MessageBox.Show(Dizionario.StringaTesto(1636), "HD52.3D-S", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
        If dr = Windows.Forms.DialogResult.Yes Then
            fg_primoCampione = True
        End If

    End Sub

    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        If fg_load Then Return
        PictureBox24.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        If fg_load Then Return
        PictureBox23.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Sets fg_reset_buffer with no confirmation, unlike Button4.
        fg_reset_buffer = True
    End Sub

    ''' <summary>
    ''' Thirteen per-unit resolution boxes share the PicRES marker.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown_res_ms.ValueChanged, NumericUpDown_res_mph.ValueChanged, NumericUpDown_res_knots.ValueChanged, NumericUpDown_res_kmh.ValueChanged, NumericUpDown_res_cms.ValueChanged, NumericUpDown_res_F.ValueChanged, NumericUpDown_res_C.ValueChanged, NumericUpDown_res_atm.ValueChanged, NumericUpDown_res_inchH2O.ValueChanged, NumericUpDown_res_mmH2O.ValueChanged, NumericUpDown_res_inchHg.ValueChanged, NumericUpDown_res_mmHg.ValueChanged, NumericUpDown_res_hPa.ValueChanged
        If fg_load Then Return
        PicRES.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub


    ''' <summary>
    ''' RadioButton38 and RadioButton39 share PictureBox22.
    ''' </summary>
    Private Sub RadioButton39_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton39.CheckedChanged, RadioButton38.CheckedChanged
        If fg_load Then Return
        PictureBox22.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub


    ''' <summary>
    ''' The _1 suffix separates this single-control NumericUpDown3 handler from the shared
    ''' resolution handler above.
    ''' </summary>
    Private Sub NumericUpDown3_ValueChanged_1(sender As Object, e As EventArgs) Handles NumericUpDown3.ValueChanged
        If fg_load Then Return
        PictureBox21.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub NumericUpDown4_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown4.ValueChanged
        If fg_load Then Return
        PictureBox25.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        If fg_load Then Return
        PictureBox30.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub ComboBox30_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox30.SelectedIndexChanged
        If fg_load Then Return
        PictureBox29.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub ComboBox29_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox29.SelectedIndexChanged
        If fg_load Then Return
        PictureBox28.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    Private Sub NumericUpDown10_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown10.ValueChanged
        If fg_load Then Return
        PictureBox27.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

    ''' <summary>
    ''' The waiting-time style combo is tracked the same way, with the PicCWaL marker.
    ''' </summary>
    Private Sub ComboBox31_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox31.SelectedIndexChanged
        If fg_load Then Return
        PicCWaL.Visible = True
        Button_Apply.Enabled = True
        fg_modifyvalue = True
    End Sub

#End Region

End Class
