' The rules the jobs rest on: the SM and setup record checks, the wind statistics, the unit
' conversions with QFE/QNH, the configuration file and the .d32 header of the preview.
<Collection("Globals")>
Public Class RulesTests

    ''' <summary>
    ''' Each read returns the program's default FormSetup through My.Forms, so the tests fill and
    ''' check the same form instance that the program's own code works on, and values left by one
    ''' test stay on it for the next.
    ''' </summary>
    Private Shared ReadOnly Property Setup As FormSetup
        Get
            Return HD52_3D_S.My.MyProject.Forms.FormSetup
        End Get
    End Property

    ' The setup fields f0..f26 common to every model (as the instrument stand-in holds them).
    Private Const Comuni As String = "0;50;1;0;1;1;1;0;0;2;1;5;E;10;4;0;0;1;8;4;0;0;0;1;5;0;3"

    ''' <summary>
    ''' Finds the method by name alone among instance members, public or not, and invokes it. The
    ''' Object it returns goes straight into Assert calls, so a Boolean result is compared as a
    ''' boxed value.
    ''' </summary>
    Private Shared Function Chiama(ByVal obj As Object, ByVal nome As String, ParamArray ByVal args() As Object) As Object
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Return obj.GetType().GetMethod(nome, flags).Invoke(obj, args)
    End Function

    ' The identity as the G0 and RAT replies set it: model name and 0-based code.
    Private Shared Sub Identita(ByVal modello As String, ByVal codice As Integer)
        ' Only the model name and code change from test to test. Firmware and submodel stay fixed,
        ' so results that depend on them are the same for each case.
        Variabili.InfoStrumento.InstrModel = modello
        Variabili.InfoStrumento.InstrCode = codice
        Variabili.InfoStrumento.InstrFirmVer = "V01.20"
        Variabili.InfoStrumento.InstrSubModel = "0"
    End Sub

    ''' <summary>
    ''' Each test gets a fresh ini folder before Startup.Main reads its configuration. The identity
    ''' comes after start-up, so model(0) with code 0 is what the test runs with.
    ''' </summary>
    Private Shared Sub Avvia()
        TestEnv.NewIniFolder()
        Startup.Main()
        Identita(Variabili.model(0), 0)
    End Sub

    <Fact>
    Public Sub VerificaRecord_SM_FieldCountPerModel_AndNoEmptyField()
        ' All the work runs on the GUI thread, because the forms touched here belong to that
        ' thread.
        Gui.Esegui(Sub()
                       Avvia()
                       ' A twelve-field record; the fourteen-field one adds two more fields.
                       ' model(0) accepts twelve fields even with a trailing carriage return, and
                       ' refuses fourteen or a blank field. model_hd51(0) needs fourteen and
                       ' refuses twelve.
                       Dim dodici = "3.52;181.4;21.3;45.2;1013.2;350;0.4;-1.2;3.40;9.1;275.0;0"
                       Dim quattordici = dodici & ";1.250;2.0"
                       For Each c In {(Variabili.model(0), dodici & vbCr, True),
                                      (Variabili.model(0), quattordici, False),
                                      (Variabili.model(0), dodici.Replace("181.4", ""), False),
                                      (Variabili.model_hd51(0), quattordici, True),
                                      (Variabili.model_hd51(0), dodici, False)}
                           Variabili.InfoStrumento.InstrModel = c.Item1
                           ' Only InstrModel changes between cases, so each outcome follows from
                           ' the model name and the record alone.
                           Assert.Equal(c.Item3, Chiama(Main, "VerificaRecord_SM", c.Item2))
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub VerificoCampi_PassesAValidRecord_RejectsOneValueOutOfRange()
        Gui.Esegui(Sub()
                       Avvia()
                       ' Comuni plus ";N" gives 28 strings. CObj makes the whole String array a
                       ' single argument; without it, the ParamArray would take the array as its
                       ' own and pass 28 separate arguments.
                       Assert.True(Chiama(Setup, "VerificoCampi", CObj((Comuni & ";N").Split(";"c))))
                       ' f4, the wind unit code, runs 1 to 5.
                       Dim campi = (Comuni & ";N").Split(";"c)
                       ' f4 is "1" in Comuni; "6" is one past the top of its range.
                       campi(4) = "6"
                       Assert.False(Chiama(Setup, "VerificoCampi", CObj(campi)))
                       ' An empty language (f10) or detector type (f23) is refused too.
                       For Each i In {10, 23}
                           ' A fresh split for each case, so only one field is wrong at a time.
                           campi = (Comuni & ";N").Split(";"c)
                           campi(i) = ""
                           Assert.False(Chiama(Setup, "VerificoCampi", CObj(campi)), "f" & i)
                       Next
                   End Sub)
    End Sub

    ' GP gives "user;fields;compass": 29 plain HD52, 31 with rain, 35 HD51, 28 old firmware.
    <Fact>
    Public Sub LoadValue_AcceptsTheRecordLengthsOfEachModel()
        Gui.Esegui(Sub()
                       ' Any message box shown during the loads is answered and recorded; the list
                       ' is checked empty at the end.
                       Using d As New Dialoghi()
                           Avvia()
                           ' Items left in ComboBox28 by earlier tests are cleared, and the list
                           ' is refilled with the m/s values.
                           Setup.ComboBox28.Items.Clear()
                           Setup.ComboBox28.Items.AddRange(Variabili.AirSpeedMaxOut_ms)
                           ' The first 26 common fields (f0..f25). Counting the user field and the
                           ' compass field gives these lengths: 1+26+1=28, 1+27+1=29, 1+27+3=31,
                           ' 1+27+7=35. The 30-field record is refused, and so is a 29-field
                           ' record given to an HD51 model, which needs 35.
                           Dim vecchio = String.Join(";", Comuni.Split(";"c).Take(26))
                           For Each c In {(Variabili.model(0), "P29;" & Comuni & ";0", True),
                                          (Variabili.model(16), "P31;" & Comuni & ";1;200;0", True),
                                          (Variabili.model_hd51(0), "P35;" & Comuni & ";N;0;10;60;0;0;0", True),
                                          (Variabili.model(0), "P28;" & vecchio & ";0", True),
                                          (Variabili.model(0), "P30;" & Comuni & ";1;0", False),
                                          (Variabili.model_hd51(0), "P29b;" & Comuni & ";0", False)}
                               Identita(c.Item1, 0)
                               ' Cleared first, so the next check shows whether the load wrote the
                               ' user field: the record's first field on success, still empty on
                               ' failure.
                               Setup.TextBox1.Text = ""
                               Assert.Equal(c.Item3, Setup.LoadValue(c.Item2.Split(";"c)))
                               Assert.Equal(If(c.Item3, c.Item2.Split(";"c)(0), ""), Setup.TextBox1.Text)
                               ' A load that passes leaves the edit tracking on.
                               If c.Item3 Then Assert.False(TestEnv.Privato(Setup, "fg_load"))
                           Next
                           ' An old instrument's minimum speed, 50 cm/s, shown in km/h.
                           Variabili.umW = "km/h"
                           ' Finally puts m/s back even if an assertion fails, so later tests
                           ' start from the default wind unit.
                           Try
                               Identita(Variabili.model(0), 0)
                               Assert.True(Setup.LoadValue(("P28;" & vecchio & ";0").Split(";"c)))
                               ' 50 cm/s = 0.5 m/s, and 0.5 × 3.6 = 1.8 km/h.
                               Assert.Equal(1.8D, Setup.NumericUpDown5.Value)
                           Finally
                               Variabili.umW = "m/s"
                           End Try
                           Assert.Empty(d.Visti)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ParserConf_SkipsTheHeaderLines()
        Gui.Esegui(Sub()
                       Avvia()
                       Dim file = Path.Combine(Variabili.DirectoryIni, "conf.txt")
                       IO.File.WriteAllText(file, Variabili.stringaDiRiconoscimento_HD52 & vbCrLf & "/*#@ note" & vbCrLf & "SITE9;" & Comuni & ";N" & vbCrLf)
                       Assert.True(Chiama(Setup, "ParserConf", file))
                       Assert.Equal("SITE9", Setup.TextBox1.Text)
                   End Sub)
    End Sub

    ''' <summary>
    ''' Each sample pushes its speed and then its direction, so the two buffers advance together and
    ''' each direction stays paired with its speed.
    ''' </summary>
    Private Shared Sub Campioni(ByVal velocita As Double, ByVal rotta As Double, Optional ByVal n As Integer = 1)
        For i = 1 To n
            Chiama(Main, "AddData", velocita)
            Chiama(Main, "AddDataDIR", rotta)
        Next
    End Sub

    ' As the first sample after S0 does (ElaboraDato).
    Private Shared Sub Azzera()
        ' Both the speed and the direction buffers are reset, with the same argument.
        Main.ResetBuffers_SPEED(0)
        Main.ResetBuffers_DIR(0)
    End Sub

    <Fact>
    Public Sub WindBuffers_MinMaxAverage_AndVectorMeans()
        Gui.Esegui(Sub()
                       Avvia()
                       Azzera()
                       ' Speeds 2, 4 and 9 give min 2, max 9 and average 15/3 = 5. Directions 30,
                       ' 60 and 45 give min 30 and max 60.
                       Campioni(2, 30) : Campioni(4, 60) : Campioni(9, 45)
                       For Each c In {("Buffer_2min_MIN", 2.0), ("Buffer_2min_MAX", 9.0), ("Buffer_2min_AVG", 5.0),
                                      ("Buffer_10min_MIN", 2.0), ("Buffer_10min_MAX", 9.0), ("Buffer_10min_AVG", 5.0),
                                      ("Buffer_DIR_2min_MIN", 30.0), ("Buffer_DIR_2min_MAX", 60.0),
                                      ("Buffer_DIR_10min_MIN", 30.0), ("Buffer_DIR_10min_MAX", 60.0)}
                           ' The boxed result from Chiama is compared with the Double using
                           ' late-bound equality. The buffer name is the failure message.
                           Assert.True(c.Item2 = Chiama(Main, c.Item1), c.Item1)
                       Next

                       ' Speed-weighted vector means, one case per quadrant, the wrap-around at north
                       ' and a calm sample that adds nothing.
                       For Each c In {({(5.0, 350.0), (5.0, 10.0)}, 0.0), ({(10.0, 30.0), (10.0, 60.0)}, 45.0),
                                      ({(3.0, 90.0)}, 90.0), ({(3.0, 120.0)}, 120.0), ({(3.0, 210.0)}, 210.0),
                                      ({(3.0, 300.0)}, 300.0), ({(10.0, 0.0), (0.0, 180.0)}, 0.0)}
                           ' The buffers are emptied before each case, so no sample from an
                           ' earlier case enters the mean.
                           Azzera()
                           For Each s In c.Item1
                               Campioni(s.Item1, s.Item2)
                           Next
                           ' Compared to six decimals. For 5 at 350° and 5 at 10°, the east and
                           ' west parts cancel and the mean is 0°, not the arithmetic 180°. A
                           ' speed-0 sample at 180° adds nothing, so 10 at 0° stays 0°.
                           Assert.Equal(c.Item2, Main.Wind2minAverage(), 6)
                           Assert.Equal(c.Item2, Main.Wind10minAverage(), 6)
                       Next

                       ' Past 120 samples the 2-minute ring holds only the last 120; the 10-minute
                       ' ring still holds them all.
                       Azzera()
                       ' 140 samples go in: 20 at 10 m/s from 90°, then 120 at 1 m/s from 270°.
                       ' The 2-minute head wraps to 140 − 120 = 20 and keeps only the 270°
                       ' samples. The 10-minute ring sums 200 east against 120 west, so its mean
                       ' is 90°.
                       Campioni(10, 90, 20) : Campioni(1, 270, 120)
                       Assert.True(Variabili.fg_Buff_2min_full)
                       Assert.Equal(20, Variabili.Head_2min)
                       Assert.Equal(140, Variabili.Head_10min)
                       Assert.Equal(270.0, Main.Wind2minAverage(), 6)
                       Assert.Equal(90.0, Main.Wind10minAverage(), 6)
                       ' A reset clears the full flag and returns the 10-minute head to 0.
                       Azzera()
                       Assert.False(Variabili.fg_Buff_2min_full)
                       Assert.Equal(0, Variabili.Head_10min)
                   End Sub)
    End Sub

    ' An SM record of a wind, temperature and pressure model (code 15), shown in each unit with
    ' five decimals; sensor and airport at 100 m. QFE = 1000·(1 + 100·9.81/(287·293.15)) hPa and
    ' QNH = QFE·exp(100·9.81/(287·(288.15 - 0.325))), each in the pressure unit.
    <Fact>
    Public Sub SmRecord_ConvertsToTheChosenUnits_WithQfeQnh()
        Gui.Esegui(Sub()
                       Using d As New Dialoghi()
                           Dim ini = TestEnv.NewIniFolder()
                           ' Thirteen resolution fields, each "5", so every shown value has five
                           ' decimals.
                           IO.File.WriteAllText(ini & "resolution.txt", String.Join(";", Enumerable.Repeat("5", 13)))
                           ' The sensor and airport heights used by the QFE/QNH formulas above.
                           ' They are written before Startup.Main so start-up reads them.
                           IO.File.WriteAllText(ini & "qfe_qnh.txt", "10000;10000")
                           Startup.Main()
                           Identita(Variabili.model(14), 14)
                           ' Each tuple holds: wind unit, expected speed, temperature unit,
                           ' expected temperature, expected tenth record field, pressure unit,
                           ' expected pressure, QFE and QNH. For example, 10 m/s = 36 km/h, 20 °C
                           ' = 68 °F and 1000 hPa ≈ 750.064 mmHg.
                           For Each c In {("m/s", 10.0, "°C", 20.0, 5.0, "hPa", 1000.0, 1011.65996, 1023.74574),
                                          ("cm/s", 1000.0, "°F", 68.0, 41.0, "mmHg", 750.064, 758.80972, 767.87482),
                                          ("km/h", 36.0, "°C", 20.0, 5.0, "inchHg", 29.5301, 29.87442, 30.23131),
                                          ("knots", 19.438, "°F", 68.0, 41.0, "mmH2O", 10197.2, 10316.09899, 10439.34004),
                                          ("mph", 22.369, "°C", 20.0, 5.0, "inchH2O", 401.463, 406.14404, 410.99604),
                                          ("m/s", 10.0, "°F", 68.0, 41.0, "atm", 0.98692, 0.99843, 1.01036)}
                               Variabili.umW = c.Item1 : Variabili.umT = c.Item3 : Variabili.umP = c.Item6
                               ' This sets up what a received SM reply leaves behind: the command
                               ' sent, the reply text ending in "|" and a carriage return, and
                               ' "SM" in the command list. ElaboraDato then works on that state.
                               ' "ts" becomes the first field of NewRecord.
                               Variabili.newDataMonitor = "ts"
                               Variabili.DatoSpedito = "SM"
                               Variabili.DatoRicevuto = "10;90;20;50;1000;400;1.5;-2.5;10;5;0;0|" & vbCr
                               Main.ListBox_SerCmd.Items.Add("SM")
                               Chiama(Main, "ElaboraDato")
                               Assert.Equal(c.Item2, Main.GaugeContainer1.NumericIndicators("WindSpeed").Value, 5)
                               Assert.Equal(c.Item4, Main.GaugeContainer2.NumericIndicators("Indicator2").Value, 5)
                               Assert.Equal(c.Item7, Main.GaugeContainer5.NumericIndicators("Indicator5").Value, 5)
                               Assert.Equal(c.Item8, Main.GaugeContainer1.NumericIndicators("QFE").Value, 5)
                               Assert.Equal(c.Item9, Main.GaugeContainer1.NumericIndicators("QNH").Value, 5)
                               ' NewRecord carries the converted values and the record's other
                               ' fields as they arrive. The tenth field, 5, is converted like a
                               ' temperature: 5 °C is 41 °F.
                               Assert.Equal(String.Join(";", "ts", c.Item2, 90, c.Item4, 50, c.Item7, 400, c.Item5, 0, 0), Variabili.NewRecord)
                           Next
                           ' No message box was shown for any unit combination.
                           Assert.Empty(d.Visti)
                       End Using
                   End Sub)
    End Sub

    ' A .d32 as the monitor writes it: header with model, serial, firmware + user and two channels,
    ' the column titles, then three data lines.
    <Fact>
    Public Sub LetturaParametriFile_ReadsTheD32Header()
        Gui.Esegui(Sub()
                       Avvia()
                       ' The file name begins with the serial that the header also carries.
                       Dim file = Path.Combine(Variabili.DirectoryIni, "19012345 x.d32")
                       IO.File.WriteAllText(file, String.Join(vbCrLf,
                           "[scarta],HD52.1S3D,19012345,0120000000USER01,48,MONITOR,1,60,1,,AVG Wind Speed,,,m/s,,AVG Wind Direction,,,°",
                           "Err Code,Date,AVG Wind Speed  ( m/s ),AVG Wind Direction  ( ° )",
                           "00,24/05/03 10:00:00,3.52,181.4", "00,24/05/03 10:01:00,3.60,182.0", "00,24/05/03 10:02:00,3.71,183.9") & vbCrLf)
                       Assert.True(Chiama(Main, "LetturaParametriFile", file))
                       ' "0120000000USER01" yields firmware "01.20" and user "USER01". The first
                       ' and last data-line dates and the count of three data lines fill the
                       ' remaining labels.
                       Assert.Equal({"HD52.1S3D", "19012345", "01.20", "USER01", "24/05/03 10:00:00", "24/05/03 10:02:00", "3"},
                                    {Main.Label2.Text, Main.Label4.Text, Main.Label6.Text, Main.Label8.Text, Main.Label10.Text, Main.Label12.Text, Main.Label14.Text})
                       ' A dictionary text, an empty line, then one line per channel: its
                       ' two-digit number, a tab and the column title from the file's second line.
                       Assert.Equal({Dizionario.StringaTesto(1258), "", "01" & vbTab & "AVG Wind Speed  ( m/s )", "02" & vbTab & "AVG Wind Direction  ( ° )"},
                                    Main.ListBox1.Items.Cast(Of String).ToArray())
                       ' A file without its second line is refused.
                       IO.File.WriteAllText(file, "[scarta],HD52.1S3D")
                       ' With only one line present, the header read fails and returns False.
                       Assert.False(Chiama(Main, "LetturaParametriFile", file))
                   End Sub)
    End Sub

End Class
