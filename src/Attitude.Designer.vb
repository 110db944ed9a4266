<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Attitude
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GaugeLabel1 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel
        Dim NumericIndicator1 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator
        Dim InputValue1 As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue
        Dim GaugeLabel2 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel
        Dim NumericIndicator2 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator
        Dim InputValue2 As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue
        Dim GaugeLabel3 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel
        Dim NumericIndicator3 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator
        Dim InputValue3 As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Attitude))
        Me.Label1 = New System.Windows.Forms.Label
        Me.roll_NUD = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.pitch_NUD = New System.Windows.Forms.NumericUpDown
        Me.Label_Title = New System.Windows.Forms.Label
        Me.AttitudeIndicator1 = New AttitudeIndicator.AttitudeIndicator
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GaugeCompass = New Dundas.Gauges.WinControl.GaugeContainer
        Me.Label_Compass = New System.Windows.Forms.Label
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.GaugeTilt_Y = New Dundas.Gauges.WinControl.GaugeContainer
        Me.Label_TiltY = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.GaugeTilt_X = New Dundas.Gauges.WinControl.GaugeContainer
        Me.Label_TiltX = New System.Windows.Forms.Label
        CType(Me.roll_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pitch_NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GaugeCompass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.GaugeTilt_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.GaugeTilt_X, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(510, 452)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Roll = Y"
        Me.Label1.Visible = False
        '
        'roll_NUD
        '
        Me.roll_NUD.DecimalPlaces = 1
        Me.roll_NUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.roll_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.roll_NUD.Location = New System.Drawing.Point(588, 450)
        Me.roll_NUD.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.roll_NUD.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.roll_NUD.Name = "roll_NUD"
        Me.roll_NUD.Size = New System.Drawing.Size(66, 26)
        Me.roll_NUD.TabIndex = 10
        Me.roll_NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.roll_NUD.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(510, 420)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Pitch = X"
        Me.Label2.Visible = False
        '
        'pitch_NUD
        '
        Me.pitch_NUD.DecimalPlaces = 1
        Me.pitch_NUD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pitch_NUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.pitch_NUD.Location = New System.Drawing.Point(588, 418)
        Me.pitch_NUD.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.pitch_NUD.Minimum = New Decimal(New Integer() {1000, 0, 0, -2147483648})
        Me.pitch_NUD.Name = "pitch_NUD"
        Me.pitch_NUD.Size = New System.Drawing.Size(66, 26)
        Me.pitch_NUD.TabIndex = 8
        Me.pitch_NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.pitch_NUD.Visible = False
        '
        'Label_Title
        '
        Me.Label_Title.BackColor = System.Drawing.Color.Gray
        Me.Label_Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Title.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Title.ForeColor = System.Drawing.Color.White
        Me.Label_Title.Location = New System.Drawing.Point(0, 0)
        Me.Label_Title.Margin = New System.Windows.Forms.Padding(0)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label_Title.Size = New System.Drawing.Size(707, 34)
        Me.Label_Title.TabIndex = 7
        Me.Label_Title.Text = "Label_Title"
        Me.Label_Title.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AttitudeIndicator1
        '
        Me.AttitudeIndicator1.ControlWidth = 450
        Me.AttitudeIndicator1.CurrentPitch = New Decimal(New Integer() {0, 0, 0, 65536})
        Me.AttitudeIndicator1.CurrentRoll = New Decimal(New Integer() {0, 0, 0, 65536})
        Me.AttitudeIndicator1.Location = New System.Drawing.Point(4, 37)
        Me.AttitudeIndicator1.Margin = New System.Windows.Forms.Padding(0)
        Me.AttitudeIndicator1.Name = "AttitudeIndicator1"
        Me.AttitudeIndicator1.Size = New System.Drawing.Size(450, 450)
        Me.AttitudeIndicator1.TabIndex = 6
        Me.AttitudeIndicator1.Text = "AttitudeIndicator1"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.roll_NUD)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.pitch_NUD)
        Me.Panel1.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel1.Controls.Add(Me.AttitudeIndicator1)
        Me.Panel1.Controls.Add(Me.Label_Title)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(709, 492)
        Me.Panel1.TabIndex = 42
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GaugeCompass)
        Me.Panel2.Controls.Add(Me.Label_Compass)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(4, 230)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(244, 108)
        Me.Panel2.TabIndex = 13
        '
        'GaugeCompass
        '
        Me.GaugeCompass.BackColor = System.Drawing.Color.Gray
        Me.GaugeCompass.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeCompass.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeCompass.BackFrame.BorderWidth = 2
        Me.GaugeCompass.BackFrame.FrameWidth = 0.0!
        Me.GaugeCompass.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeCompass.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeCompass.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel1.BackColor = System.Drawing.Color.Transparent
        GaugeLabel1.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        GaugeLabel1.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel1.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel1.Location.X = 0.0!
        GaugeLabel1.Location.Y = 0.0!
        GaugeLabel1.Name = "Compass"
        GaugeLabel1.Parent = ""
        GaugeLabel1.Size.Height = 100.0!
        GaugeLabel1.Size.Width = 100.0!
        GaugeLabel1.Text = "ERR 01"
        GaugeLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel1.TextColor = System.Drawing.Color.Gold
        Me.GaugeCompass.Labels.Add(GaugeLabel1)
        Me.GaugeCompass.Location = New System.Drawing.Point(0, 19)
        Me.GaugeCompass.Name = "GaugeCompass"
        NumericIndicator1.BackColor = System.Drawing.Color.Transparent
        NumericIndicator1.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        NumericIndicator1.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator1.BorderColor = System.Drawing.Color.Black
        NumericIndicator1.BorderWidth = 0
        NumericIndicator1.DecimalColor = System.Drawing.Color.White
        NumericIndicator1.DigitColor = System.Drawing.Color.White
        NumericIndicator1.Digits = 5
        NumericIndicator1.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator1.Location.X = 0.0!
        NumericIndicator1.Location.Y = 0.0!
        NumericIndicator1.Name = "Compass"
        NumericIndicator1.Parent = ""
        NumericIndicator1.ShowDecimalPoint = True
        NumericIndicator1.ShowLeadingZeros = False
        NumericIndicator1.ShowSign = Dundas.Gauges.WinControl.ShowSign.Both
        NumericIndicator1.Size.Height = 99.0!
        NumericIndicator1.Size.Width = 99.0!
        NumericIndicator1.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        NumericIndicator1.Value = 0
        Me.GaugeCompass.NumericIndicators.Add(NumericIndicator1)
        Me.GaugeCompass.RefreshRate = System.Double.NaN
        Me.GaugeCompass.Size = New System.Drawing.Size(244, 89)
        Me.GaugeCompass.TabIndex = 0
        InputValue1.Name = "Default"
        Me.GaugeCompass.Values.Add(InputValue1)
        '
        'Label_Compass
        '
        Me.Label_Compass.BackColor = System.Drawing.Color.Gray
        Me.Label_Compass.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_Compass.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Compass.ForeColor = System.Drawing.Color.White
        Me.Label_Compass.Location = New System.Drawing.Point(0, 0)
        Me.Label_Compass.Name = "Label_Compass"
        Me.Label_Compass.Size = New System.Drawing.Size(244, 19)
        Me.Label_Compass.TabIndex = 1
        Me.Label_Compass.Text = "Label_Compass"
        Me.Label_Compass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel8, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(455, 34)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(252, 342)
        Me.TableLayoutPanel3.TabIndex = 12
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GaugeTilt_Y)
        Me.Panel8.Controls.Add(Me.Label_TiltY)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(4, 117)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(244, 106)
        Me.Panel8.TabIndex = 1
        '
        'GaugeTilt_Y
        '
        Me.GaugeTilt_Y.BackColor = System.Drawing.Color.Gray
        Me.GaugeTilt_Y.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeTilt_Y.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeTilt_Y.BackFrame.BorderWidth = 2
        Me.GaugeTilt_Y.BackFrame.FrameWidth = 0.0!
        Me.GaugeTilt_Y.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeTilt_Y.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeTilt_Y.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel2.BackColor = System.Drawing.Color.Transparent
        GaugeLabel2.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        GaugeLabel2.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel2.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel2.Location.X = 0.0!
        GaugeLabel2.Location.Y = 0.0!
        GaugeLabel2.Name = "Tilt_Y"
        GaugeLabel2.Parent = ""
        GaugeLabel2.Size.Height = 100.0!
        GaugeLabel2.Size.Width = 100.0!
        GaugeLabel2.Text = "ERR 01"
        GaugeLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel2.TextColor = System.Drawing.Color.Gold
        Me.GaugeTilt_Y.Labels.Add(GaugeLabel2)
        Me.GaugeTilt_Y.Location = New System.Drawing.Point(0, 19)
        Me.GaugeTilt_Y.Name = "GaugeTilt_Y"
        NumericIndicator2.BackColor = System.Drawing.Color.Transparent
        NumericIndicator2.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        NumericIndicator2.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator2.BorderColor = System.Drawing.Color.Black
        NumericIndicator2.BorderWidth = 0
        NumericIndicator2.DecimalColor = System.Drawing.Color.White
        NumericIndicator2.DigitColor = System.Drawing.Color.White
        NumericIndicator2.Digits = 5
        NumericIndicator2.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator2.Location.X = 0.0!
        NumericIndicator2.Location.Y = 0.0!
        NumericIndicator2.Name = "Tilt_Y"
        NumericIndicator2.Parent = ""
        NumericIndicator2.ShowDecimalPoint = True
        NumericIndicator2.ShowLeadingZeros = False
        NumericIndicator2.ShowSign = Dundas.Gauges.WinControl.ShowSign.Both
        NumericIndicator2.Size.Height = 99.0!
        NumericIndicator2.Size.Width = 99.0!
        NumericIndicator2.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        NumericIndicator2.Value = 0
        Me.GaugeTilt_Y.NumericIndicators.Add(NumericIndicator2)
        Me.GaugeTilt_Y.RefreshRate = System.Double.NaN
        Me.GaugeTilt_Y.Size = New System.Drawing.Size(244, 87)
        Me.GaugeTilt_Y.TabIndex = 0
        InputValue2.Name = "Default"
        Me.GaugeTilt_Y.Values.Add(InputValue2)
        '
        'Label_TiltY
        '
        Me.Label_TiltY.BackColor = System.Drawing.Color.Gray
        Me.Label_TiltY.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_TiltY.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TiltY.ForeColor = System.Drawing.Color.White
        Me.Label_TiltY.Location = New System.Drawing.Point(0, 0)
        Me.Label_TiltY.Name = "Label_TiltY"
        Me.Label_TiltY.Size = New System.Drawing.Size(244, 19)
        Me.Label_TiltY.TabIndex = 1
        Me.Label_TiltY.Text = "Label_TiltY"
        Me.Label_TiltY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GaugeTilt_X)
        Me.Panel6.Controls.Add(Me.Label_TiltX)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(4, 4)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(244, 106)
        Me.Panel6.TabIndex = 4
        '
        'GaugeTilt_X
        '
        Me.GaugeTilt_X.BackColor = System.Drawing.Color.Gray
        Me.GaugeTilt_X.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeTilt_X.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeTilt_X.BackFrame.BorderWidth = 2
        Me.GaugeTilt_X.BackFrame.FrameWidth = 0.0!
        Me.GaugeTilt_X.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeTilt_X.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeTilt_X.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel3.BackColor = System.Drawing.Color.Transparent
        GaugeLabel3.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        GaugeLabel3.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel3.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel3.Location.X = 0.0!
        GaugeLabel3.Location.Y = 0.0!
        GaugeLabel3.Name = "Tilt_X"
        GaugeLabel3.Parent = ""
        GaugeLabel3.Size.Height = 100.0!
        GaugeLabel3.Size.Width = 100.0!
        GaugeLabel3.Text = "ERR 01"
        GaugeLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel3.TextColor = System.Drawing.Color.Gold
        Me.GaugeTilt_X.Labels.Add(GaugeLabel3)
        Me.GaugeTilt_X.Location = New System.Drawing.Point(0, 19)
        Me.GaugeTilt_X.Name = "GaugeTilt_X"
        NumericIndicator3.BackColor = System.Drawing.Color.Transparent
        NumericIndicator3.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        NumericIndicator3.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator3.BorderColor = System.Drawing.Color.Black
        NumericIndicator3.BorderWidth = 0
        NumericIndicator3.DecimalColor = System.Drawing.Color.White
        NumericIndicator3.DigitColor = System.Drawing.Color.White
        NumericIndicator3.Digits = 5
        NumericIndicator3.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator3.Location.X = 0.0!
        NumericIndicator3.Location.Y = 0.0!
        NumericIndicator3.Name = "Tilt_X"
        NumericIndicator3.Parent = ""
        NumericIndicator3.RefreshRate = 1.0!
        NumericIndicator3.ShowDecimalPoint = True
        NumericIndicator3.ShowLeadingZeros = False
        NumericIndicator3.ShowSign = Dundas.Gauges.WinControl.ShowSign.Both
        NumericIndicator3.Size.Height = 99.0!
        NumericIndicator3.Size.Width = 99.0!
        NumericIndicator3.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        NumericIndicator3.Value = 0
        Me.GaugeTilt_X.NumericIndicators.Add(NumericIndicator3)
        Me.GaugeTilt_X.RefreshRate = System.Double.NaN
        Me.GaugeTilt_X.Size = New System.Drawing.Size(244, 87)
        Me.GaugeTilt_X.TabIndex = 0
        InputValue3.Name = "Default"
        Me.GaugeTilt_X.Values.Add(InputValue3)
        '
        'Label_TiltX
        '
        Me.Label_TiltX.BackColor = System.Drawing.Color.Gray
        Me.Label_TiltX.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label_TiltX.Font = New System.Drawing.Font("Arial", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TiltX.ForeColor = System.Drawing.Color.White
        Me.Label_TiltX.Location = New System.Drawing.Point(0, 0)
        Me.Label_TiltX.Name = "Label_TiltX"
        Me.Label_TiltX.Size = New System.Drawing.Size(244, 19)
        Me.Label_TiltX.TabIndex = 3
        Me.Label_TiltX.Text = "Label_TiltX"
        Me.Label_TiltX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Attitude
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(709, 492)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(725, 531)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(725, 531)
        Me.Name = "Attitude"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TILT"
        CType(Me.roll_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pitch_NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.GaugeCompass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.GaugeTilt_Y, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        CType(Me.GaugeTilt_X, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents roll_NUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pitch_NUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents AttitudeIndicator1 As AttitudeIndicator.AttitudeIndicator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents GaugeTilt_Y As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label_TiltY As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GaugeTilt_X As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label_TiltX As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GaugeCompass As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label_Compass As System.Windows.Forms.Label
End Class
