Imports System.Net.Sockets
Imports System.Threading
Imports System.Data.OleDb
Imports ZedGraph
Imports NetChartDir
Imports System.Math
Imports Dundas.Gauges.WinControl
Imports System.Data.Common
Imports ExpTreeLib
Imports HD52_3D_S.Base64
Imports System.Runtime.Serialization.Formatters.Binary
Imports AttitudeIndicator
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D

Partial Public Class MDIParent1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visualizza la maschera del Monitor con gli anelli abilitati e disabilitati in base al modello dell'HD52 collegato
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MascheraMonitor()

        ' Every group is set to a default first, and the Select below then overrides only the
        ' groups a case names. The defaults are: every caption label enabled, gauges 2 to 6
        ' enabled, rain gauges 7 and 8 disabled, TableLayoutPanel2 visible and GaugeContainer1
        ' enabled. A group a case leaves out ends up with these defaults, not with whatever an
        ' earlier call set. Dropping a group from a case therefore re-enables it. intTypeInstr
        ' drives all three Selects and the Label4 choice at the end. The same code gets different
        ' settings depending on whether InstrModel contains "HD51".
        Dim intTypeInstr As Integer = InfoStrumento.InstrCode

        ' The caption comes from strT as it stands when the method runs, and every case that names
        ' this group assigns strT again, so the text never depends on the model code. Across all
        ' seven caption labels, only the Enabled values differ between models. A change of wording
        ' therefore belongs in the field that feeds the label, not in any case, and the new text
        ' appears on the next call.
        Label21.Text = strT
        ' Captions and gauges pair up as follows: Label21 with GaugeContainer2, Label22 with 3,
        ' Label23 with 4, Label24 with 5, Label25 with 6, Label15 with 7 and Label16 with 8. The
        ' label numbers do not follow the gauge numbers. When a group is edited in any case, match
        ' it by the gauge container and the indicator name, not by the label number, or the
        ' caption of one reading ends up paired with the gauge of another.
        Label21.Enabled = True
        ' Clears the value left from the previous call. NaN, unlike 0, cannot pass for a real
        ' reading.
        GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
        ' No line in this method sets an indicator's Visible to False, and every case writes True
        ' again. After any call every numeric indicator, QNH and QFE included, is visible. The
        ' per-model difference on this screen comes only from the Enabled properties of containers
        ' and captions, from TableLayoutPanel2, and from Label4, which is handled at the end.
        GaugeContainer2.NumericIndicators("Indicator2").Visible = True
        ' Container Enabled and caption Enabled are set separately. A case can therefore disable a
        ' caption while enabling its gauge. The first branch does this for temperature, humidity
        ' and dew point with codes 14, 15, 20, 21, 23, 24, 26, 27 and 28, and for the rain gauges
        ' with codes 16 to 21, 23, 26 and 27. Reading only the caption lines of a case does not
        ' tell whether its gauge is active.
        GaugeContainer2.Enabled = True
        ' Hidden on every call so this label does not carry over from an earlier call.
        GaugeContainer2.Labels("Label1").Visible = False

        ' Each GaugeContainer has its own Labels collection, so the key "Label1" names a different
        ' label in each of gauges 2 to 8. Hiding it in one container does not affect the others.
        ' That is why every group repeats this line with its own container, and why a new group
        ' needs its own line too.
        Label22.Text = strRH
        Label22.Enabled = True
        ' NaN compares unequal to every value, itself included. Code that needs to know whether an
        ' indicator still holds this reset value must use Double.IsNaN, because an equality test
        ' against Double.NaN is false even for a freshly reset indicator. Arithmetic involving NaN
        ' also yields NaN, so anything derived from an indicator that still holds the reset value
        ' stays NaN until a real reading is written.
        GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
        GaugeContainer3.NumericIndicators("Indicator3").Visible = True
        GaugeContainer3.Enabled = True
        GaugeContainer3.Labels("Label1").Visible = False

        ' Temperature, humidity and dew point move as one. Every case in both branches that names
        ' one of them names all three, and gives each the same caption and gauge settings. Codes
        ' 6, 7, 10 to 13, 22, 25 and 29 name none of them and keep all three enabled. Codes 0 to
        ' 5, 8, 9 and 16 to 19 disable all three gauges, while the remaining named codes enable
        ' the gauges and disable the captions.
        Label23.Text = strDP
        Label23.Enabled = True
        GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
        GaugeContainer4.NumericIndicators("Indicator4").Visible = True
        GaugeContainer4.Enabled = True
        GaugeContainer4.Labels("Label1").Visible = False

        ' In the first branch Label24 stays enabled only for codes 4, 5, 8, 9, 12, 13, 22, 25 and
        ' 29, which do not name the pressure group. Every other code from 0 to 29 disables it.
        ' GaugeContainer5 also ends enabled for codes 15, 18, 19, 23 and 27, where the case
        ' enables the gauge while disabling its caption. For code 27, for example, the pressure
        ' gauge is active but its caption is greyed.
        Label24.Text = strAtmPressure
        Label24.Enabled = True
        GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
        GaugeContainer5.NumericIndicators("Indicator5").Visible = True
        GaugeContainer5.Enabled = True
        GaugeContainer5.Labels("Label1").Visible = False

        ' Every case below that changes the pressure group resets QNH and QFE with it.
        ' GaugeContainer1.Enabled itself changes only for codes 24 to 29.
        GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
        ' The two error labels are hidden on every call, and no line in this method ever shows
        ' them. Whatever state other code leaves them in, a call returns them to hidden at the
        ' same moment both indicators are reset to NaN. An old error and an old reading are
        ' therefore cleared together, and neither survives a change of model.
        GaugeContainer1.NumericIndicators("QNH").Visible = True
        GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
        GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
        GaugeContainer1.NumericIndicators("QFE").Visible = True
        GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

        ' With the first branch, GaugeContainer6 ends enabled for codes 2, 3, 8, 9, 10, 11, 15, 24
        ' and 25, and for any code outside 0 to 29. Label25 ends enabled for 2, 3, 8, 9, 10, 11,
        ' 25 and 29. Code 29 therefore shows an enabled caption over a disabled pyranometer gauge,
        ' while codes 15 and 24 show the reverse, a disabled caption over an enabled gauge.
        Label25.Text = strPyranometer
        Label25.Enabled = True
        GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
        GaugeContainer6.NumericIndicators("Indicator6").Visible = True
        GaugeContainer6.Enabled = True
        GaugeContainer6.Labels("Label1").Visible = False

        ' The rain caption default is enabled and the rain gauge default is disabled. Any code
        ' that leaves rain unnamed therefore shows enabled Label15 and Label16 above disabled rain
        ' gauges. In the first branch that happens for codes 25 and 29 and for codes outside 0 to
        ' 29. In the HD51 branch it happens for every code outside 0 to 15, because that branch
        ' has no case for them.
        Label15.Text = strTotalRainFall
        Label15.Enabled = True
        GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
        GaugeContainer7.NumericIndicators("Indicator7").Visible = True
        ' Rain gauges start disabled, unlike gauges 2 to 6. Only codes 16 to 23, 26 and 27 enable
        ' them, and only code 22 also keeps their labels enabled.
        GaugeContainer7.Enabled = False
        GaugeContainer7.Labels("Label1").Visible = False

        ' Every case in both branches sets Label16 and GaugeContainer8 exactly as it sets Label15
        ' and GaugeContainer7, and the two defaults match as well. The two rain groups are never
        ' split, so the state of one rain group in a case also gives the state of the other. If
        ' one of them is to be treated differently, both the default block and every case that
        ' names rain need checking.
        Label16.Text = strRainRate
        Label16.Enabled = True
        GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
        GaugeContainer8.NumericIndicators("Indicator8").Visible = True
        GaugeContainer8.Enabled = False
        GaugeContainer8.Labels("Label1").Visible = False

        ' Restored on every call because codes 24 to 29 hide the panel and disable
        ' GaugeContainer1. Without this reset both would stay so after switching to another model.
        TableLayoutPanel2.Visible = True
        GaugeContainer1.Enabled = True

        ' InstrModel must not be Nothing. Contains on Nothing throws here, after the defaults
        ' above have been applied but before any override or list is built. Contains is ordinal
        ' and case-sensitive, so "hd51" does not match. This If and the one below test opposite
        ' conditions, so exactly one of the two Selects runs.
        If InfoStrumento.InstrModel.Contains("HD51") = False Then

            ' Every code from 0 to 29 has exactly one Case in this Select, and Visual Basic runs
            ' only the first matching Case, with no fall-through into the next. Only a code
            ' outside 0 to 29, negative ones included, reaches End Select with no match. Such a
            ' code shows the defaults set above unchanged, with the panel visible and the rain
            ' gauges disabled.
            Select Case intTypeInstr

                ' Codes 0 and 1: every caption label and gauges 2 to 8 are disabled.
                ' GaugeContainer1 keeps its default (enabled, panel visible), so QNH and QFE stay
                ' enabled while everything else is dim.
                Case 0, 1 'HD52.3D 'HD52.C3D

                    ' Within each case, the text, NaN, indicator Visible and Label1 lines give the
                    ' same values as the default block; only the Enabled lines can differ. To see
                    ' what a case really changes, compare its Enabled values with the defaults.
                    ' Here all fourteen caption and gauge settings are False, against twelve True
                    ' and two False in the default block.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    ' The reset values here must match the default block. If the default reset
                    ' value of QNH or QFE changes, every copy inside the cases needs the same
                    ' change. Otherwise, codes whose case names the pressure group would end with
                    ' a different starting value from codes whose case does not, such as 4, 5, 8,
                    ' 9, 12, 13 and 22.
                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Codes 2 and 3: as for 0 and 1, except the pyranometer group is not named, so
                ' Label25 and GaugeContainer6 stay enabled.
                Case 2, 3 'HD52.A 'HD52.C

                    ' A worked example for code 3 when InstrModel lacks HD51: gauges 2 to 5, 7 and
                    ' 8 and their captions end disabled, while Label25 and GaugeContainer6 stay
                    ' enabled. listString gets three entries and str_RS485_232 gets eight, and the
                    ' last Select shows Label4 because 3 is odd. Code 2 reaches the same state,
                    ' except that Label4 is hidden.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Codes 4 and 5: pressure is not named, so Label24, GaugeContainer5 and the QNH
                ' and QFE indicators keep their enabled defaults. All other groups are disabled.
                Case 4, 5 'HD52.SL 'HD52.SV

                    ' A worked example for code 4 when InstrModel lacks HD51: only Label24,
                    ' GaugeContainer5 and GaugeContainer1 with QNH and QFE stay enabled.
                    ' listString gets three entries ending with StringaTesto(1463), and
                    ' str_RS485_232 gets eight with StringaTesto(1511) at index 1. Label4 is
                    ' hidden, since 4 is even. Code 5 differs only by showing Label4.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Codes 6 and 7 disable pressure, pyranometer and rain. Temperature, humidity and
                ' dew point are not named and keep their enabled defaults.
                Case 6, 7 'HD52.IRS

                    ' Codes 6 and 7 end with the same gauge state in either branch, because the
                    ' HD51 case repeats these settings line for line. The lists differ. Without
                    ' HD51 the output modes have nine entries, and with it eleven, since
                    ' StringaTesto(1515) takes the place of (1659) and (1657) and (1658) are
                    ' appended. In both branches listString holds five entries, and code 7 shows
                    ' Label4.
                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Codes 8 and 9 disable temperature, humidity, dew point and rain. Pressure and
                ' pyranometer stay enabled.
                Case 8, 9 'HD52.S2

                    ' The default block has already reset QNH and QFE to NaN, so every code starts
                    ' with them cleared, whether or not its case repeats those lines. Codes 8 and
                    ' 9 leave them in an enabled GaugeContainer1, next to an enabled pressure
                    ' gauge and caption and an enabled pyranometer. Temperature, humidity, dew
                    ' point and rain are disabled.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Codes 10 and 11 disable pressure and rain. Temperature, humidity, dew point and
                ' pyranometer stay enabled.
                Case 10, 11 'HD51.1S

                    ' After this case, codes 10 and 11 show temperature, humidity, dew point and
                    ' pyranometer enabled, with pressure and rain disabled. GaugeContainer1 is not
                    ' touched, so QNH and QFE stay in an enabled container even though
                    ' GaugeContainer5 and Label24 are disabled. The list Select gives six
                    ' intervals and ten output modes, or twelve with HD51 in the model.
                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Codes 12 and 13 disable only the pyranometer and rain groups.
                Case 12, 13 'Hd51.1S/MB

                    ' A worked example for code 13 when InstrModel lacks HD51: the captions and
                    ' gauges for temperature through pressure stay enabled, while the pyranometer
                    ' and both rain groups are disabled. listString gets six entries ending with
                    ' StringaTesto(1463), str_RS485_232 gets ten, and Label4 is shown. With HD51
                    ' in the model the gauges match, but str_RS485_232 gets twelve.
                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 22 disables the pyranometer and enables both rain labels and gauges.
                ' Temperature, humidity, dew point and pressure keep their defaults.
                Case 22 'HD52.3D/MB

                    ' Codes 22 and 23 build identical lists below but differ here. Code 22 leaves
                    ' every caption enabled, and the temperature, humidity, dew point and pressure
                    ' gauges enabled, with the pyranometer disabled. Code 23 disables every
                    ' caption and the pyranometer, while enabling gauges 2 to 5 and the rain
                    ' gauges. Only 23 shows Label4. Together they are the one adjacent even and
                    ' odd pair with different gauge states but shared lists.
                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    ' The only case that leaves Label15 and Label16 enabled. Every other case that
                    ' names the rain groups turns these labels off.
                    Label15.Enabled = True
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = True
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 28: all labels are disabled, but the temperature, humidity and dew point
                ' gauges stay enabled. Label and gauge state are set independently of each other.
                ' The pressure, pyranometer and rain gauges are disabled.
                Case 28 'HD52.C3D/S 

                    ' For code 28 the list Select builds listString from StringaTesto(1462),
                    ' (1461) and (1469), and str_RS485_232 from "---", (1512) and (1513). Label4
                    ' stays hidden because 28 is even. Every caption is disabled, so on this
                    ' screen only the temperature, humidity and dew point gauges remain enabled,
                    ' and the panel is hidden.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                    ' The panel is hidden and GaugeContainer1 disabled, as for every code from 24
                    ' to 29. For all other codes the default block above restores them.
                    TableLayoutPanel2.Visible = False
                    GaugeContainer1.Enabled = False
                    GaugeContainer5.Enabled = False
                    GaugeContainer6.Enabled = False

                ' Code 29 changes only the panel, GaugeContainer1 and the pyranometer gauge. Every
                ' caption label stays enabled, including Label25 above the disabled
                ' GaugeContainer6. The rain gauges stay disabled by default.
                Case 29 'MC51 Gens

                    ' Code 29 ends in the same state as code 25, except that GaugeContainer6 is
                    ' disabled. Because the pyranometer caption is not named, Label25 keeps its
                    ' enabled default. The rain captions likewise stay enabled over the rain
                    ' gauges, which stay disabled. The lists for code 29 have four intervals and
                    ' four output modes.
                    TableLayoutPanel2.Visible = False
                    GaugeContainer1.Enabled = False
                    GaugeContainer6.Enabled = False

                ' Code 25 leaves every group at its default and only hides the panel and disables
                ' GaugeContainer1. Temperature through pyranometer stay enabled and rain stays
                ' disabled.
                Case 25 'MC51

                    ' For code 25 the list Select builds five intervals starting with
                    ' StringaTesto(1465), and five output modes running "---", then (1511) to
                    ' (1514). Nothing in the gauge groups changes. Compared with a code outside 0
                    ' to 29, which also keeps every default, the only differences on this screen
                    ' are the hidden panel and the disabled GaugeContainer1.
                    TableLayoutPanel2.Visible = False
                    GaugeContainer1.Enabled = False

                ' Code 14: labels are disabled. The temperature, humidity and dew point gauges are
                ' enabled; the rest are disabled.
                Case 14 'HD52.1S3D

                    ' Code 14 and code 28 end with the same Enabled value for every caption and
                    ' gauge: all captions off, gauges 2 to 4 on, and gauges 5 to 8 off. Code 28
                    ' differs only by also hiding TableLayoutPanel2 and disabling GaugeContainer1.
                    ' A change to either gauge set may need the same change in the other, and for
                    ' 14 also in its copy in the HD51 branch.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 15: as code 14, but the pressure and pyranometer gauges are also enabled.
                Case 15 'HD52.SO3D

                    ' Code 15 differs from code 14 only in GaugeContainer5 and GaugeContainer6,
                    ' which it enables. Both codes share Case 14, 15 in each list Select, so their
                    ' lists are identical. On this screen, the state of those two gauges plus
                    ' Label4, shown only for 15, are what set them apart.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = True
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = True
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 16: all labels and gauges 2 to 6 are disabled. Rain gauges 7 and 8 are
                ' enabled, while their labels stay disabled.
                Case 16 'HD52.SO

                    ' Code 16 ends exactly as codes 0 and 1 do, except that GaugeContainer7 and
                    ' GaugeContainer8 are enabled. It also shares their lists, two intervals and
                    ' seven output modes, because the list Select puts 0, 1, 16 and 17 in one
                    ' case. In the HD51 branch, code 16 has no case at all and keeps every
                    ' default.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 17 sets the same state as code 16.
                Case 17 'HD52.3D/W

                    ' Codes 16 and 17 get the same gauges and the same lists. After a call, the
                    ' only difference between them is Label4, which the last Select shows for 17
                    ' and hides for 16.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 18: as 16 and 17, plus the pressure gauge enabled.
                Case 18 'HD52.SO3D/W

                    ' Code 18 equals code 16 plus an enabled GaugeContainer5. Label24 is disabled,
                    ' while GaugeContainer1 keeps its enabled default, so QNH and QFE sit next to
                    ' an enabled pressure gauge whose caption is off. The list Select gives five
                    ' intervals and eight output modes, the same output modes as codes 4 and 5.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = True
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 19 sets the same state as code 18.
                Case 19 'HD52.SO/W

                    ' A worked example for code 19 when InstrModel lacks HD51: the gauges match
                    ' code 18, the lists are the five intervals and eight output modes of Case 18,
                    ' 19, and Label4 is shown with StringaTesto(1586). With HD51 in the model,
                    ' code 19 has no case in either HD51 Select. It keeps the default gauges and
                    ' the lists from the previous call, while Label4 is still shown.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = True
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 20: labels are disabled. The temperature, humidity, dew point and both rain
                ' gauges are enabled; pressure and pyranometer are disabled.
                Case 20 'HD52.S02

                    ' Code 20 equals code 14 with both rain gauges enabled: captions off, gauges 2
                    ' to 4 and 7 to 8 on, pressure and pyranometer off. Its lists come from Case
                    ' 20, 21, which gives seven intervals ending with StringaTesto(1660) and
                    ' (1661), and nine output modes identical to codes 6 and 7.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 21 sets the same state as code 20.
                Case 21 'HD52.3D/S02

                    ' Code 21 repeats the gauge settings of code 20 and shares its lists. After a
                    ' call, the only difference between the two is Label4, which the last Select
                    ' shows for 21.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 23: as 20 and 21, with the pressure gauge enabled too.
                Case 23 'HD52.SV02

                    ' Code 23 equals code 20 with GaugeContainer5 enabled as well, so gauges 2 to
                    ' 5 and both rain gauges are on under disabled captions. Its lists come from
                    ' Case 22, 23, with eight intervals and ten output modes. Because 23 is odd,
                    ' Label4 is shown.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = True
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Code 24: labels are disabled. The temperature, humidity, dew point and
                ' pyranometer gauges are enabled; pressure and rain are disabled.
                Case 24 'HD52.S2/S02

                    ' Code 24 equals code 14 with GaugeContainer6 enabled, and it adds the hidden
                    ' panel and a disabled GaugeContainer1. Gauges 2 to 4 and 6 end enabled under
                    ' disabled captions, and gauges 5, 7 and 8 disabled. The list Select gives
                    ' four intervals and four output modes, and Label4 is hidden because 24 is
                    ' even.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = True
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                    ' Unlike codes 0 to 23, the panel is hidden and GaugeContainer1 disabled. QNH
                    ' and QFE are still reset above.
                    TableLayoutPanel2.Visible = False
                    GaugeContainer1.Enabled = False

                ' Code 26: the same gauges as 20 and 21, plus the hidden panel and disabled
                ' GaugeContainer1.
                Case 26 'HD52.SV3/W

                    ' For code 26 the list Select builds five intervals, StringaTesto(1462),
                    ' (1461), (1469), (1660) and (1661), and only three output modes. Code 26 is
                    ' even, so Label4 is hidden. Gauges 2 to 4 and both rain gauges end enabled,
                    ' all captions disabled.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                    ' Neither property is touched by any group line in this case, so these two
                    ' assignments decide their final values for code 26. The QNH and QFE reset
                    ' just above happens before the container is disabled.
                    TableLayoutPanel2.Visible = False
                    GaugeContainer1.Enabled = False

                ' Code 27: the same gauges as 23, plus the hidden panel and disabled
                ' GaugeContainer1.
                Case 27 'HD52.SV3

                    ' A worked example for code 27: gauges 2 to 5 and both rain gauges are
                    ' enabled, every caption and the pyranometer are disabled, the panel is hidden
                    ' and GaugeContainer1 is disabled. The lists get six intervals ending with
                    ' StringaTesto(1660) and (1661), and four output modes. Label4 is hidden.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = True
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = True
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = True
                    GaugeContainer8.Labels("Label1").Visible = False

                    TableLayoutPanel2.Visible = False
                    GaugeContainer1.Enabled = False

            End Select

        End If

        ' Only codes 0 to 15 have a case here, and each sets exactly what the same code sets in
        ' the branch above. A change to one of these cases needs the same change in the other
        ' branch. An HD51 model with code 16 or higher keeps the defaults, including disabled rain
        ' gauges.
        If InfoStrumento.InstrModel.Contains("HD51") = True Then

            ' This Select runs only when the first one did not, so it starts from the default
            ' block and never from settings of the other branch. Every code it lacks, which is any
            ' code outside 0 to 15, leaves the screen at those defaults: all captions and gauges 2
            ' to 6 enabled, rain gauges disabled, panel visible and GaugeContainer1 enabled.
            Select Case intTypeInstr

                ' Same settings as codes 0 and 1 in the first branch.
                Case 0, 1 'HD52.3D 'HD52.C3D

                    ' A worked example for code 1 with HD51 in the model: every caption and gauges
                    ' 2 to 8 end disabled, while GaugeContainer1 stays enabled. listString gets
                    ' two entries, str_RS485_232 gets nine with StringaTesto(1515) at index 1, and
                    ' Label4 is shown. Code 0 differs only by hiding Label4.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as codes 2 and 3 in the first branch. The pyranometer stays
                ' enabled.
                Case 2, 3 'HD52.A 'HD52.C

                    ' For code 2 or 3 with HD51, every caption except Label25 and every gauge
                    ' except GaugeContainer6 end disabled, as in the first branch. GaugeContainer1
                    ' with QNH and QFE keeps its enabled default. Label4 tells the two apart: it
                    ' is shown for 3 and hidden for 2.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as codes 4 and 5 in the first branch. Pressure stays enabled.
                Case 4, 5 'HD52.SL 'HD52.SV

                    ' For codes 4 and 5 with HD51, pressure is the only caption and gauge group
                    ' left enabled, apart from GaugeContainer1. The lists give three intervals and
                    ' ten output modes, with StringaTesto(1511) at index 1.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as codes 6 and 7 in the first branch.
                Case 6, 7 'HD52.IRS

                    ' For codes 6 and 7 with HD51, temperature, humidity and dew point keep their
                    ' enabled defaults, while pressure, pyranometer and rain are disabled. The
                    ' lists give five intervals and eleven output modes.
                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as codes 8 and 9 in the first branch.
                Case 8, 9 'HD52.S2

                    ' For codes 8 and 9 with HD51, pressure and pyranometer keep their enabled
                    ' defaults, and temperature, humidity, dew point and rain are disabled. The
                    ' lists give four intervals and eleven output modes.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = False
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = False
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = False
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as codes 10 and 11 in the first branch.
                Case 10, 11 'HD51.1S

                    ' Codes 10 and 11 with HD51 disable only pressure and rain. Their output list
                    ' has twelve entries, because three of StringaTesto(1511) to (1514) are
                    ' present, namely (1512), (1513) and (1514), ahead of (1515) at index 4.
                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as codes 12 and 13 in the first branch.
                Case 12, 13 'Hd51.1S/MB

                    ' Codes 12 and 13 with HD51 disable only the pyranometer and rain. The lists
                    ' give six intervals ending with StringaTesto(1463), and twelve output modes
                    ' starting with "---", (1511), (1512) and (1513).
                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as code 14 in the first branch.
                Case 14 'HD52.1S3D

                    ' Code 14 with HD51 ends with the captions off, gauges 2 to 4 on and gauges 5
                    ' to 8 off, as in the first branch. It shares Case 14, 15 of the HD51 list
                    ' Select, which gives seven intervals. Label4 is hidden because 14 is even.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = False
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = False
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

                ' Same settings as code 15 in the first branch.
                Case 15 'HD52.SO3D

                    ' Code 15 with HD51 enables gauges 2 to 6 with every caption off and rain off.
                    ' The HD51 Select has no case above 15, so 15 is the highest code that changes
                    ' any gauge in this branch.
                    Label21.Text = strT
                    Label21.Enabled = False
                    GaugeContainer2.NumericIndicators("Indicator2").Value = Double.NaN
                    GaugeContainer2.NumericIndicators("Indicator2").Visible = True
                    GaugeContainer2.Enabled = True
                    GaugeContainer2.Labels("Label1").Visible = False

                    Label22.Text = strRH
                    Label22.Enabled = False
                    GaugeContainer3.NumericIndicators("Indicator3").Value = Double.NaN
                    GaugeContainer3.NumericIndicators("Indicator3").Visible = True
                    GaugeContainer3.Enabled = True
                    GaugeContainer3.Labels("Label1").Visible = False

                    Label23.Text = strDP
                    Label23.Enabled = False
                    GaugeContainer4.NumericIndicators("Indicator4").Value = Double.NaN
                    GaugeContainer4.NumericIndicators("Indicator4").Visible = True
                    GaugeContainer4.Enabled = True
                    GaugeContainer4.Labels("Label1").Visible = False

                    Label24.Text = strAtmPressure
                    Label24.Enabled = False
                    GaugeContainer5.NumericIndicators("Indicator5").Value = Double.NaN
                    GaugeContainer5.NumericIndicators("Indicator5").Visible = True
                    GaugeContainer5.Enabled = True
                    GaugeContainer5.Labels("Label1").Visible = False

                    GaugeContainer1.NumericIndicators("QNH").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QNH").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QNH").Visible = False
                    GaugeContainer1.NumericIndicators("QFE").Value = Double.NaN
                    GaugeContainer1.NumericIndicators("QFE").Visible = True
                    GaugeContainer1.Labels("Label_ERR_QFE").Visible = False

                    Label25.Text = strPyranometer
                    Label25.Enabled = False
                    GaugeContainer6.NumericIndicators("Indicator6").Value = Double.NaN
                    GaugeContainer6.NumericIndicators("Indicator6").Visible = True
                    GaugeContainer6.Enabled = True
                    GaugeContainer6.Labels("Label1").Visible = False

                    Label15.Text = strTotalRainFall
                    Label15.Enabled = False
                    GaugeContainer7.NumericIndicators("Indicator7").Value = Double.NaN
                    GaugeContainer7.NumericIndicators("Indicator7").Visible = True
                    GaugeContainer7.Enabled = False
                    GaugeContainer7.Labels("Label1").Visible = False

                    Label16.Text = strRainRate
                    Label16.Enabled = False
                    GaugeContainer8.NumericIndicators("Indicator8").Value = Double.NaN
                    GaugeContainer8.NumericIndicators("Indicator8").Visible = True
                    GaugeContainer8.Enabled = False
                    GaugeContainer8.Labels("Label1").Visible = False

            End Select

        End If

        ' Both arrays are fields, and ReDim without Preserve discards their old contents. Every
        ' case rebuilds both of them. A code with no case leaves both arrays exactly as the
        ' previous call left them. That covers codes outside 0 to 29 here, and codes above 15 in
        ' the HD51 branch.
        If InfoStrumento.InstrModel.Contains("HD51") = False Then

            ' ReDim assigns a brand-new array to the field each time. Any reference to the
            ' previous array that was taken before this call, for example a local variable that
            ' copied the field, still points at the old array with its old entries. Only code that
            ' reads listString or str_RS485_232 after this point sees the new lists.
            Select Case intTypeInstr

                ' Codes 16 and 17 share the lists of 0 and 1, although their gauge settings differ
                ' above.
                Case 0, 1, 16, 17
                    ' The upper bound is 1, so the list has two entries, indices 0 and 1.
                    ReDim listString(1)
                    ' StringaTesto is evaluated with fixed numbers at the time of the call, so the
                    ' lists hold whatever it yields then. For every code from 0 to 23 in this
                    ' branch, and from 0 to 15 in the HD51 branch, StringaTesto(1456) and (1457)
                    ' are the first two intervals, at indices 0 and 1. Only the entries after them
                    ' vary.
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    ' ReDim takes the upper bound, not the count: 6 gives seven entries, indices 0
                    ' to 6. If the bound is lower than the last index assigned, that assignment
                    ' throws IndexOutOfRangeException. If it is higher, the extra slot stays
                    ' Nothing.
                    ReDim str_RS485_232(6)
                    ' Index 0 is "---" in every case of both branches, so the other entries always
                    ' start at index 1.
                    str_RS485_232(0) = "---"
                    ' For codes 0 to 23, the entries between "---" and StringaTesto(1659) are
                    ' drawn from StringaTesto(1511) to (1514), in ascending order.
                    ' StringaTesto(1659) therefore sits at index 1 plus the number of those
                    ' entries. Here there are none, so it is at index 1. For codes 10 and 11 there
                    ' are three, (1512), (1513) and (1514), so it is at index 4.
                    str_RS485_232(1) = StringaTesto(1659) 'CAB/USB
                    ' Positions shift between models. RS232-1200 (StringaTesto(1516)) is at index
                    ' 2 for codes 0 and 1, index 3 for 2 and 3, and index 4 for 6 and 7. The same
                    ' index therefore names a different entry for each model.
                    str_RS485_232(2) = StringaTesto(1516) 'RS232-1200
                    ' The five entries StringaTesto(1516) to (1520) always form one consecutive
                    ' run in ascending order, directly after (1659) in this branch or after (1515)
                    ' in the HD51 branch, for every code that has them. Codes 24 to 29 have none
                    ' of them, so their output lists end with the short entries.
                    str_RS485_232(3) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(4) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(5) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(6) = StringaTesto(1520) 'RS232-19200

                ' Codes 2 and 3 add StringaTesto(1465) as a third interval. They also put
                ' StringaTesto(1514) at index 1, which moves CAB/USB and the RS232 entries one
                ' place down.
                Case 2, 3
                    ' For code 2 or 3 the output modes are "---", StringaTesto(1514), (1659), then
                    ' (1516) to (1520) at indices 3 to 7. The only entry from (1511) to (1514)
                    ' here is (1514), which puts (1659) at index 2.
                    ReDim listString(2)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1465) '10 Minute
                    ReDim str_RS485_232(7)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1514) '10 Sec. Out
                    str_RS485_232(2) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(3) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(4) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(5) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(6) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(7) = StringaTesto(1520) 'RS232-19200

                ' Like codes 2 and 3, but the added entries are StringaTesto(1463) and
                ' StringaTesto(1511).
                Case 4, 5
                    ' Codes 4 and 5 build the same lists as codes 2 and 3 except for two entries.
                    ' listString(2) is StringaTesto(1463) instead of (1465), and str_RS485_232(1)
                    ' is (1511) instead of (1514). Both lists keep the same lengths, three and
                    ' eight.
                    ReDim listString(2)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1463) '60 Minute
                    ReDim str_RS485_232(7)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(3) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(4) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(5) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(6) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(7) = StringaTesto(1520) 'RS232-19200

                ' Codes 18 and 19: the three intervals of codes 4 and 5, followed by
                ' StringaTesto(1660) and (1661). The output modes match codes 4 and 5.
                Case 18, 19
                    ' Whenever StringaTesto(1660) and (1661) appear, they are the last two
                    ' intervals and in that order. That holds for codes 18 to 23, 26 and 27, and
                    ' neither appears in the HD51 branch. Here they follow the three intervals of
                    ' codes 4 and 5, which gives an upper bound of 4 and five entries.
                    ReDim listString(4)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1463) '60 Minutes
                    listString(3) = StringaTesto(1660) 'sConsolMonth
                    listString(4) = StringaTesto(1661) 'sConsolDay
                    ReDim str_RS485_232(7)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(3) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(4) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(5) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(6) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(7) = StringaTesto(1520) 'RS232-19200

                ' Codes 6 and 7: intervals are not in ascending duration; per the comments the
                ' order is 30, 5, then 1 minute. The output modes put 1512 and 1513 ahead of
                ' CAB/USB.
                Case 6, 7
                    ' StringaTesto(1512) and (1513) are always added together, next to each other,
                    ' in every case of both branches that uses them. With them in place, (1659)
                    ' moves to index 3 here, and the list grows to nine entries.
                    ReDim listString(4)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(8)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(3) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(4) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(5) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(6) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(7) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(8) = StringaTesto(1520) 'RS232-19200

                ' Codes 20 and 21: the intervals of 6 and 7 followed by 1660 and 1661. The output
                ' modes are identical to 6 and 7.
                Case 20, 21
                    ' Codes 20 and 21 reuse the five intervals of codes 6 and 7 at the same
                    ' indices and add (1660) and (1661) at indices 5 and 6. An index from 0 to 4
                    ' therefore names the same interval for codes 6, 7, 20 and 21.
                    ReDim listString(6)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    listString(5) = StringaTesto(1660) 'sConsolMonth
                    listString(6) = StringaTesto(1661) 'sConsolDay
                    ReDim str_RS485_232(8)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(3) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(4) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(5) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(6) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(7) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(8) = StringaTesto(1520) 'RS232-19200

                ' Codes 8 and 9: four intervals and nine output modes, with 1511 and 1514 ahead of
                ' CAB/USB.
                Case 8, 9
                    ' Codes 8 and 9 list StringaTesto(1465) before (1463), while codes 14 and 15
                    ' put (1462) between them. The output modes hold (1511) and (1514), two of the
                    ' four short entries, so (1659) is at index 3 and the list has nine entries.
                    ReDim listString(3)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1465) '10 Minutes
                    listString(3) = StringaTesto(1463) '60 Minutes
                    ReDim str_RS485_232(8)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1514) '10 Minutes Out
                    str_RS485_232(3) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(4) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(5) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(6) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(7) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(8) = StringaTesto(1520) 'RS232-19200

                ' Codes 10 and 11: ten output modes, so CAB/USB moves to index 4.
                Case 10, 11
                    ' StringaTesto(1465) has no fixed position. It is at index 2 for codes 2, 3,
                    ' 8, 9, 14 and 15, at index 5 here, and at index 0 for codes 24 and 25, and it
                    ' is absent from every other code. The same index into listString can
                    ' therefore name a different interval depending on which case built the list.
                    ReDim listString(5)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    listString(5) = StringaTesto(1465) '10 Minutes
                    ReDim str_RS485_232(9)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(3) = StringaTesto(1514) '10 Minutes Out
                    str_RS485_232(4) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(5) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(6) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(7) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(8) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(9) = StringaTesto(1520) 'RS232-19200

                ' Codes 12 and 13: the same number of intervals as 10 and 11, but the last one is
                ' 1463 instead of 1465. The output modes have 1511 at index 1 and no 1514.
                Case 12, 13
                    ' Codes 12 and 13 share the first five intervals of codes 10 and 11 and differ
                    ' only at index 5, where StringaTesto(1463) replaces (1465). Their output
                    ' modes hold (1511), (1512) and (1513), three short entries, so (1659) is
                    ' again at index 4 and the length stays ten.
                    ReDim listString(5)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    listString(5) = StringaTesto(1463) '60 Minutes
                    ReDim str_RS485_232(9)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(4) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(5) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(6) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(7) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(8) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(9) = StringaTesto(1520) 'RS232-19200

                ' Codes 22 and 23: the six intervals of 12 and 13 plus 1660 and 1661. The output
                ' modes are the same as 12 and 13.
                Case 22, 23
                    ' Codes 22 and 23 keep the first six intervals of codes 12 and 13 at the same
                    ' indices and append (1660) and (1661) at indices 6 and 7. That gives eight
                    ' entries, the most intervals of any code. The output modes match codes 12 and
                    ' 13 entry for entry.
                    ReDim listString(7)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    listString(5) = StringaTesto(1463) '60 Minutes
                    listString(6) = StringaTesto(1660) 'sConsolMonth
                    listString(7) = StringaTesto(1661) 'sConsolDay
                    ReDim str_RS485_232(9)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(4) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(5) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(6) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(7) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(8) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(9) = StringaTesto(1520) 'RS232-19200

                    '!!!! modello non identificato
                Case 14, 15
                    ' Codes 14 and 15 get the longest lists. They have seven intervals, which is
                    ' every interval entry except 1660 and 1661. They also have eleven output
                    ' modes, every one used by codes 0 to 23.
                    ReDim listString(6)
                    ' With all four of StringaTesto(1511) to (1514) present, (1659) lands at index
                    ' 5 and the RS232 entries fill indices 6 to 10. In this branch, for codes 0 to
                    ' 23, the length of str_RS485_232 is always seven plus the number of those
                    ' short entries. That runs from seven for codes 0 and 1, with none of them, to
                    ' eleven here, with all four.
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1465) '10 Minutes
                    listString(3) = StringaTesto(1462) '30 Minutes
                    listString(4) = StringaTesto(1463) '60 Minutes
                    listString(5) = StringaTesto(1461) ' 5 Minutes
                    listString(6) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(10)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(4) = StringaTesto(1514) '10 Minute Out
                    str_RS485_232(5) = StringaTesto(1659) 'CAB/USB
                    str_RS485_232(6) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(7) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(8) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(9) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(10) = StringaTesto(1520) 'RS232-19200
                    'mc51 gens
                Case 24
                    ' From code 24 on, the intervals no longer start with StringaTesto(1456) and
                    ' (1457), so index 0 holds a different entry. The output modes also have no
                    ' CAB/USB or RS232 entries.
                    ReDim listString(3)
                    ' For code 24 the output list is "---" followed by StringaTesto(1512), (1513)
                    ' and (1514), in the same ascending order used by the other codes. The same
                    ' three entries sit at indices 1 to 3 for codes 10 and 11, so those indices
                    ' agree between the two, while nothing follows them here.
                    listString(0) = StringaTesto(1465) '10 Minutes
                    listString(1) = StringaTesto(1462) '30 Minutes
                    listString(2) = StringaTesto(1461) ' 5 Minutes
                    listString(3) = StringaTesto(1469) ' 1 Minutes 
                    ReDim str_RS485_232(3)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Second
                    str_RS485_232(3) = StringaTesto(1514) '10 Minutes Out

                    'mc51 
                Case 25
                    ' Code 25: five intervals and five output modes.
                    ReDim listString(4)
                    ' The output modes of code 25 equal the first five entries of codes 14 and 15,
                    ' "---" then StringaTesto(1511) to (1514), so for indices 0 to 4 the two lists
                    ' agree. Its intervals are those of code 24 with (1463) inserted at index 2.
                    listString(0) = StringaTesto(1465) '10 Minutes
                    listString(1) = StringaTesto(1462) '30 Minutes
                    listString(2) = StringaTesto(1463) '60 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(4)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Seconds
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Second
                    str_RS485_232(4) = StringaTesto(1514) '10 Minutes Out

                    'MF51(26)
                Case 26
                    ' Code 26: only three output modes, "---" plus 1512 and 1513.
                    ReDim listString(4)
                    ' Codes 26 to 29 all start their intervals with StringaTesto(1462) at index 0,
                    ' and each has (1461) and (1469) in that order. The intervals of code 26 are
                    ' those of code 28 followed by (1660) and (1661), and its output modes match
                    ' code 28 entry for entry.
                    listString(0) = StringaTesto(1462) '30 Minutes
                    listString(1) = StringaTesto(1461) ' 5 Minutes
                    listString(2) = StringaTesto(1469) ' 1 Minutes
                    listString(3) = StringaTesto(1660) 'sConsolMonth
                    listString(4) = StringaTesto(1661) 'sConsolDay
                    ReDim str_RS485_232(2)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds

                ' Code 27: as code 26, with 1463 added to the intervals and 1511 at index 1 of the
                ' output modes.
                Case 27
                    ' The intervals of code 27 are those of code 29 followed by (1660) and (1661),
                    ' and its output modes match code 29 entry for entry: "---", (1511), (1512),
                    ' (1513).
                    ReDim listString(5)
                    listString(0) = StringaTesto(1462) '30 Minutes
                    listString(1) = StringaTesto(1463) '60 Minutes
                    listString(2) = StringaTesto(1461) ' 5 Minutes
                    listString(3) = StringaTesto(1469) ' 1 Minutes
                    listString(4) = StringaTesto(1660) 'sConsolMonth
                    listString(5) = StringaTesto(1661) 'sConsolDay
                    ReDim str_RS485_232(3)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Seconds
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds

                    'MF51(26) GENS
                Case 28
                    ' Code 28: three intervals and three output modes, the shortest lists of any
                    ' code.
                    ReDim listString(2)
                    ' After this case the highest valid index in both arrays is 2. An index taken
                    ' from a longer list built for another code, such as 10 from codes 14 and 15,
                    ' would throw IndexOutOfRangeException if used on these arrays.
                    listString(0) = StringaTesto(1462) '30 Minutes
                    listString(1) = StringaTesto(1461) ' 5 Minutes
                    listString(2) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(2)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds

                    'MS51
                Case 29
                    ' Code 29: four intervals and four output modes.
                    ReDim listString(3)
                    ' Code 29 differs from code 28 by StringaTesto(1463) at interval index 1 and
                    ' (1511) at output index 1. That pushes (1461), (1469), (1512) and (1513) one
                    ' place down, and both arrays end with an upper bound of 3.
                    listString(0) = StringaTesto(1462) '30 Minutes
                    listString(1) = StringaTesto(1463) '60 Minutes
                    listString(2) = StringaTesto(1461) ' 5 Minutes
                    listString(3) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(3)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Seconds
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds

            End Select

        Else

            ' Intervals match the other branch for codes 0 to 15. The output modes differ in two
            ' ways. StringaTesto(1515) sits where the other branch has CAB/USB (1659), and 1657
            ' and 1658 follow RS232-19200. Each list is therefore two entries longer, for example
            ' 9 instead of 7 for codes 0 and 1.
            Select Case intTypeInstr

                ' Same intervals as codes 0 and 1 in the other branch. The output modes have nine
                ' entries instead of seven.
                Case 0, 1
                    ' In this branch, str_RS485_232 always has nine entries plus the number of
                    ' entries from StringaTesto(1511) to (1514) that a code uses. That gives nine
                    ' for codes 0 and 1, ten for 2 to 5, eleven for 6 to 9, twelve for 10 to 13
                    ' and thirteen for 14 and 15.
                    ReDim listString(1)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    ReDim str_RS485_232(8)
                    str_RS485_232(0) = "---"
                    ' Takes the index that CAB/USB (1659) has for the same code in the other
                    ' branch.
                    str_RS485_232(1) = StringaTesto(1515)
                    str_RS485_232(2) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(3) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(4) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(5) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(6) = StringaTesto(1520) 'RS232-19200
                    ' In every case of this branch, 1657 and 1658 are the last two entries, at the
                    ' upper bound minus 1 and the upper bound.
                    str_RS485_232(7) = StringaTesto(1657)
                    str_RS485_232(8) = StringaTesto(1658)

                Case 2, 3
                    ' For codes 2 and 3 in this branch there are three intervals, as in the other
                    ' branch, and ten output modes: "---", StringaTesto(1514), (1515), the five
                    ' RS232 entries at indices 3 to 7, then (1657) and (1658) at indices 8 and 9.
                    ReDim listString(2)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1465) '10 Minutes
                    ReDim str_RS485_232(9)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1514) '10 Minutes Out
                    str_RS485_232(2) = StringaTesto(1515)
                    str_RS485_232(3) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(4) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(5) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(6) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(7) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(8) = StringaTesto(1657)
                    str_RS485_232(9) = StringaTesto(1658)

                Case 4, 5
                    ' In this branch, codes 4 and 5 differ from codes 2 and 3 at the same two
                    ' places as in the other branch. Interval index 2 holds StringaTesto(1463),
                    ' and output index 1 holds (1511).
                    ReDim listString(2)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1463) '60 Minutes
                    ReDim str_RS485_232(9)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1515)
                    str_RS485_232(3) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(4) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(5) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(6) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(7) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(8) = StringaTesto(1657)
                    str_RS485_232(9) = StringaTesto(1658)

                ' Codes 6 and 7: upper bound 10, so eleven output modes with 1515 at index 3.
                Case 6, 7
                    ' For codes 6 and 7, two short entries are present, so the RS232 entries move
                    ' to indices 4 to 8, and (1657) and (1658) take indices 9 and 10.
                    ReDim listString(4)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(10)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(3) = StringaTesto(1515)
                    str_RS485_232(4) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(5) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(6) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(7) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(8) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(9) = StringaTesto(1657)
                    str_RS485_232(10) = StringaTesto(1658)

                Case 8, 9
                    ' Codes 8 and 9 have eleven output modes like codes 6 and 7, but with (1511)
                    ' and (1514) in place of (1512) and (1513) before (1515). Indices 1 and 2
                    ' therefore differ between the two pairs, while indices 3 to 10 agree.
                    ReDim listString(3)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1465) '10 Minutes
                    listString(3) = StringaTesto(1463) '60 Minutes
                    ReDim str_RS485_232(10)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1514) '10 Minutes Out
                    str_RS485_232(3) = StringaTesto(1515)
                    str_RS485_232(4) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(5) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(6) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(7) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(8) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(9) = StringaTesto(1657)
                    str_RS485_232(10) = StringaTesto(1658)

                ' Codes 10 and 11: twelve output modes, so 1515 is at index 4 and RS232-1200 at
                ' index 5.
                Case 10, 11
                    ' Codes 10 and 11 put StringaTesto(1465) last, at interval index 5, after the
                    ' three intervals they share with codes 6 and 7 at indices 2 to 4.
                    ReDim listString(5)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    listString(5) = StringaTesto(1465) '10 Minutes
                    ReDim str_RS485_232(11)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1512) '1 Second
                    str_RS485_232(2) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(3) = StringaTesto(1514) '10 Minutes Out
                    str_RS485_232(4) = StringaTesto(1515)
                    str_RS485_232(5) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(6) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(7) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(8) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(9) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(10) = StringaTesto(1657)
                    str_RS485_232(11) = StringaTesto(1658)

                Case 12, 13
                    ' Codes 12 and 13 share indices 4 to 11 of the output list with codes 10 and
                    ' 11, and differ at indices 1 to 3. Here those hold (1511), (1512) and (1513),
                    ' against (1512), (1513) and (1514) for codes 10 and 11.
                    ReDim listString(5)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1462) '30 Minutes
                    listString(3) = StringaTesto(1461) ' 5 Minutes
                    listString(4) = StringaTesto(1469) ' 1 Minutes
                    listString(5) = StringaTesto(1463) '60 Minutes
                    ReDim str_RS485_232(11)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(4) = StringaTesto(1515)
                    str_RS485_232(5) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(6) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(7) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(8) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(9) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(10) = StringaTesto(1657)
                    str_RS485_232(11) = StringaTesto(1658)

                ' Codes 14 and 15: thirteen output modes, the most of any code in either branch.
                Case 14, 15
                    ' The intervals of codes 14 and 15 match the other branch entry for entry, so
                    ' for these codes listString does not depend on InstrModel. Only str_RS485_232
                    ' does, through (1515) at index 5 and the two entries appended at indices 11
                    ' and 12.
                    ReDim listString(6)
                    listString(0) = StringaTesto(1456) 'sConsoleMinute
                    listString(1) = StringaTesto(1457) 'sConsolHour
                    listString(2) = StringaTesto(1465) '10 Minutes
                    listString(3) = StringaTesto(1462) '30 Minutes
                    listString(4) = StringaTesto(1463) '60 Minutes
                    listString(5) = StringaTesto(1461) ' 5 Minutes
                    listString(6) = StringaTesto(1469) ' 1 Minutes
                    ReDim str_RS485_232(12)
                    str_RS485_232(0) = "---"
                    str_RS485_232(1) = StringaTesto(1511) '10 Second
                    str_RS485_232(2) = StringaTesto(1512) '1 Second
                    str_RS485_232(3) = StringaTesto(1513) '2 Seconds
                    str_RS485_232(4) = StringaTesto(1514) '10 Minutes Out
                    str_RS485_232(5) = StringaTesto(1515)
                    str_RS485_232(6) = StringaTesto(1516) 'RS232-1200
                    str_RS485_232(7) = StringaTesto(1517) 'RS232-2400
                    str_RS485_232(8) = StringaTesto(1518) 'RS232-4800
                    str_RS485_232(9) = StringaTesto(1519) 'RS232-9600
                    str_RS485_232(10) = StringaTesto(1520) 'RS232-19200
                    str_RS485_232(11) = StringaTesto(1657)
                    str_RS485_232(12) = StringaTesto(1658)

            End Select

        End If

        ' Runs for every code, so Label4 never keeps its state from a previous call. Odd codes 1
        ' to 23 show it; even codes and 25, 27 and 29 hide it. For example, code 7 shows it, while
        ' 6 and 25 do not.
        Select Case intTypeInstr

            ' The pairs 0 and 1 through 12 and 13, and 16 and 17 through 20 and 21, share their
            ' gauge and list settings above. On this screen, this label is what tells the two
            ' codes of a pair apart.
            Case 1, 3, 5, 7, 9, 11, 13, 15, 17, 19, 21, 23
                ' Text is written only on this path, each time Label4 is shown, so a shown Label4
                ' always carries StringaTesto(1586) as it stands at the time of the call. Label4
                ' belongs to GaugeContainer1, the container that codes 24 to 29 disable, but none
                ' of those codes reach this path.
                GaugeContainer1.Labels("Label4").Visible = True
                GaugeContainer1.Labels("Label4").Text = StringaTesto(1586) 'Tipo II

            ' Also covers 25, 27 and 29, which are odd but excluded above, and any code outside 0
            ' to 29.
            Case Else
                ' Hiding leaves Text as it was. After a switch from an odd code to an even one,
                ' Label4 still holds StringaTesto(1586) while it is hidden, and the next odd code
                ' writes the text again before showing it.
                GaugeContainer1.Labels("Label4").Visible = False

        End Select

    End Sub

End Class
