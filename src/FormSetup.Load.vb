' Prepares the setup window when it opens. It fills captions through StringaTesto and fills the
' combo boxes from shared option arrays. It then shows or hides groups, panels and unit choices
' according to InfoStrumento's model, sub-model and firmware string and the fg_japan flag. Next it
' calls Seleziona(3) and Reset_Indicators, fixes the button states and records the current unit
' selections. Finally it reads qfe_qnh.txt and resolution.txt from DirectoryIni, creating them
' with default contents if they are missing, and pushes those numbers into shared fields and spin
' boxes. fg_load stays True from the start of the handler until its last line.
Imports System.IO
Imports System.IO.Ports
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Core

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FormSetup
    Inherits System.Windows.Forms.Form


    '''''''''''''''''''''''''''''''''''''''''''''
    '
    ' ☆☆☆FormSetup_Load
    '
    '''''''''''''''''''''''''''''''''''''''''''''
    Sub FormSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        Dim rgStr As String
        Dim rgStr_v() As String
        Dim strFWver As String

        ' Raised first and cleared only at the very end, so any event handler fired while controls
        ' are filled or values are assigned below runs with fg_load True.
        fg_load = True

        '語データ設定
        Me.Text = StringaTesto(1440)
        'Bussola
        fg_bussola = -1

        ' The 1000 ms interval makes Timer1 tick once per second. It is started before the rest of
        ' the window is built, so its first tick can come only after this handler returns to the
        ' message loop.
        Timer1.Interval = 1000
        Timer1.Enabled = True
        MascheraSetup()

        '-------------------------------------------------
        fg_modifyvalue = False

        'インデックス
        ReDim campiTx(27)

        ToolTip1.SetToolTip(Button_Load_Cfg, StringaTesto(1560))
        ToolTip1.SetToolTip(Button_Save_Cfg, StringaTesto(1561))
        ToolTip1.SetToolTip(Button_Reload, StringaTesto(1562))
        ToolTip1.SetToolTip(Button_Apply, StringaTesto(1563))
        ToolTip1.SetToolTip(Button_Exit, StringaTesto(1564))

        ' Minimum and maximum are both 600x450, so the window cannot be resized. Size is set last
        ' and already lies inside those bounds.
        Me.MinimumSize = New Size(600, 450)

        MaximumSize = New Size(600, 450)

        Size = New Size(600, 450)

        If InfoStrumento.InstrModel.StartsWith("HD51") Then

            ' Each of the eleven boxes ComboBox8 to ComboBox18 gets the whole str_RS485_232 list
            ' in the same order, so a given index means the same entry in every one of them.
            For i = 0 To str_RS485_232.Length - 1
                ComboBox8.Items.Add(str_RS485_232(i))
                ComboBox9.Items.Add(str_RS485_232(i))
                ComboBox10.Items.Add(str_RS485_232(i))
                ComboBox11.Items.Add(str_RS485_232(i))
                ComboBox12.Items.Add(str_RS485_232(i))
                ComboBox13.Items.Add(str_RS485_232(i))
                ComboBox14.Items.Add(str_RS485_232(i))
                ComboBox15.Items.Add(str_RS485_232(i))
                ComboBox16.Items.Add(str_RS485_232(i))
                ComboBox17.Items.Add(str_RS485_232(i))
                ComboBox18.Items.Add(str_RS485_232(i))

            Next

        Else
            For i = 0 To str_RS485_232.Length - 1
                ComboBox8.Items.Add(str_RS485_232(i))
                ComboBox9.Items.Add(str_RS485_232(i))
                ComboBox10.Items.Add(str_RS485_232(i))
                ComboBox11.Items.Add(str_RS485_232(i))
                ComboBox12.Items.Add(str_RS485_232(i))
                ComboBox13.Items.Add(str_RS485_232(i))
                ComboBox14.Items.Add(str_RS485_232(i))
                ComboBox15.Items.Add(str_RS485_232(i))
                ComboBox16.Items.Add(str_RS485_232(i))
                ComboBox17.Items.Add(str_RS485_232(i))
                ComboBox18.Items.Add(str_RS485_232(i))

            Next

        End If

        '-------扱う項目の語設定
        parita_NMEA(0) = StringaTesto(1525)
        ' The NMEA and MODBUS parity tables receive the same six strings, 1525 to 1530. Both
        ' tables must hold at least six slots, and they must be filled here, before ComboBox21,
        ' ComboBox24 and ComboBox29 copy them further down.
        parita_NMEA(1) = StringaTesto(1526)
        parita_NMEA(2) = StringaTesto(1527)
        parita_NMEA(3) = StringaTesto(1528)
        parita_NMEA(4) = StringaTesto(1529)

        parita_NMEA(5) = StringaTesto(1530)

        parita_MODBUS(0) = StringaTesto(1525)
        parita_MODBUS(1) = StringaTesto(1526)
        parita_MODBUS(2) = StringaTesto(1527)
        parita_MODBUS(3) = StringaTesto(1528)
        parita_MODBUS(4) = StringaTesto(1529)
        parita_MODBUS(5) = StringaTesto(1530)

        ' attesa_MODBUS gets two localized entries, which later become the whole list of
        ' ComboBox25.
        attesa_MODBUS(0) = StringaTesto(1540)
        attesa_MODBUS(1) = StringaTesto(1541)

        '-------語設定
        Label83.Text = StringaTesto(1641)
        Label86.Text = StringaTesto(1641)
        Label84.Text = StringaTesto(1640)
        Label89.Text = StringaTesto(1643)
        Label87.Text = StringaTesto(1644)
        Label88.Text = StringaTesto(1640)
        Label90.Text = StringaTesto(1642)

        GroupBox13.Text = StringaTesto(1646)
        GroupBox12.Text = StringaTesto(1647)

        RadioButton39.Text = StringaTesto(1648)
        RadioButton38.Text = StringaTesto(1649)
        Label104.Text = StringaTesto(1650)
        Label105.Text = StringaTesto(1651)

        Label6.Text = StringaTesto(1489)
        Label7.Text = StringaTesto(1490)
        Label8.Text = StringaTesto(1491)
        Label37.Text = StringaTesto(1492)
        Label47.Text = StringaTesto(1493)
        Label49.Text = StringaTesto(1494)
        Label51.Text = StringaTesto(1380)

        '-----語設定

        Button_Apply.Text = StringaTesto(1154)
        ' Apply starts disabled and is disabled again after Reset_Indicators. No change is pending
        ' when the window opens.
        Button_Apply.Enabled = False
        Button_Exit.Text = StringaTesto(1157)
        Button_Reload.Text = StringaTesto(1543)


        Button_Load_Cfg.Text = StringaTesto(1544)
        Button_Save_Cfg.Text = StringaTesto(1545)

        ' These three radio buttons are left without captions.
        RadioButton23.Text = ""
        RadioButton24.Text = ""
        RadioButton7.Text = ""


        Label24.Text = StringaTesto(1471)
        Label13.Text = StringaTesto(1472)
        Label14.Text = StringaTesto(1473)
        Label15.Text = StringaTesto(1474)
        Label110.Text = StringaTesto(1662)
        Label111.Text = StringaTesto(1663)
        GroupBox11.Text = StringaTesto(1645)

        '-----------------------
        'UNIT投入
        '-----------------------
        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ComboBox32.Items.Clear()

        ' When fg_japan is False, the extra resolution spin boxes and their labels are shown. The
        ' lists then offer 5 air-speed units, 2 temperature units, 6 pressure units and 2 rainfall
        ' units. Otherwise the spin boxes are hidden and each list keeps only its leading entries:
        ' 3 speeds, 1 temperature, 1 pressure and 1 rainfall unit.
        If fg_japan = False Then

            Label94.Visible = True
            Label95.Visible = True
            Label97.Visible = True
            Label98.Visible = True
            Label99.Visible = True
            Label100.Visible = True
            Label103.Visible = True
            Label101.Visible = True

            NumericUpDown_res_knots.Visible = True
            NumericUpDown_res_mph.Visible = True
            NumericUpDown_res_mmHg.Visible = True
            NumericUpDown_res_inchHg.Visible = True
            NumericUpDown_res_mmH2O.Visible = True
            NumericUpDown_res_inchH2O.Visible = True
            NumericUpDown_res_F.Visible = True
            NumericUpDown_res_atm.Visible = True


            ' The loop reads indices 0 to 4, so strUmAirSpeed needs at least five entries.
            ' Likewise strUmPressure needs six for the loop just below.
            For i = 0 To 4
                ComboBox2.Items.Add(strUmAirSpeed(i))
            Next

            ComboBox3.Items.Add(strUmTemperature(0))
            ComboBox3.Items.Add(strUmTemperature(1))

            For i = 0 To 5
                ComboBox4.Items.Add(strUmPressure(i))
            Next

            'Precip Totali
            ComboBox32.Items.Add(strUmTotalRainFall(0))
            ComboBox32.Items.Add(strUmTotalRainFall(1))

        Else
            Label94.Visible = False
            Label95.Visible = False
            Label97.Visible = False
            Label98.Visible = False
            Label99.Visible = False
            Label100.Visible = False
            Label103.Visible = False
            Label101.Visible = False

            NumericUpDown_res_knots.Visible = False
            NumericUpDown_res_mph.Visible = False
            NumericUpDown_res_mmHg.Visible = False
            NumericUpDown_res_inchHg.Visible = False
            NumericUpDown_res_mmH2O.Visible = False
            NumericUpDown_res_inchH2O.Visible = False
            NumericUpDown_res_F.Visible = False
            NumericUpDown_res_atm.Visible = False

            ComboBox2.Items.Add(strUmAirSpeed(0))
            ComboBox2.Items.Add(strUmAirSpeed(1))
            ComboBox2.Items.Add(strUmAirSpeed(2))

            ComboBox3.Items.Add(strUmTemperature(0))

            ComboBox4.Items.Add(strUmPressure(0))

            'Precip Totali
            ComboBox32.Items.Add(strUmTotalRainFall(0))

        End If

        '-----------------------
        '解像度
        '-----------------------

        Label1.Text = StringaTesto(1575)
        Label17.Text = StringaTesto(1594)
        ' GroupBox1, 2, 7, 8 and 9 are all placed at (17,164) and overlap. The firmware and
        ' sub-model tests below make only one of them visible.
        GroupBox1.Location = New Point(17, 164)
        GroupBox1.Text = StringaTesto(1584)

        RadioButton1.Text = StringaTesto(1479)
        RadioButton2.Text = StringaTesto(1480)
        RadioButton3.Text = StringaTesto(1481)
        RadioButton4.Text = StringaTesto(1482)
        RadioButton5.Text = StringaTesto(1483)
        RadioButton6.Text = StringaTesto(1484)

        GroupBox2.Location = New Point(17, 164)
        GroupBox2.Text = StringaTesto(1584)
        RadioButton11.Text = StringaTesto(1599)
        RadioButton25.Text = StringaTesto(1600)
        RadioButton12.Text = StringaTesto(1601)
        RadioButton10.Text = StringaTesto(1602)

        GroupBox7.Location = New Point(17, 164)
        GroupBox7.Text = StringaTesto(1584)
        RadioButton29.Text = StringaTesto(1603)
        RadioButton31.Text = StringaTesto(1604)
        RadioButton30.Text = StringaTesto(1605)
        RadioButton28.Text = StringaTesto(1606)

        GroupBox8.Location = New Point(17, 164)
        GroupBox8.Text = StringaTesto(1584)
        RadioButton35.Text = StringaTesto(1607)
        RadioButton37.Text = StringaTesto(1608)
        RadioButton36.Text = StringaTesto(1609)
        RadioButton34.Text = StringaTesto(1610)

        GroupBox9.Location = New Point(17, 164)
        GroupBox9.Text = StringaTesto(1584)
        RadioButton9.Text = StringaTesto(1611)
        RadioButton27.Text = StringaTesto(1612)
        RadioButton26.Text = StringaTesto(1613)
        RadioButton8.Text = StringaTesto(1614)

        strFWver = ""
        ' Every "V" is removed and the result trimmed, so "V02.21" becomes "02.21". A string that
        ' then starts with "P" takes the separate branch at the outer Else.
        strFWver = InfoStrumento.InstrFirmVer.Replace("V", "").Trim


        If strFWver.StartsWith("P") = False Then
            ' Versions are compared through Get_FirmVer. Below 02.20 the list holds 1 to 9.
            ' Otherwise it holds 1 to 9 followed by 10 to 600 in steps of 10, which is 9 + 60 = 69
            ' entries.
            If Get_FirmVer(strFWver) < Get_FirmVer("02.20") Then

                ComboBox31.Items.Clear()

                For y = 1 To 9 Step 1
                    ComboBox31.Items.Add(y.ToString)

                Next



            Else

                ComboBox31.Items.Clear()
                For y = 1 To 9 Step 1
                    ComboBox31.Items.Add(y.ToString)
                Next

                For y = 10 To 600 Step 10
                    ComboBox31.Items.Add(y.ToString)
                Next

            End If

            ' GroupBox13 is hidden for firmware without the "P" prefix and shown in the "P"
            ' branch.
            GroupBox13.Visible = False

            ' Firmware older than 01.19 shows only GroupBox1. Newer firmware picks one group by
            ' sub-model: "0" gives GroupBox2, "1" GroupBox7, "2" GroupBox8, "3" GroupBox9. Any
            ' other value falls back to GroupBox2, the same as "0".
            If Get_FirmVer(strFWver) < Get_FirmVer("01.19") Then

                GroupBox2.Visible = False
                GroupBox7.Visible = False
                GroupBox8.Visible = False
                GroupBox9.Visible = False
                GroupBox1.Visible = True

            Else

                GroupBox1.Visible = False
                Select Case InfoStrumento.InstrSubModel

                    Case "0"

                        GroupBox2.Visible = True
                        GroupBox7.Visible = False
                        GroupBox8.Visible = False
                        GroupBox9.Visible = False


                    Case "1"
                        GroupBox2.Visible = False
                        GroupBox7.Visible = True
                        GroupBox8.Visible = False
                        GroupBox9.Visible = False


                    Case "2"
                        GroupBox2.Visible = False
                        GroupBox7.Visible = False
                        GroupBox8.Visible = True
                        GroupBox9.Visible = False

                    Case "3"
                        GroupBox2.Visible = False
                        GroupBox7.Visible = False
                        GroupBox8.Visible = False
                        GroupBox9.Visible = True

                    Case Else
                        GroupBox2.Visible = True
                        GroupBox7.Visible = False
                        GroupBox8.Visible = False
                        GroupBox9.Visible = False

                End Select

            End If

        Else

            ' "P" firmware gets every integer from 1 to 600, which is 600 entries. The sub-model
            ' selection below matches the one used for non-"P" firmware of 01.19 and later.
            For y = 1 To 600 Step 1
                ComboBox31.Items.Add(y.ToString)
            Next


            GroupBox13.Visible = True
            GroupBox1.Visible = False

            Select Case InfoStrumento.InstrSubModel

                Case "0"

                    GroupBox2.Visible = True
                    GroupBox7.Visible = False
                    GroupBox8.Visible = False
                    GroupBox9.Visible = False


                Case "1"
                    GroupBox2.Visible = False
                    GroupBox7.Visible = True
                    GroupBox8.Visible = False
                    GroupBox9.Visible = False


                Case "2"
                    GroupBox2.Visible = False
                    GroupBox7.Visible = False
                    GroupBox8.Visible = True
                    GroupBox9.Visible = False

                Case "3"
                    GroupBox2.Visible = False
                    GroupBox7.Visible = False
                    GroupBox8.Visible = False
                    GroupBox9.Visible = True

                Case Else
                    GroupBox2.Visible = True
                    GroupBox7.Visible = False
                    GroupBox8.Visible = False
                    GroupBox9.Visible = False

            End Select


        End If

        '-----------------------
        '送信・Rs485
        '-----------------------
        Label77.Text = StringaTesto(1505)
        Label81.Text = StringaTesto(1505)
        Label79.Text = StringaTesto(1615)

        ComboBox1.Items.Clear()
        For i = 0 To interfaccia_Configurazione.Length - 1
            ComboBox1.Items.Add(interfaccia_Configurazione(i))
        Next

        ' tipoConnConfigurazione indexes the list just filled. It must lie between 0 and
        ' Items.Count - 1, otherwise Items() throws ArgumentOutOfRangeException.
        ComboBox1.Text = ComboBox1.Items(tipoConnConfigurazione).ToString
        GroupBox10.Text = StringaTesto(1616)
        RadioButton33.Text = StringaTesto(1617)
        RadioButton32.Text = StringaTesto(1618)

        Label4.Text = StringaTesto(1576)
        ' Label5 is assigned twice here, so text 1595 is what remains. It is set again after
        ' Reset_Indicators, depending on RadioButton15.
        Label5.Text = StringaTesto(1596)

        Label5.Text = StringaTesto(1595)
        Label12.Text = StringaTesto(1592)
        Label16.Text = StringaTesto(1593)
        Label18.Text = StringaTesto(1590)
        Label19.Text = StringaTesto(1591)
        Label22.Text = StringaTesto(1495)

        GroupBox3.Text = StringaTesto(1496)
        RadioButton13.Text = StringaTesto(1497)
        RadioButton14.Text = StringaTesto(1498)


        Label2.Text = StringaTesto(1499)
        Label23.Text = StringaTesto(1500)
        ' Cleared here, then filled with the air-speed unit snapshot once Reset_Indicators has
        ' run.
        Label78.Text = ""

        GroupBox4.Text = StringaTesto(1501)
        RadioButton16.Text = StringaTesto(1597)
        RadioButton15.Text = StringaTesto(1598)

        GroupBox5.Text = StringaTesto(1504)

        RadioButton17.Text = StringaTesto(1505)
        RadioButton18.Text = StringaTesto(1506)
        RadioButton19.Text = StringaTesto(1507)
        RadioButton20.Text = StringaTesto(1508)
        RadioButton21.Text = StringaTesto(1509)
        RadioButton22.Text = StringaTesto(1510)

        Label21.Text = StringaTesto(1521)
        Label31.Text = StringaTesto(1522)
        Label73.Text = StringaTesto(1571)
        Label65.Text = StringaTesto(1524)

        GroupBox6.Text = StringaTesto(1523)

        ComboBox6.Items.Clear()
        For i = 0 To addrRS485.Length - 1
            ComboBox6.Items.Add(addrRS485(i))
        Next

        ComboBox7.Items.Clear()
        For i = 0 To baud_RS485.Length - 1
            ComboBox7.Items.Add(baud_RS485(i))
        Next

        ComboBox27.Items.Clear()
        For i = 0 To baud_RS232.Length - 1
            ComboBox27.Items.Add(baud_RS232(i))
        Next

        '-----------------------
        'NMEA-MODBUS出力
        '-----------------------
        Label54.Text = StringaTesto(1531)
        Label50.Text = StringaTesto(1532)
        Label60.Text = StringaTesto(1533)
        Label61.Text = StringaTesto(1534)
        Label106.Text = StringaTesto(1653)
        Label107.Text = StringaTesto(1654)
        Label108.Text = StringaTesto(1655)
        Label109.Text = StringaTesto(1656)


        ComboBox5.Items.Clear()
        For i = 0 To interfaccia_Configurazione.Length - 1
            ComboBox5.Items.Add(interfaccia_Configurazione(i))
        Next

        ComboBox30.Items.Clear()
        For i = 0 To baud_NMEA.Length - 1
            ComboBox30.Items.Add(baud_NMEA(i))
        Next


        ComboBox29.Items.Clear()
        For i = 0 To parita_NMEA.Length - 1
            ComboBox29.Items.Add(parita_NMEA(i))
        Next
        'MODBUS
        ComboBox20.Items.Clear()
        For i = 0 To baud_NMEA.Length - 1
            ComboBox20.Items.Add(baud_NMEA(i))
        Next

        ComboBox19.Items.Clear()
        For i = 0 To interfaccia_NMEA.Length - 1
            ComboBox19.Items.Add(interfaccia_NMEA(i))
        Next


        ComboBox21.Items.Clear()
        For i = 0 To parita_NMEA.Length - 1
            ComboBox21.Items.Add(parita_NMEA(i))
        Next

        Label63.Text = StringaTesto(1535)
        Label66.Text = StringaTesto(1536)
        Label69.Text = StringaTesto(1537)
        Label70.Text = StringaTesto(1538)
        Label71.Text = StringaTesto(1539)

        ComboBox22.Items.Clear()

        ' MODBUS baud choices: "P" firmware and versions 02.21 or later get all of baud_MODBUS,
        ' older versions only its first two entries. For example "02.20" gets two entries, even
        ' though it already gets the 69-entry ComboBox31 list, because that test uses 02.20 as its
        ' limit.
        If strFWver.StartsWith("P") Then

            For i = 0 To baud_MODBUS.Length - 1
                ComboBox22.Items.Add(baud_MODBUS(i))
            Next

        Else

            If Get_FirmVer(strFWver) < Get_FirmVer("02.21") Then
                ComboBox22.Items.Add(baud_MODBUS(0))
                ComboBox22.Items.Add(baud_MODBUS(1))
            Else

                For i = 0 To baud_MODBUS.Length - 1
                    ComboBox22.Items.Add(baud_MODBUS(i))
                Next

            End If

        End If
        ComboBox23.Items.Clear()
        For i = 0 To interfaccia_MODBUS.Length - 1
            ComboBox23.Items.Add(interfaccia_MODBUS(i))
        Next

        ComboBox24.Items.Clear()
        For i = 0 To parita_MODBUS.Length - 1
            ComboBox24.Items.Add(parita_MODBUS(i))
        Next

        ComboBox25.Items.Clear()
        For i = 0 To attesa_MODBUS.Length - 1
            ComboBox25.Items.Add(attesa_MODBUS(i))
        Next

        Label72.Text = StringaTesto(1542)
        '-----------------------
        'SDI-12出力
        '-----------------------

        ComboBox26.Items.Clear()
        For i = 0 To addrSDI12.Length - 1
            ComboBox26.Items.Add(addrSDI12(i))
        Next

        'Pannello come back
        Panel3.Location = New Point(186, 4)
        Panel9.Location = New Point(186, 4)
        Panel10.Location = New Point(186, 4)
        Panel11.Location = New Point(186, 4)
        Panel13.Location = New Point(186, 4)
        Panel15.Location = New Point(186, 4)
        Panel19.Location = New Point(186, 4)
        Panel20.Location = New Point(186, 4)
        Panel21.Location = New Point(186, 4)
        Panel27.Location = New Point(186, 4)

        'TITOLI CAMPI
        Label25.Text = Label6.Text
        Label26.Text = Label24.Text
        Label27.Text = Label1.Text
        Label29.Text = Label7.Text
        Label30.Text = Label8.Text

        Label67.Text = Label37.Text
        Label68.Text = Label47.Text
        Label51.Text = Label49.Text

        ' On HD51 models RadioButton18 is hidden, and the rest are restacked 23 pixels apart from
        ' y=17 (17, 40, 63, 86, 109), so no gap is left. RadioButton20, now disabled, takes the
        ' last slot. Other models use six slots, ending at 132.
        If InfoStrumento.InstrModel.StartsWith("HD51") Then
            Panel17.Enabled = False
            PictureBox9.Enabled = False
            RadioButton20.Enabled = False
            RadioButton18.Visible = False

            RadioButton17.Location = New System.Drawing.Point(20, 17)
            RadioButton19.Location = New System.Drawing.Point(20, 40)
            RadioButton21.Location = New System.Drawing.Point(20, 63)
            RadioButton22.Location = New System.Drawing.Point(20, 86)
            RadioButton20.Location = New System.Drawing.Point(20, 109)

            RadioButton19.Text = StringaTesto(1652)

            ' Label30 copied Label8 earlier, so it is copied again to pick up the HD51-specific
            ' caption.
            Label8.Text = StringaTesto(1652)
            Label30.Text = Label8.Text


            ' Panel35 and Panel36 share the location (3,38). Exactly one of them is visible,
            ' chosen by the HD51 test.
            Panel35.Visible = False
            Panel35.Location = New Point(3, 38)

            Panel36.Visible = True
            Panel36.Location = New Point(3, 38)
        Else
            Panel17.Enabled = True
            PictureBox9.Enabled = True
            RadioButton20.Enabled = True
            RadioButton18.Visible = True

            RadioButton17.Location = New System.Drawing.Point(20, 17)
            RadioButton18.Location = New System.Drawing.Point(20, 40)
            RadioButton19.Location = New System.Drawing.Point(20, 63)
            RadioButton21.Location = New System.Drawing.Point(20, 86)
            RadioButton22.Location = New System.Drawing.Point(20, 109)
            RadioButton20.Location = New System.Drawing.Point(20, 132)

            Panel35.Visible = True
            Panel35.Location = New Point(3, 38)

            Panel36.Visible = False
            Panel36.Location = New Point(3, 38)
        End If


        '----------------------------------------------------------------------------------
        Seleziona(3)
        '-----------------------

        Reset_Indicators()
        Button_Apply.Enabled = False
        ' These button states are set after Reset_Indicators, so they override anything it sets.
        ' The window therefore opens with only Exit usable among Apply, Exit and Reload.
        Button_Exit.Enabled = True
        Button_Reload.Enabled = False

        ' These snapshots are taken after Seleziona(3) and Reset_Indicators, so they hold whatever
        ' the unit combo boxes show at that point.
        umW_tmp = ComboBox2.Text
        umT_tmp = ComboBox3.Text
        umP_tmp = ComboBox4.Text
        umRain_tmp = ComboBox32.Text

        ' Label78 shows the air-speed unit that was selected when the snapshot was taken.
        Label78.Text = umW_tmp

        ' Label5's caption follows RadioButton15 as it stands after Seleziona(3) and
        ' Reset_Indicators.
        If RadioButton15.Checked Then
            Label5.Text = StringaTesto(1596)
        Else
            Label5.Text = StringaTesto(1595)
        End If

        ' The path is DirectoryIni joined directly to the file name, so DirectoryIni must end with
        ' a path separator for the file to land inside that folder. A missing file is created with
        ' two semicolon-separated values.
        If System.IO.File.Exists(DirectoryIni & "qfe_qnh.txt") = False Then
            System.IO.File.WriteAllText(DirectoryIni & "qfe_qnh.txt", "100000;3000")
        End If

        rgStr = ""
        rgStr = System.IO.File.ReadAllText(DirectoryIni & "qfe_qnh.txt")

        rgStr = rgStr.Trim
        rgStr_v = rgStr.Split(";"c)
        ' Each stored value is divided by 100. With the default contents, "100000" gives 1000 and
        ' "3000" gives 30. A file with fewer than two fields makes rgStr_v(1) throw
        ' IndexOutOfRangeException, and Convert.ToDecimal parses text using the current culture.
        Level_airport = CDbl(Convert.ToDecimal(rgStr_v(0))) / 100
        Level_sensor = CDbl(Convert.ToDecimal(rgStr_v(1))) / 100


        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside the control's
        ' Minimum to Maximum range, so the stored numbers must fit those limits.
        NumericUpDown2.Value = Convert.ToDecimal(Level_airport)
        NumericUpDown1.Value = Convert.ToDecimal(Level_sensor)

        If System.IO.File.Exists(DirectoryIni & "resolution.txt") = False Then
            ' There are thirteen fields, in the order m/s, cm/s, km/h, knots, mph, hPa, mmHg,
            ' inHg, mmH2O, inH2O, atm, °C, °F. The default sets m/s to 2, cm/s to 0 and all the
            ' others to 1.
            System.IO.File.WriteAllText(DirectoryIni & "resolution.txt", "2;0;1;1;1;1;1;1;1;1;1;1;1")
        End If

        rgStr = ""
        rgStr = System.IO.File.ReadAllText(DirectoryIni & "resolution.txt")

        rgStr = rgStr.Trim
        rgStr_v = rgStr.Split(";"c)
        ' A file with fewer than thirteen fields throws IndexOutOfRangeException at the first
        ' missing index, and fields after the thirteenth are ignored. The shared decimali_* fields
        ' are updated before the spin boxes are touched.
        decimali_ms = Convert.ToDecimal(rgStr_v(0))
        decimali_cms = Convert.ToDecimal(rgStr_v(1))
        decimali_kmh = Convert.ToDecimal(rgStr_v(2))
        decimali_knots = Convert.ToDecimal(rgStr_v(3))
        decimali_mph = Convert.ToDecimal(rgStr_v(4))
        decimali_hPa = Convert.ToDecimal(rgStr_v(5))
        decimali_mmHg = Convert.ToDecimal(rgStr_v(6))
        decimali_inchHg = Convert.ToDecimal(rgStr_v(7))
        decimali_mmH2O = Convert.ToDecimal(rgStr_v(8))
        decimali_inchH2O = Convert.ToDecimal(rgStr_v(9))
        decimali_atm = Convert.ToDecimal(rgStr_v(10))
        decimali_C = Convert.ToDecimal(rgStr_v(11))
        decimali_F = Convert.ToDecimal(rgStr_v(12))

        ' The spin boxes hidden in the fg_japan branch still receive their values here. Each value
        ' must lie within its control's range.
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

        ' Panel37 is enabled by default. Only models equal to entries 24 to 29 of model then have
        ' Panel2, Panel23, Panel37 and the air-speed unit box disabled.
        Panel37.Enabled = True

        If InfoStrumento.InstrModel = model(24) Or
           InfoStrumento.InstrModel = model(25) Or
           InfoStrumento.InstrModel = model(26) Or
           InfoStrumento.InstrModel = model(27) Or
           InfoStrumento.InstrModel = model(28) Or
           InfoStrumento.InstrModel = model(29) Then

            Panel2.Enabled = False
            Panel23.Enabled = False
            Panel37.Enabled = False
            ComboBox2.Enabled = False
        End If


        ' Cleared last, so every control change made above happened while the flag was True.
        fg_load = False
    End Sub


End Class
