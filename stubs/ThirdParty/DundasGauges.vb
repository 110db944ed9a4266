' Stand-in for the Dundas Gauge for Windows Forms control (namespace Dundas.Gauges.WinControl),
' which no package registry serves. It is a plain stand-in written from the callers: it holds only
' the members that the program's code and designers use, and paints them in a simple way.
' Locations and sizes of the elements are percentages of the container.

Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Globalization

Namespace Dundas.Gauges.WinControl

    Public Enum GlassEffect
        None
        Simple
    End Enum

    Public Enum BackFrameShape
        Rectangular
    End Enum

    Public Enum BackFrameStyle
        None
        Simple
    End Enum

    Public Enum FontUnit
        [Default]
        Percent
    End Enum

    Public Enum GradientType
        None
    End Enum

    Public Enum NumericIndicatorStyle
        Digital7Segment
    End Enum

    Public Enum ShowSign
        NegativeOnly
        Both
    End Enum

    ''' <summary>Position of an element, in percent of the container.</summary>
    Public Class GaugeLocation
        Public Property X As Single
        Public Property Y As Single
    End Class

    ''' <summary>Size of an element, in percent of the container.</summary>
    Public Class GaugeSize
        Public Property Width As Single = 100.0!
        Public Property Height As Single = 100.0!
    End Class

    ''' <summary>What every element has: a name, a visibility and the object that holds it.</summary>
    Public MustInherit Class GaugeElement
        Private _visible As Boolean = True

        ' The GaugeContainer or the CircularGauge whose collection holds the element.
        Friend Owner As Object

        Public Property Name As String = ""

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Friend ReadOnly Property Container As GaugeContainer
            Get
                Dim o As Object = Owner
                While TypeOf o Is GaugeElement
                    o = DirectCast(o, GaugeElement).Owner
                End While
                Return TryCast(o, GaugeContainer)
            End Get
        End Property

        ' Repaints the container that shows the element.
        Friend Sub Changed()
            Dim c As GaugeContainer = Container
            If c IsNot Nothing Then c.Invalidate()
        End Sub
    End Class

    ''' <summary>Elements of one kind, found by position or by name.</summary>
    Public Class GaugeElementCollection(Of T As GaugeElement)
        Implements IEnumerable(Of T)

        Private ReadOnly elementi As New List(Of T)
        Private ReadOnly proprietario As Object

        Friend Sub New(owner As Object)
            proprietario = owner
        End Sub

        Public Sub Add(item As T)
            item.Owner = proprietario
            elementi.Add(item)
            item.Changed()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return elementi.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As T
            Get
                Return elementi(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As T
            Get
                For Each e As T In elementi
                    If e.Name = name Then Return e
                Next
                Throw New ArgumentException("No element named '" & name & "'.", "name")
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
            Return elementi.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return elementi.GetEnumerator()
        End Function
    End Class

    Public Class GaugeLabelCollection
        Inherits GaugeElementCollection(Of GaugeLabel)
        Friend Sub New(owner As Object)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class NumericIndicatorCollection
        Inherits GaugeElementCollection(Of NumericIndicator)
        Friend Sub New(owner As Object)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class InputValueCollection
        Inherits GaugeElementCollection(Of InputValue)
        Friend Sub New(owner As Object)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class CircularGaugeCollection
        Inherits GaugeElementCollection(Of CircularGauge)
        Friend Sub New(owner As Object)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class CircularRangeCollection
        Inherits GaugeElementCollection(Of CircularRange)
        Friend Sub New(owner As Object)
            MyBase.New(owner)
        End Sub
    End Class

    Public Class CircularPointerCollection
        Inherits GaugeElementCollection(Of CircularPointer)
        Friend Sub New(owner As Object)
            MyBase.New(owner)
        End Sub
    End Class

    ''' <summary>The background of the container: a gradient, a border and an optional glass shine.</summary>
    Public Class BackFrame
        Public Property BackColor As Color = Color.Silver
        Public Property BackGradientEndColor As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        ' Width of the frame around the background, in percent of the smaller side.
        Public Property FrameWidth As Single
        Public Property GlassEffect As GlassEffect = GlassEffect.None
        Public Property Shape As BackFrameShape = BackFrameShape.Rectangular
        Public Property Style As BackFrameStyle = BackFrameStyle.Simple

        Friend Sub Paint(g As Graphics, area As Rectangle)
            Dim bordo As Single = FrameWidth * Math.Min(area.Width, area.Height) / 100.0!
            Dim r As New RectangleF(area.X + bordo, area.Y + bordo, area.Width - 2 * bordo, area.Height - 2 * bordo)
            If r.Width < 1 OrElse r.Height < 1 Then Return
            If BackGradientEndColor.IsEmpty Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            Else
                Using b As New LinearGradientBrush(r, BackColor, BackGradientEndColor, LinearGradientMode.Vertical)
                    g.FillRectangle(b, r)
                End Using
            End If
            If GlassEffect = GlassEffect.Simple Then
                Using b As New SolidBrush(Color.FromArgb(40, Color.White))
                    g.FillRectangle(b, r.X, r.Y, r.Width, r.Height / 2)
                End Using
            End If
            If Style = BackFrameStyle.Simple AndAlso BorderWidth > 0 Then
                Using p As New Pen(Color.FromArgb(64, 64, 64), BorderWidth)
                    p.Alignment = PenAlignment.Inset
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>A text placed on the container.</summary>
    Public Class GaugeLabel
        Inherits GaugeElement

        Private _text As String = ""

        Public ReadOnly Property Location As New GaugeLocation
        Public ReadOnly Property Size As New GaugeSize
        Public Property BackColor As Color = Color.Transparent
        Public Property BackGradientEndColor As Color = Color.Empty
        Public Property TextColor As Color = Color.Black
        Public Property Font As Font = Control.DefaultFont
        ' Percent: Font.Size is a percentage of the container's smaller side.
        Public Property FontUnit As FontUnit = FontUnit.Default
        Public Property TextAlignment As ContentAlignment = ContentAlignment.TopLeft
        ''' <summary>
        ''' Parent is never read: this stub always places the label in percent of the whole
        ''' container, whereas Dundas places a label that names a parent gauge inside that gauge.
        ''' </summary>
        Public Property Parent As String = ""

        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value
                Changed()
            End Set
        End Property

        Friend Sub Paint(g As Graphics, c As GaugeContainer)
            Dim r As RectangleF = c.PercentRect(Location, Size)
            If BackColor.A > 0 Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            If String.IsNullOrEmpty(_text) Then Return
            Dim f As Font = Font
            If FontUnit = FontUnit.Percent Then
                Dim px As Single = Font.Size * Math.Min(c.ClientSize.Width, c.ClientSize.Height) / 100.0!
                f = New Font(Font.FontFamily, Math.Max(px, 1.0!), Font.Style, GraphicsUnit.Pixel)
            End If
            Using sf As StringFormat = Allineamento(TextAlignment), b As New SolidBrush(TextColor)
                g.DrawString(_text, f, b, r, sf)
            End Using
            If f IsNot Font Then f.Dispose()
        End Sub

        Private Shared Function Allineamento(a As ContentAlignment) As StringFormat
            Dim sf As New StringFormat
            Select Case a
                Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft
                    sf.Alignment = StringAlignment.Near
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    sf.Alignment = StringAlignment.Center
                Case Else
                    sf.Alignment = StringAlignment.Far
            End Select
            Select Case a
                Case ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight
                    sf.LineAlignment = StringAlignment.Near
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                    sf.LineAlignment = StringAlignment.Center
                Case Else
                    sf.LineAlignment = StringAlignment.Far
            End Select
            Return sf
        End Function
    End Class

    ''' <summary>A number shown as digits, right-aligned, with dim "8" digits behind it.</summary>
    Public Class NumericIndicator
        Inherits GaugeElement

        Private _value As Double
        Private _decimals As Integer = 2

        Public ReadOnly Property Location As New GaugeLocation
        Public ReadOnly Property Size As New GaugeSize
        Public Property BackColor As Color = Color.Transparent
        Public Property BackGradientEndColor As Color = Color.Empty
        Public Property BackGradientType As GradientType = GradientType.None
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer
        ''' <summary>
        ''' DecimalColor is never read here, so the decimals are painted in DigitColor like the
        ''' other digits; Dundas gives the decimal digits their own colour.
        ''' </summary>
        Public Property DecimalColor As Color = Color.White
        Public Property DigitColor As Color = Color.White
        Public Property LedDimColor As Color = Color.Empty
        ' Number of digits shown, the decimals included.
        Public Property Digits As Integer = 6
        Public Property Parent As String = ""
        Public Property ValueSource As String = ""
        Public Property RefreshRate As Single
        Public Property ShowDecimalPoint As Boolean = True
        Public Property ShowLeadingZeros As Boolean
        Public Property ShowSign As ShowSign = ShowSign.NegativeOnly
        ''' <summary>
        ''' Style is stored but never read: this stub always writes the value as bold monospace
        ''' text, while Dundas draws the digits as seven-segment figures when Style is
        ''' Digital7Segment.
        ''' </summary>
        Public Property Style As NumericIndicatorStyle = NumericIndicatorStyle.Digital7Segment

        ' Double.NaN shows nothing.
        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                Changed()
            End Set
        End Property

        Public Property Decimals As Integer
            Get
                Return _decimals
            End Get
            Set(value As Integer)
                _decimals = value
                Changed()
            End Set
        End Property

        Friend Function Testo() As String
            If Double.IsNaN(_value) Then Return ""
            Dim interi As Integer = 1
            If ShowLeadingZeros Then interi = Math.Max(Digits - Math.Max(_decimals, 0), 1)
            Dim formato As String = New String("0"c, interi)
            If _decimals > 0 Then formato &= "." & New String("0"c, _decimals)
            Dim s As String = _value.ToString(formato, CultureInfo.InvariantCulture)
            If Not ShowDecimalPoint Then s = s.Replace(".", "")
            If ShowSign = ShowSign.Both AndAlso _value > 0 Then s = "+" & s
            Return s
        End Function

        Friend Sub Paint(g As Graphics, c As GaugeContainer)
            Dim r As RectangleF = c.PercentRect(Location, Size)
            If r.Width < 2 OrElse r.Height < 2 Then Return
            If BackColor.A > 0 Then
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            If BorderWidth > 0 Then
                Using p As New Pen(BorderColor, BorderWidth)
                    p.Alignment = PenAlignment.Inset
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                End Using
            End If

            ' The dim pattern has one "8" per digit, plus the point and a place for the sign.
            Dim schema As String = New String("8"c, Math.Max(Digits - Math.Max(_decimals, 0), 1))
            If _decimals > 0 Then
                schema &= If(ShowDecimalPoint, ".", "") & New String("8"c, _decimals)
            End If
            Dim misura As String = schema
            If ShowSign = ShowSign.Both OrElse _value < 0 Then misura = "-" & schema

            Dim altezza As Single = r.Height * 0.75!
            Using f0 As New Font(FontFamily.GenericMonospace, altezza, FontStyle.Bold, GraphicsUnit.Pixel)
                Dim larghezza As Single = g.MeasureString(misura, f0).Width
                If larghezza > r.Width * 0.95! Then altezza = altezza * r.Width * 0.95! / larghezza
            End Using
            Using f As New Font(FontFamily.GenericMonospace, Math.Max(altezza, 1.0!), FontStyle.Bold, GraphicsUnit.Pixel),
                  sf As New StringFormat With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                If LedDimColor.A > 0 Then
                    Using b As New SolidBrush(LedDimColor)
                        g.DrawString(schema, f, b, r, sf)
                    End Using
                End If
                Using b As New SolidBrush(DigitColor)
                    g.DrawString(Testo(), f, b, r, sf)
                End Using
            End Using
        End Sub
    End Class

    ''' <summary>A named value; setting it passes it to the indicators and pointers whose ValueSource is its name.</summary>
    Public Class InputValue
        Inherits GaugeElement

        Private _value As Double

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                Dim c As GaugeContainer = Container
                If c IsNot Nothing Then c.PassValue(Name, value)
            End Set
        End Property
    End Class

    ''' <summary>A coloured arc of a circular gauge, from StartValue to EndValue.</summary>
    Public Class CircularRange
        Inherits GaugeElement

        Private _start As Double
        Private _end As Double

        Public Property FillColor As Color = Color.Lime

        Public Property StartValue As Double
            Get
                Return _start
            End Get
            Set(value As Double)
                _start = value
                Changed()
            End Set
        End Property

        Public Property EndValue As Double
            Get
                Return _end
            End Get
            Set(value As Double)
                _end = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>What every pointer has.</summary>
    Public MustInherit Class PointerBase
        Inherits GaugeElement

        Private _value As Double

        Public Property ValueSource As String = ""
        Public Property FillColor As Color = Color.White

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                Changed()
            End Set
        End Property
    End Class

    ''' <summary>A needle of a circular gauge.</summary>
    Public Class CircularPointer
        Inherits PointerBase
    End Class

    ''' <summary>A compass dial, 0 to 360 with 0 at the top and values growing clockwise.</summary>
    Public Class CircularGauge
        Inherits GaugeElement

        Public ReadOnly Property Location As New GaugeLocation
        Public ReadOnly Property Size As New GaugeSize
        Public ReadOnly Property Ranges As CircularRangeCollection
        Public ReadOnly Property Pointers As CircularPointerCollection

        Public Sub New()
            Ranges = New CircularRangeCollection(Me)
            Pointers = New CircularPointerCollection(Me)
        End Sub

        ''' <summary>
        ''' This stub always draws a fixed scale from 0 to 360 that starts at the top; Dundas draws
        ''' the dial from the gauge's scales, each with its own minimum, maximum, start angle and
        ''' sweep.
        ''' </summary>
        Friend Sub Paint(g As Graphics, c As GaugeContainer)
            Dim r As RectangleF = c.PercentRect(Location, Size)
            Dim d As Single = Math.Min(r.Width, r.Height) * 0.95!
            If d < 10 Then Return
            Dim raggio As Single = d / 2
            Dim cx As Single = r.X + r.Width / 2
            Dim cy As Single = r.Y + r.Height / 2
            Dim quadrante As New RectangleF(cx - raggio, cy - raggio, d, d)

            Using b As New SolidBrush(Color.FromArgb(30, 30, 30))
                g.FillEllipse(b, quadrante)
            End Using
            Using p As New Pen(Color.Silver, Math.Max(d * 0.015!, 1.0!))
                g.DrawEllipse(p, quadrante)
            End Using

            ' Ranges: arcs along the rim.
            Dim spessore As Single = d * 0.06!
            Dim arco As RectangleF = quadrante
            arco.Inflate(-spessore, -spessore)
            For Each rg As CircularRange In Ranges
                If rg.Visible AndAlso rg.EndValue <> rg.StartValue Then
                    Using p As New Pen(rg.FillColor, spessore)
                        g.DrawArc(p, arco, CSng(rg.StartValue - 90), CSng(rg.EndValue - rg.StartValue))
                    End Using
                End If
            Next

            ' Ticks every 10 degrees, numbers every 30.
            Using p As New Pen(Color.White, Math.Max(d * 0.008!, 1.0!)),
                  f As New Font(FontFamily.GenericSansSerif, Math.Max(d * 0.055!, 1.0!), FontStyle.Regular, GraphicsUnit.Pixel),
                  sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                For a As Integer = 0 To 350 Step 10
                    Dim rad As Double = (a - 90) * Math.PI / 180
                    Dim interno As Single = If(a Mod 30 = 0, 0.72!, 0.78!) * raggio
                    Dim esterno As Single = 0.85! * raggio
                    g.DrawLine(p, cx + CSng(Math.Cos(rad)) * interno, cy + CSng(Math.Sin(rad)) * interno,
                               cx + CSng(Math.Cos(rad)) * esterno, cy + CSng(Math.Sin(rad)) * esterno)
                    If a Mod 30 = 0 Then
                        Dim rt As Single = 0.6! * raggio
                        g.DrawString(a.ToString(), f, Brushes.White, cx + CSng(Math.Cos(rad)) * rt, cy + CSng(Math.Sin(rad)) * rt, sf)
                    End If
                Next
            End Using

            ' Pointers: needles from the hub.
            For Each pt As CircularPointer In Pointers
                If pt.Visible Then
                    Dim rad As Double = (pt.Value - 90) * Math.PI / 180
                    Using p As New Pen(pt.FillColor, Math.Max(d * 0.025!, 2.0!))
                        p.StartCap = LineCap.Round
                        p.EndCap = LineCap.Triangle
                        g.DrawLine(p, cx - CSng(Math.Cos(rad)) * 0.15! * raggio, cy - CSng(Math.Sin(rad)) * 0.15! * raggio,
                                   cx + CSng(Math.Cos(rad)) * 0.8! * raggio, cy + CSng(Math.Sin(rad)) * 0.8! * raggio)
                    End Using
                End If
            Next
            Dim mozzo As Single = d * 0.04!
            g.FillEllipse(Brushes.Gray, cx - mozzo, cy - mozzo, 2 * mozzo, 2 * mozzo)
        End Sub
    End Class

    ''' <summary>The control: a background frame with circular gauges, numeric indicators and labels on it.</summary>
    Public Class GaugeContainer
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property BackFrame As New BackFrame
        Public ReadOnly Property Labels As GaugeLabelCollection
        Public ReadOnly Property NumericIndicators As NumericIndicatorCollection
        Public ReadOnly Property Values As InputValueCollection
        Public ReadOnly Property CircularGauges As CircularGaugeCollection
        ''' <summary>
        ''' RefreshRate is stored but unused: each change repaints at once in this stub, while
        ''' Dundas limits how many times per second the gauge is redrawn.
        ''' </summary>
        Public Property RefreshRate As Double

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            Labels = New GaugeLabelCollection(Me)
            NumericIndicators = New NumericIndicatorCollection(Me)
            Values = New InputValueCollection(Me)
            CircularGauges = New CircularGaugeCollection(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' A rectangle given in percent of the client area, in pixels.
        Friend Function PercentRect(l As GaugeLocation, s As GaugeSize) As RectangleF
            Dim w As Single = ClientSize.Width / 100.0!
            Dim h As Single = ClientSize.Height / 100.0!
            Return New RectangleF(l.X * w, l.Y * h, s.Width * w, s.Height * h)
        End Function

        ' Gives a value to every indicator and pointer whose ValueSource is the given name.
        Friend Sub PassValue(name As String, value As Double)
            For Each ni As NumericIndicator In NumericIndicators
                If ni.ValueSource = name Then ni.Value = value
            Next
            For Each cg As CircularGauge In CircularGauges
                For Each pt As CircularPointer In cg.Pointers
                    If pt.ValueSource = name Then pt.Value = value
                Next
            Next
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim area As Rectangle = ClientRectangle
            If area.Width < 1 OrElse area.Height < 1 Then Return
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            BackFrame.Paint(g, area)
            For Each cg As CircularGauge In CircularGauges
                If cg.Visible Then cg.Paint(g, Me)
            Next
            For Each ni As NumericIndicator In NumericIndicators
                If ni.Visible Then ni.Paint(g, Me)
            Next
            For Each l As GaugeLabel In Labels
                If l.Visible Then l.Paint(g, Me)
            Next
            ' A disabled container is shown greyed.
            If Not Enabled Then
                Using b As New SolidBrush(Color.FromArgb(150, Color.Gray))
                    g.FillRectangle(b, area)
                End Using
            End If
        End Sub
    End Class

End Namespace
