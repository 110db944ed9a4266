' Displays one monitored value as a scrolling line chart alongside gauge indicators.
' SettingGraphic resets the chart, attaches a red curve to a rolling buffer of 900 points and sets
' the x window to -900..0. NuovoRecord is called for each record and reads shared state in
' Variabili at indiceMonitor. With no error text it appends a point and updates the gauges;
' otherwise it shows the error text. Either way it slides the x window by one. Each point carries
' a semicolon-joined tag that zg1_PointValueEvent splits to build the hover text. SettingGraphic
' must run first so that points added to list0 are drawn.
Imports ZedGraph

Public Class FormMonitor
    Public NomeText As String
    ''' <summary>
    ''' Capacity of the rolling buffer and width of the initial x window; once 900 points are held,
    ''' each new Add drops the oldest point.
    ''' </summary>
    Const NUMERO_CAMPIONI = 900
    Private list0 As New RollingPointPairList(NUMERO_CAMPIONI)
    Dim curve0 As LineItem

    Public Sub SettingGraphic()
        Dim pane = zg1.GraphPane
        ' Removing existing curves lets this method run again without stacking a second curve on
        ' the same list.
        pane.CurveList.Clear()
        zg1.Refresh()

        'gestione titoletto del grafico
        pane.Title.IsVisible = True

        pane.XAxis.Title.IsVisible = False
        pane.YAxis.Title.IsVisible = False

        pane.IsFontsScaled = False

        'gestione griglia
        'asse orizzontale
        pane.XAxis.MajorGrid.IsVisible = True
        pane.XAxis.MinorGrid.IsVisible = False
        ' Vertical grid lines every 100 x units, giving nine divisions across the 900-wide window.
        pane.XAxis.Scale.MajorStep = 100
        pane.XAxis.MajorGrid.Color = Color.Black
        'asse verticale 
        pane.YAxis.MinorTic.IsInside = False

        pane.YAxis.MajorGrid.IsVisible = False
        pane.YAxis.MinorGrid.IsVisible = False

        'gestione TIC
        pane.YAxis.MajorTic.IsOpposite = False
        pane.YAxis.MinorTic.IsOpposite = False
        'scala asse verticale
        pane.YAxis.Scale.MinorStepAuto = True
        pane.YAxis.Scale.MajorStepAuto = True

        'aggiunge la curva
        curve0 = pane.AddCurve("", list0, Color.Red, SymbolType.None)
        'gestione curva
        curve0.Line.IsSmooth = True
        curve0.Line.SmoothTension = 0.6F
        curve0.Line.Width = 1

        'settaggio scala orizzontale 
        pane.XAxis.Scale.Min = -NUMERO_CAMPIONI
        pane.XAxis.Scale.Max = 0

        'riabilita la visualizzazione su grafico
        zg1.IsShowPointValues = True
        zg1.AutoSize = True
        'conferma modifiche
        zg1.AxisChange()
        zg1.Refresh()
    End Sub
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub NuovoRecord()
        ' Both panel flags false hides the whole splitter; otherwise each panel is collapsed when
        ' its own flag is false.
        If Variabili.fg_panel_data_monitor = False AndAlso Variabili.fg_panel_monitor_monitor = False Then
            splitContainer1.Visible = False
        Else
            splitContainer1.Visible = True
            splitContainer1.Panel1Collapsed = Not Variabili.fg_panel_data_monitor
            splitContainer1.Panel2Collapsed = Not Variabili.fg_panel_monitor_monitor
        End If
        ' The chart title is shown only while the data panel is hidden.
        If Variabili.fg_panel_data_monitor = True Then
            zg1.GraphPane.Title.IsVisible = False
        Else
            zg1.GraphPane.Title.IsVisible = True
        End If



        'annulla flag di avvenuta ricezione
        If Variabili.fg_newData = True Then
            Variabili.fg_newData = False
            'beep
            If Variabili.fg_beep_monitor = True Then
                Console.Beep(1000, 100)
            End If
        End If


        'settaggi limite asse verticale
        If Not Variabili.varMonitorAuto(Variabili.indiceMonitor) Then
            'scala veritcale usando le variabili configurate
            zg1.GraphPane.YAxis.Scale.Min = Variabili.varMonitorScalaMin(Variabili.indiceMonitor)
            zg1.GraphPane.YAxis.Scale.Max = Variabili.varMonitorScalaMax(Variabili.indiceMonitor)
        Else
            'automatica
        End If
        If Variabili.varErrore(Variabili.indiceMonitor) = "" Then
            'senza errori---------------------------------------------------------
            Me.gaugeContainer1.NumericIndicators("Indicator4").Visible = True

            Me.gaugeContainer1.Labels("Label2").Visible = False


            Dim val1 As Double
            ' The value is rounded to the configured decimals before plotting and display, e.g.
            ' 21.456 with 1 decimal becomes 21.5.
            val1 = Math.Round(Variabili.varMonitor(Variabili.indiceMonitor), Variabili.varDecimali(Variabili.indiceMonitor))
            Dim min As Double
            min = Math.Round(Variabili.varMonitorMIN(Variabili.indiceMonitor), Variabili.varDecimali(Variabili.indiceMonitor))
            Dim max As Double
            max = Math.Round(Variabili.varMonitorMAX(Variabili.indiceMonitor), Variabili.varDecimali(Variabili.indiceMonitor))

            ' Tag layout is "newDataMonitor;label;value", read back as fields 0, 1 and 2 by the
            ' point-value handler.
            Dim newPointTag = Variabili.newDataMonitor & ";" & Variabili.varTestoMonitor(Variabili.indiceMonitor) & ";" & val1.ToString()

            ' The per-index counter is used as x, so successive points sit one x unit apart.
            list0.Add(Variabili.counter(Variabili.indiceMonitor), val1, newPointTag)
            Variabili.counter(Variabili.indiceMonitor) += 1


            zg1.GraphPane.Title.Text = Variabili.varTestoMonitor(Variabili.indiceMonitor) + "  " + val1.ToString()

            Me.gaugeContainer1.NumericIndicators("Indicator4").Decimals = Variabili.varDecimali(Variabili.indiceMonitor)
            Me.gaugeContainer1.NumericIndicators("Indicator4").Value = val1

            Me.gaugeContainer1.NumericIndicators("NumericIndicator1").Decimals = Variabili.varDecimali(Variabili.indiceMonitor)
            Me.gaugeContainer1.NumericIndicators("NumericIndicator1").Value = min

            Me.gaugeContainer1.NumericIndicators("NumericIndicator2").Decimals = Variabili.varDecimali(Variabili.indiceMonitor)
            Me.gaugeContainer1.NumericIndicators("NumericIndicator2").Value = max

        Else
            'CON ERRORI ----------------------------------------------------------
            Me.gaugeContainer1.NumericIndicators("Indicator4").Visible = False

            Me.gaugeContainer1.Labels("Label2").Visible = True

            Dim val1 As String 'testo
            val1 = Variabili.varErrore(Variabili.indiceMonitor)
            ' The counter advances even without a plotted point, leaving a one-unit gap, so x
            ' positions still track the record count.
            Variabili.counter(Variabili.indiceMonitor) += 1
            zg1.GraphPane.Title.Text = Variabili.varTestoMonitor(Variabili.indiceMonitor) + "  " + val1
            Me.gaugeContainer1.Labels("Label2").Text = val1

        End If '---------------------------------------------------------------------

        Me.gaugeContainer1.Labels("Label1").Text = Variabili.varTestoMonitor(Variabili.indiceMonitor)

        ' One step per call, matching the counter's one step per record, keeps the newest point at
        ' the right edge.
        zg1.GraphPane.XAxis.Scale.Min += 1
        zg1.GraphPane.XAxis.Scale.Max += 1

        zg1.AxisChange()
        zg1.Invalidate()


        'ridisegna il grafico
        zg1.Visible = True
    End Sub

    ''' <summary>
    ''' Celsius to Fahrenheit, e.g. 25 * 1.8 = 45, + 32 = 77.
    ''' </summary>
    Private Function ConvertGradiToFahrenheit(ByVal num As Double) As Double
        'gradi in fahrenheit
        num *= 1.8
        num += 32
        Return num
    End Function

    Private Sub FormMonitor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled unless chiudiChildForm is true.
        e.Cancel = Not Variabili.chiudiChildForm

    End Sub

    Private Sub FormMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The error label starts hidden; NuovoRecord shows it only while error text is present.
        Me.gaugeContainer1.Labels("Label2").Visible = False

    End Sub


    ''' <summary>
    ''' Builds the hover text as first tag field, a blank line, then "label = value". It returns an
    ''' empty string for invalid points or when the tag splits into fewer than three fields, since
    ''' the index error is caught.
    ''' </summary>
    Private Function zg1_PointValueEvent(sender As ZedGraphControl, pane As GraphPane, curve As CurveItem, iPt As Integer) As String Handles zg1.PointValueEvent
        Dim target As PointPair = curve(iPt)

        Dim returnValue As String = String.Empty

        'qui legge i tag letti sul db
        Dim elencoTag() As String = target.Tag.ToString().Split(";"c)
        If Not target.IsInvalid Then
            Try
                returnValue = elencoTag(0) + Environment.NewLine + Environment.NewLine + elencoTag(1) + " = " + elencoTag(2)
            Catch ex As Exception
            End Try
        End If
        Return returnValue
    End Function

End Class
