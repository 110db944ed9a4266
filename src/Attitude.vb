Public Class Attitude

    ''' <summary>
    ''' Load handler: fills captions from StringaTesto, switches on every indicator layer, then
    ''' seeds the indicator and both tilt gauges from the shared Variabili tilt values.
    ''' </summary>
    Private Sub Attitude_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Entry 1664 serves as window title, uppercased heading and, with an " X" or " Y" suffix,
        ' both gauge captions.
        Me.Text = StringaTesto(1664)
        Label_Title.Text = StringaTesto(1664).ToUpper
        Label_TiltX.Text = StringaTesto(1664) & " X"
        Label_TiltY.Text = StringaTesto(1664) & " Y"
        Label_Compass.Text = StringaTesto(1665)

        ' Control the display using the "display_layer" Property.

        AttitudeIndicator1.display_layer("Background") = True
        AttitudeIndicator1.display_layer("SkyGround") = True
        AttitudeIndicator1.display_layer("Pitch") = True
        AttitudeIndicator1.display_layer("TopBottom") = True
        AttitudeIndicator1.display_layer("Roll") = True
        AttitudeIndicator1.display_layer("Indicator") = True
        AttitudeIndicator1.display_layer("Stationary") = True

        ' Current Pitch In Degrees
        AttitudeIndicator1.CurrentPitch = Variabili.tilt_x
        ' Current Roll In Degrees
        AttitudeIndicator1.CurrentRoll = Variabili.tilt_y

        ' Invalidate requests a repaint so the pitch and roll just assigned are drawn.
        AttitudeIndicator1.Invalidate()

        ' The gauges' own labels are hidden; the Label_ controls set above carry the captions.
        GaugeTilt_X.Labels("Tilt_X").Visible = False
        GaugeTilt_Y.Labels("Tilt_Y").Visible = False
        GaugeCompass.Labels("Compass").Visible = False

        GaugeTilt_X.NumericIndicators("Tilt_X").Value = Variabili.tilt_x
        GaugeTilt_Y.NumericIndicators("Tilt_Y").Value = Variabili.tilt_y

    End Sub

    ''' <summary>
    ''' Roll maps to tilt_y; the spinner value is stored in Variabili first, then copied to
    ''' indicator and gauge.
    ''' </summary>
    Private Sub Roll_NUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roll_NUD.ValueChanged
        Variabili.tilt_y = CDec(sender.Value)
        AttitudeIndicator1.CurrentRoll = Variabili.tilt_y
        GaugeTilt_Y.NumericIndicators("Tilt_Y").Value = Variabili.tilt_y
    End Sub

    ''' <summary>
    ''' Pitch counterpart of the roll handler, driving tilt_x.
    ''' </summary>
    Private Sub Pitch_NUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pitch_NUD.ValueChanged
        Variabili.tilt_x = CDec(sender.Value)
        AttitudeIndicator1.CurrentPitch = Variabili.tilt_x
        GaugeTilt_X.NumericIndicators("Tilt_X").Value = Variabili.tilt_x
    End Sub
End Class
