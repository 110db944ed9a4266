' Stand-in for the AttitudeIndicator control (AttitudeIndicator.AttitudeIndicator), which no package
' registry serves. It is a plain stand-in written from the callers: it holds only the members that
' the program uses and draws a simple artificial horizon. Each part ("layer") is drawn only when
' display_layer(name) is on: Background, TopBottom, SkyGround, Pitch, Roll, Stationary, Indicator.

Imports System.Drawing.Drawing2D

Namespace AttitudeIndicator

    Public Class AttitudeIndicator
        Inherits Control

        Private _controlWidth As Integer
        Private _currentPitch As Decimal
        Private _currentRoll As Decimal
        Private ReadOnly livelli As New Dictionary(Of String, Boolean)

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>Side of the drawn instrument in pixels (0: the smaller side of the control).</summary>
        Public Property ControlWidth As Integer
            Get
                Return _controlWidth
            End Get
            Set(value As Integer)
                _controlWidth = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Pitch in degrees, nose up positive: the horizon moves down.</summary>
        Public Property CurrentPitch As Decimal
            Get
                Return _currentPitch
            End Get
            Set(value As Decimal)
                _currentPitch = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Roll in degrees, right wing down positive: the horizon turns anticlockwise.</summary>
        Public Property CurrentRoll As Decimal
            Get
                Return _currentRoll
            End Get
            Set(value As Decimal)
                _currentRoll = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Whether a layer is drawn; every layer starts off.</summary>
        Public Property display_layer(name As String) As Boolean
            Get
                Return livelli.ContainsKey(name) AndAlso livelli(name)
            End Get
            Set(value As Boolean)
                livelli(name) = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim lato As Single = If(_controlWidth > 0, _controlWidth, Math.Min(ClientSize.Width, ClientSize.Height))
            If lato < 10 Then Return
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            Dim cx As Single = ClientSize.Width / 2.0!
            Dim cy As Single = ClientSize.Height / 2.0!
            Dim raggio As Single = lato / 2 * 0.95!
            Dim interno As Single = raggio * 0.82!
            Dim roll As Single = CSng(_currentRoll)
            ' Pixels per degree of pitch; beyond 90 degrees the horizon stays out of sight.
            Dim ppg As Single = interno / 45.0!
            Dim spostamento As Single = Math.Max(-90.0!, Math.Min(90.0!, CSng(_currentPitch))) * ppg
            Dim cielo As Color = Color.FromArgb(40, 130, 220)
            Dim terra As Color = Color.FromArgb(150, 95, 45)
            Dim stato As GraphicsState

            If display_layer("Background") Then
                Using b As New SolidBrush(Color.FromArgb(45, 45, 45))
                    g.FillRectangle(b, cx - lato / 2, cy - lato / 2, lato, lato)
                End Using
            End If

            ' TopBottom: the outer ring, sky above and ground below, turning with the roll.
            If display_layer("TopBottom") Then
                stato = g.Save()
                Using anello As New GraphicsPath
                    anello.AddEllipse(cx - raggio, cy - raggio, 2 * raggio, 2 * raggio)
                    anello.AddEllipse(cx - interno, cy - interno, 2 * interno, 2 * interno)
                    g.SetClip(anello)
                End Using
                g.TranslateTransform(cx, cy)
                g.RotateTransform(-roll)
                Using b As New SolidBrush(ControlPaint.Dark(cielo))
                    g.FillRectangle(b, -raggio, -raggio, 2 * raggio, raggio)
                End Using
                Using b As New SolidBrush(ControlPaint.Dark(terra))
                    g.FillRectangle(b, -raggio, 0, 2 * raggio, raggio)
                End Using
                g.Restore(stato)
            End If

            ' SkyGround and Pitch: inside the inner circle, turned by the roll and moved by the pitch.
            If display_layer("SkyGround") OrElse display_layer("Pitch") Then
                stato = g.Save()
                Using cerchio As New GraphicsPath
                    cerchio.AddEllipse(cx - interno, cy - interno, 2 * interno, 2 * interno)
                    g.SetClip(cerchio)
                End Using
                g.TranslateTransform(cx, cy)
                g.RotateTransform(-roll)
                If display_layer("SkyGround") Then
                    Using b As New SolidBrush(cielo)
                        g.FillRectangle(b, -2 * raggio, spostamento - 4 * raggio, 4 * raggio, 4 * raggio)
                    End Using
                    Using b As New SolidBrush(terra)
                        g.FillRectangle(b, -2 * raggio, spostamento, 4 * raggio, 4 * raggio)
                    End Using
                    Using p As New Pen(Color.White, Math.Max(raggio * 0.012!, 1.0!))
                        g.DrawLine(p, -2 * raggio, spostamento, 2 * raggio, spostamento)
                    End Using
                End If
                If display_layer("Pitch") Then
                    Using p As New Pen(Color.White, Math.Max(raggio * 0.01!, 1.0!)),
                          f As New Font(FontFamily.GenericSansSerif, Math.Max(raggio * 0.07!, 1.0!), FontStyle.Bold, GraphicsUnit.Pixel),
                          sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                        For gradi As Integer = -30 To 30 Step 5
                            If gradi <> 0 Then
                                Dim y As Single = spostamento - gradi * ppg
                                Dim mezza As Single = If(gradi Mod 10 = 0, 0.25!, 0.12!) * raggio
                                g.DrawLine(p, -mezza, y, mezza, y)
                                If gradi Mod 10 = 0 Then
                                    Dim testo As String = Math.Abs(gradi).ToString()
                                    g.DrawString(testo, f, Brushes.White, -mezza - raggio * 0.1!, y, sf)
                                    g.DrawString(testo, f, Brushes.White, mezza + raggio * 0.1!, y, sf)
                                End If
                            End If
                        Next
                    End Using
                End If
                g.Restore(stato)
            End If

            ' Roll: the bank marks on the ring, turning with the roll.
            If display_layer("Roll") Then
                stato = g.Save()
                g.TranslateTransform(cx, cy)
                g.RotateTransform(-roll)
                Using p As New Pen(Color.White, Math.Max(raggio * 0.015!, 1.0!))
                    For Each gradi As Integer In New Integer() {-90, -60, -45, -30, -20, -10, 0, 10, 20, 30, 45, 60, 90}
                        Dim rad As Double = (gradi - 90) * Math.PI / 180
                        Dim lungo As Single = If(gradi Mod 30 = 0, 0.14!, 0.08!) * raggio
                        g.DrawLine(p, CSng(Math.Cos(rad)) * interno, CSng(Math.Sin(rad)) * interno,
                                   CSng(Math.Cos(rad)) * (interno + lungo), CSng(Math.Sin(rad)) * (interno + lungo))
                    Next
                End Using
                g.Restore(stato)
            End If

            ' Stationary: the bezel and the fixed index at the top.
            If display_layer("Stationary") Then
                Using p As New Pen(Color.Gray, Math.Max(raggio * 0.03!, 1.0!))
                    g.DrawEllipse(p, cx - raggio, cy - raggio, 2 * raggio, 2 * raggio)
                End Using
                Dim punte As PointF() = {New PointF(cx, cy - interno), New PointF(cx - raggio * 0.06!, cy - interno - raggio * 0.1!),
                                          New PointF(cx + raggio * 0.06!, cy - interno - raggio * 0.1!)}
                g.FillPolygon(Brushes.Yellow, punte)
            End If

            ' Indicator: the fixed aircraft symbol.
            If display_layer("Indicator") Then
                Using p As New Pen(Color.Yellow, Math.Max(raggio * 0.035!, 2.0!))
                    g.DrawLine(p, cx - raggio * 0.5!, cy, cx - raggio * 0.18!, cy)
                    g.DrawLine(p, cx + raggio * 0.18!, cy, cx + raggio * 0.5!, cy)
                End Using
                Dim punto As Single = raggio * 0.035!
                g.FillEllipse(Brushes.Yellow, cx - punto, cy - punto, 2 * punto, 2 * punto)
            End If
        End Sub
    End Class

End Namespace
