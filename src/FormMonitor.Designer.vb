<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMonitor
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GaugeLabel1 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel2 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel3 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel4 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator4 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim NumericIndicator1 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim NumericIndicator2 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim Value As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMonitor))
        Me.splitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.panel6 = New System.Windows.Forms.Panel()
        Me.gaugeContainer1 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.zg1 = New ZedGraph.ZedGraphControl()
        Me.splitContainer1.Panel1.SuspendLayout()
        Me.splitContainer1.Panel2.SuspendLayout()
        Me.splitContainer1.SuspendLayout()
        Me.panel6.SuspendLayout()
        CType(Me.gaugeContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'splitContainer1
        '
        Me.splitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.splitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.splitContainer1.Name = "splitContainer1"
        Me.splitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitContainer1.Panel1
        '
        Me.splitContainer1.Panel1.Controls.Add(Me.panel6)
        '
        'splitContainer1.Panel2
        '
        Me.splitContainer1.Panel2.Controls.Add(Me.zg1)
        Me.splitContainer1.Size = New System.Drawing.Size(879, 450)
        Me.splitContainer1.SplitterDistance = 225
        Me.splitContainer1.TabIndex = 82
        '
        'panel6
        '
        Me.panel6.Controls.Add(Me.gaugeContainer1)
        Me.panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel6.Location = New System.Drawing.Point(0, 0)
        Me.panel6.Name = "panel6"
        Me.panel6.Size = New System.Drawing.Size(875, 221)
        Me.panel6.TabIndex = 86
        '
        'gaugeContainer1
        '
        Me.gaugeContainer1.BackColor = System.Drawing.Color.Gray
        Me.gaugeContainer1.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.gaugeContainer1.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.gaugeContainer1.BackFrame.BorderWidth = 2
        Me.gaugeContainer1.BackFrame.FrameWidth = 0!
        Me.gaugeContainer1.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.gaugeContainer1.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.gaugeContainer1.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.gaugeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel1.BackColor = System.Drawing.Color.Transparent
        GaugeLabel1.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel1.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel1.Location.X = 0!
        GaugeLabel1.Location.Y = 0!
        GaugeLabel1.Name = "Label1"
        GaugeLabel1.Parent = ""
        GaugeLabel1.Size.Height = 20.0!
        GaugeLabel1.Size.Width = 100.0!
        GaugeLabel1.Text = "--"
        GaugeLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GaugeLabel1.TextColor = System.Drawing.Color.White
        GaugeLabel2.BackColor = System.Drawing.Color.Transparent
        GaugeLabel2.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        GaugeLabel2.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel2.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel2.Location.X = 0.0!
        GaugeLabel2.Location.Y = 50.0!
        GaugeLabel2.Name = "Label2"
        GaugeLabel2.Parent = ""
        GaugeLabel2.Size.Height = 50.0!
        GaugeLabel2.Size.Width = 100.0!
        GaugeLabel2.Text = "ERR 01"
        GaugeLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel2.TextColor = System.Drawing.Color.Gold
        GaugeLabel3.BackColor = System.Drawing.Color.Empty
        GaugeLabel3.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel3.Location.X = 0.0!
        GaugeLabel3.Location.Y = 25.0!
        GaugeLabel3.Name = "Label3"
        GaugeLabel3.Parent = ""
        GaugeLabel3.Size.Height = 10.0!
        GaugeLabel3.Size.Width = 40.0!
        GaugeLabel3.Text = "MIN"
        GaugeLabel3.TextColor = System.Drawing.Color.White
        GaugeLabel4.BackColor = System.Drawing.Color.Empty
        GaugeLabel4.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel4.Location.X = 55.0!
        GaugeLabel4.Location.Y = 25.0!
        GaugeLabel4.Name = "Label4"
        GaugeLabel4.Parent = ""
        GaugeLabel4.Size.Height = 10.0!
        GaugeLabel4.Size.Width = 40.0!
        GaugeLabel4.Text = "MAX"
        GaugeLabel4.TextColor = System.Drawing.Color.White
        Me.gaugeContainer1.Labels.Add(GaugeLabel1)
        Me.gaugeContainer1.Labels.Add(GaugeLabel2)
        Me.gaugeContainer1.Labels.Add(GaugeLabel3)
        Me.gaugeContainer1.Labels.Add(GaugeLabel4)
        Me.gaugeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.gaugeContainer1.Name = "gaugeContainer1"
        NumericIndicator4.BackColor = System.Drawing.Color.Transparent
        NumericIndicator4.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator4.BorderWidth = 0
        NumericIndicator4.DecimalColor = System.Drawing.Color.White
        NumericIndicator4.Decimals = 3
        NumericIndicator4.DigitColor = System.Drawing.Color.White
        NumericIndicator4.Digits = 7
        NumericIndicator4.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator4.Location.X = 0.0!
        NumericIndicator4.Location.Y = 50.0!
        NumericIndicator4.Name = "Indicator4"
        NumericIndicator4.Parent = ""
        NumericIndicator4.RefreshRate = 0.0!
        NumericIndicator4.ShowDecimalPoint = True
        NumericIndicator4.ShowLeadingZeros = False
        NumericIndicator4.Size.Height = 50.0!
        NumericIndicator4.Size.Width = 100.0!
        NumericIndicator4.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        NumericIndicator4.ValueSource = "Default"
        NumericIndicator1.BackColor = System.Drawing.Color.Transparent
        NumericIndicator1.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator1.BorderWidth = 0
        NumericIndicator1.DecimalColor = System.Drawing.Color.White
        NumericIndicator1.Decimals = 3
        NumericIndicator1.DigitColor = System.Drawing.Color.White
        NumericIndicator1.Digits = 7
        NumericIndicator1.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator1.Location.X = 0.0!
        NumericIndicator1.Location.Y = 30.0!
        NumericIndicator1.Name = "NumericIndicator1"
        NumericIndicator1.Parent = ""
        NumericIndicator1.ShowDecimalPoint = True
        NumericIndicator1.ShowLeadingZeros = False
        NumericIndicator1.Size.Height = 30.0!
        NumericIndicator1.Size.Width = 45.0!
        NumericIndicator1.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        NumericIndicator2.BackColor = System.Drawing.Color.Transparent
        NumericIndicator2.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator2.BorderWidth = 0
        NumericIndicator2.DecimalColor = System.Drawing.Color.White
        NumericIndicator2.Decimals = 3
        NumericIndicator2.DigitColor = System.Drawing.Color.White
        NumericIndicator2.Digits = 7
        NumericIndicator2.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator2.Location.X = 55.0!
        NumericIndicator2.Location.Y = 30.0!
        NumericIndicator2.Name = "NumericIndicator2"
        NumericIndicator2.Parent = ""
        NumericIndicator2.ShowDecimalPoint = True
        NumericIndicator2.ShowLeadingZeros = False
        NumericIndicator2.Size.Height = 30.0!
        NumericIndicator2.Size.Width = 45.0!
        NumericIndicator2.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.gaugeContainer1.NumericIndicators.Add(NumericIndicator4)
        Me.gaugeContainer1.NumericIndicators.Add(NumericIndicator1)
        Me.gaugeContainer1.NumericIndicators.Add(NumericIndicator2)
        Me.gaugeContainer1.RefreshRate = 0R
        Me.gaugeContainer1.Size = New System.Drawing.Size(875, 221)
        Me.gaugeContainer1.TabIndex = 82
        Value.Name = "Default"
        Me.gaugeContainer1.Values.Add(Value)
        '
        'zg1
        '
        Me.zg1.BackColor = System.Drawing.Color.Transparent
        Me.zg1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zg1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.zg1.IsAutoScrollRange = True
        Me.zg1.IsEnableHEdit = True
        Me.zg1.IsEnableHPan = False
        Me.zg1.IsEnableHZoom = False
        Me.zg1.IsEnableVEdit = True
        Me.zg1.IsEnableVPan = False
        Me.zg1.IsEnableVZoom = False
        Me.zg1.IsShowCopyMessage = False
        Me.zg1.IsShowPointValues = True
        Me.zg1.IsSynchronizeXAxes = True
        Me.zg1.IsSynchronizeYAxes = True
        Me.zg1.IsZoomOnMouseCenter = True
        Me.zg1.Location = New System.Drawing.Point(0, 0)
        Me.zg1.Name = "zg1"
        Me.zg1.PointValueFormat = "g"
        Me.zg1.ScrollGrace = 0R
        Me.zg1.ScrollMaxX = 0R
        Me.zg1.ScrollMaxY = 0R
        Me.zg1.ScrollMaxY2 = 0R
        Me.zg1.ScrollMinX = 0R
        Me.zg1.ScrollMinY = 0R
        Me.zg1.ScrollMinY2 = 0R
        Me.zg1.Size = New System.Drawing.Size(875, 217)
        Me.zg1.TabIndex = 80
        '
        'FormMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 450)
        Me.Controls.Add(Me.splitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormMonitor"
        Me.splitContainer1.Panel1.ResumeLayout(False)
        Me.splitContainer1.Panel2.ResumeLayout(False)
        Me.splitContainer1.ResumeLayout(False)
        Me.panel6.ResumeLayout(False)
        CType(Me.gaugeContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents splitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents panel6 As System.Windows.Forms.Panel
    Private WithEvents zg1 As ZedGraph.ZedGraphControl
    Private WithEvents gaugeContainer1 As Dundas.Gauges.WinControl.GaugeContainer
End Class
