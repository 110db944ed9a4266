Partial Class MDIParent1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim CircularGauge1 As Dundas.Gauges.WinControl.CircularGauge = New Dundas.Gauges.WinControl.CircularGauge()
        Dim CircularRange1 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange2 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange3 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange4 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange5 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange6 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange7 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange8 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange9 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange10 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange11 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange12 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange13 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange14 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange15 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange16 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange17 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange18 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange19 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange20 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange21 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange22 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange23 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange24 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange25 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange26 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange27 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange28 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange29 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange30 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange31 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange32 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange33 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange34 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange35 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange36 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange37 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange38 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange39 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange40 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange41 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange42 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange43 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange44 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange45 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange46 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange47 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange48 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange49 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange50 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange51 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange52 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange53 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange54 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange55 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange56 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange57 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange58 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange59 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange60 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange61 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange62 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange63 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange64 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange65 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange66 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange67 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange68 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange69 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange70 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange71 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularRange72 As Dundas.Gauges.WinControl.CircularRange = New Dundas.Gauges.WinControl.CircularRange()
        Dim CircularPointer1 As Dundas.Gauges.WinControl.CircularPointer = New Dundas.Gauges.WinControl.CircularPointer()
        Dim CircularPointer2 As Dundas.Gauges.WinControl.CircularPointer = New Dundas.Gauges.WinControl.CircularPointer()
        Dim GaugeLabel1 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel2 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator1 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel3 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator2 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel4 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel5 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel6 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator3 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel7 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator4 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel8 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel9 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator5 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel10 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator6 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel11 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel12 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator7 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel13 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator8 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel14 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel15 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator9 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel16 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel17 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator10 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel18 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim GaugeLabel19 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim InputValue1 As Dundas.Gauges.WinControl.InputValue = New Dundas.Gauges.WinControl.InputValue()
        Dim GaugeLabel20 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator11 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel21 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator12 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel22 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator13 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel23 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator14 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel24 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator15 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel25 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator16 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Dim GaugeLabel26 As Dundas.Gauges.WinControl.GaugeLabel = New Dundas.Gauges.WinControl.GaugeLabel()
        Dim NumericIndicator17 As Dundas.Gauges.WinControl.NumericIndicator = New Dundas.Gauges.WinControl.NumericIndicator()
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoStrumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsercodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewSerialCommandToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TreeviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DettagliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IconeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CartellaDiLavoroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupFTPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItalianToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FranchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenzaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.MonitorToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ItalyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnglishToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrenchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.toolStripSerialStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.saveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer4 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.ExpTree2 = New ExpTreeLib.ExpTree()
        Me.lv1 = New System.Windows.Forms.ListView()
        Me.ColumnHeaderName = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderSize = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderType = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderModifyDate = New System.Windows.Forms.ColumnHeader()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.GaugeContainer1 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadioButton_INS = New System.Windows.Forms.RadioButton()
        Me.RadioButton_AVG2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton_AVG10 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GaugeContainer2 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GaugeContainer3 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.GaugeContainer4 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.GaugeContainer5 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GaugeContainer6 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.GaugeContainer7 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.GaugeContainer8 = New Dundas.Gauges.WinControl.GaugeContainer()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBox_SerCmd = New System.Windows.Forms.ListBox()
        Me.RichTextBox_RxSer = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SplitContainer4.Panel1.SuspendLayout()
        Me.SplitContainer4.Panel2.SuspendLayout()
        Me.SplitContainer4.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.GaugeContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.GaugeContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        CType(Me.GaugeContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        CType(Me.GaugeContainer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        CType(Me.GaugeContainer5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        CType(Me.GaugeContainer6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel12.SuspendLayout()
        CType(Me.GaugeContainer7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.GaugeContainer8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.ViewMenu, Me.ToolsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip.TabIndex = 0
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.ToolStripSeparator7, Me.InfoStrumentoToolStripMenuItem, Me.UsercodeToolStripMenuItem, Me.MonitorToolStripMenuItem, Me.SetupMonitorToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolStripSeparator4, Me.ExitToolStripMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Image = My.Resources.refresh
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ConnectToolStripMenuItem.Text = "Connect"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(177, 6)
        '
        'InfoStrumentoToolStripMenuItem
        '
        Me.InfoStrumentoToolStripMenuItem.Enabled = False
        Me.InfoStrumentoToolStripMenuItem.Name = "InfoStrumentoToolStripMenuItem"
        Me.InfoStrumentoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.InfoStrumentoToolStripMenuItem.Text = "Instrument info"
        '
        'UsercodeToolStripMenuItem
        '
        Me.UsercodeToolStripMenuItem.Enabled = False
        Me.UsercodeToolStripMenuItem.Name = "UsercodeToolStripMenuItem"
        Me.UsercodeToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.UsercodeToolStripMenuItem.Text = "User code"
        '
        'MonitorToolStripMenuItem
        '
        Me.MonitorToolStripMenuItem.Enabled = False
        Me.MonitorToolStripMenuItem.Name = "MonitorToolStripMenuItem"
        Me.MonitorToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.MonitorToolStripMenuItem.Text = "Monitor"
        '
        'SetupMonitorToolStripMenuItem
        '
        Me.SetupMonitorToolStripMenuItem.Enabled = False
        Me.SetupMonitorToolStripMenuItem.Name = "SetupMonitorToolStripMenuItem"
        Me.SetupMonitorToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SetupMonitorToolStripMenuItem.Text = "Setup monitor"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ViewToolStripMenuItem.Text = "Open"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(177, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'ViewMenu
        '
        Me.ViewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolBarToolStripMenuItem, Me.StatusBarToolStripMenuItem, Me.ViewSerialCommandToolStripMenuItem, Me.ToolStripSeparator6, Me.TreeviewToolStripMenuItem, Me.DettagliToolStripMenuItem, Me.IconeToolStripMenuItem})
        Me.ViewMenu.Name = "ViewMenu"
        Me.ViewMenu.Size = New System.Drawing.Size(44, 20)
        Me.ViewMenu.Text = "&View"
        '
        'ToolBarToolStripMenuItem
        '
        Me.ToolBarToolStripMenuItem.Checked = True
        Me.ToolBarToolStripMenuItem.CheckOnClick = True
        Me.ToolBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolBarToolStripMenuItem.Name = "ToolBarToolStripMenuItem"
        Me.ToolBarToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ToolBarToolStripMenuItem.Text = "&Toolbar"
        '
        'StatusBarToolStripMenuItem
        '
        Me.StatusBarToolStripMenuItem.Checked = True
        Me.StatusBarToolStripMenuItem.CheckOnClick = True
        Me.StatusBarToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StatusBarToolStripMenuItem.Name = "StatusBarToolStripMenuItem"
        Me.StatusBarToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.StatusBarToolStripMenuItem.Text = "&Status Bar"
        '
        'ViewSerialCommandToolStripMenuItem
        '
        Me.ViewSerialCommandToolStripMenuItem.Name = "ViewSerialCommandToolStripMenuItem"
        Me.ViewSerialCommandToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ViewSerialCommandToolStripMenuItem.Text = "Serial command panel"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(177, 6)
        '
        'TreeviewToolStripMenuItem
        '
        Me.TreeviewToolStripMenuItem.Checked = True
        Me.TreeviewToolStripMenuItem.CheckOnClick = True
        Me.TreeviewToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TreeviewToolStripMenuItem.Name = "TreeviewToolStripMenuItem"
        Me.TreeviewToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.TreeviewToolStripMenuItem.Text = "Treeview"
        '
        'DettagliToolStripMenuItem
        '
        Me.DettagliToolStripMenuItem.Checked = True
        Me.DettagliToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DettagliToolStripMenuItem.Name = "DettagliToolStripMenuItem"
        Me.DettagliToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.DettagliToolStripMenuItem.Text = "Details"
        '
        'IconeToolStripMenuItem
        '
        Me.IconeToolStripMenuItem.Name = "IconeToolStripMenuItem"
        Me.IconeToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.IconeToolStripMenuItem.Text = "Icons"
        '
        'ToolsMenu
        '
        Me.ToolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.CartellaDiLavoroToolStripMenuItem, Me.ToolStripMenuItem7, Me.SetupFTPToolStripMenuItem1, Me.LanguageToolStripMenuItem})
        Me.ToolsMenu.Name = "ToolsMenu"
        Me.ToolsMenu.Size = New System.Drawing.Size(46, 20)
        Me.ToolsMenu.Text = "&Tools"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem1.Text = "Serial port"
        '
        'CartellaDiLavoroToolStripMenuItem
        '
        Me.CartellaDiLavoroToolStripMenuItem.Name = "CartellaDiLavoroToolStripMenuItem"
        Me.CartellaDiLavoroToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.CartellaDiLavoroToolStripMenuItem.Text = "Working folder"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem7.Text = "Firmware loader"
        '
        'SetupFTPToolStripMenuItem1
        '
        Me.SetupFTPToolStripMenuItem1.Name = "SetupFTPToolStripMenuItem1"
        Me.SetupFTPToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.SetupFTPToolStripMenuItem1.Text = "Setup FTP"
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItalianToolStripMenuItem, Me.EnglishToolStripMenuItem, Me.FranchToolStripMenuItem, Me.SpanishToolStripMenuItem})
        Me.LanguageToolStripMenuItem.Image = My.Resources.flag_italy
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'ItalianToolStripMenuItem
        '
        Me.ItalianToolStripMenuItem.Image = My.Resources.flag_italy
        Me.ItalianToolStripMenuItem.Name = "ItalianToolStripMenuItem"
        Me.ItalianToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ItalianToolStripMenuItem.Text = "Italian"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Image = My.Resources.flag_great_britain
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'FranchToolStripMenuItem
        '
        Me.FranchToolStripMenuItem.Image = My.Resources.flag_france
        Me.FranchToolStripMenuItem.Name = "FranchToolStripMenuItem"
        Me.FranchToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FranchToolStripMenuItem.Text = "French"
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.Image = My.Resources.flag_spain
        Me.SpanishToolStripMenuItem.Name = "SpanishToolStripMenuItem"
        Me.SpanishToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SpanishToolStripMenuItem.Text = "Spanish"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.LicenzaToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ContentsToolStripMenuItem.Text = "&Contents"
        '
        'LicenzaToolStripMenuItem
        '
        Me.LicenzaToolStripMenuItem.Name = "LicenzaToolStripMenuItem"
        Me.LicenzaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.LicenzaToolStripMenuItem.Text = "License"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripButton12, Me.ToolStripSeparator2, Me.ToolStripButton9, Me.ToolStripButton2, Me.ToolStripButton7, Me.ToolStripButton5, Me.ToolStripButton3, Me.ToolStripLabel2, Me.ToolStripButton1, Me.HelpToolStripButton, Me.ToolStripButton4})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1016, 54)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolStripButton12
        '
        Me.toolStripButton12.Image = My.Resources.refresh
        Me.toolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStripButton12.Name = "toolStripButton12"
        Me.toolStripButton12.Size = New System.Drawing.Size(56, 51)
        Me.toolStripButton12.Text = "Connect"
        Me.toolStripButton12.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.Enabled = False
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(63, 51)
        Me.ToolStripButton9.Text = "User code"
        Me.ToolStripButton9.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MonitorToolStripMenuItem1, Me.ToolStripSeparator1, Me.SetupToolStripMenuItem})
        Me.ToolStripButton2.Enabled = False
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(63, 51)
        Me.ToolStripButton2.Text = "Monitor"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MonitorToolStripMenuItem1
        '
        Me.MonitorToolStripMenuItem1.Name = "MonitorToolStripMenuItem1"
        Me.MonitorToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.MonitorToolStripMenuItem1.Text = "Monitor"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SetupToolStripMenuItem.Text = "Setup monitor"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.Enabled = False
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(53, 51)
        Me.ToolStripButton7.Text = "Attitude"
        Me.ToolStripButton7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(40, 51)
        Me.ToolStripButton5.Text = "Open"
        Me.ToolStripButton5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(50, 51)
        Me.ToolStripButton3.Text = "Refresh"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(0, 51)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItalyToolStripMenuItem, Me.EnglishToolStripMenuItem1, Me.FrenchToolStripMenuItem, Me.SpainToolStripMenuItem})
        Me.ToolStripButton1.Image = My.Resources.flag_italy1
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(45, 51)
        Me.ToolStripButton1.Text = "Language"
        '
        'ItalyToolStripMenuItem
        '
        Me.ItalyToolStripMenuItem.Image = My.Resources.flag_italy
        Me.ItalyToolStripMenuItem.Name = "ItalyToolStripMenuItem"
        Me.ItalyToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ItalyToolStripMenuItem.Text = "Italian"
        '
        'EnglishToolStripMenuItem1
        '
        Me.EnglishToolStripMenuItem1.Image = My.Resources.flag_great_britain
        Me.EnglishToolStripMenuItem1.Name = "EnglishToolStripMenuItem1"
        Me.EnglishToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.EnglishToolStripMenuItem1.Text = "English"
        '
        'FrenchToolStripMenuItem
        '
        Me.FrenchToolStripMenuItem.Image = My.Resources.flag_france
        Me.FrenchToolStripMenuItem.Name = "FrenchToolStripMenuItem"
        Me.FrenchToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FrenchToolStripMenuItem.Text = "French"
        '
        'SpainToolStripMenuItem
        '
        Me.SpainToolStripMenuItem.Image = My.Resources.flag_spain
        Me.SpainToolStripMenuItem.Name = "SpainToolStripMenuItem"
        Me.SpainToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SpainToolStripMenuItem.Text = "Spanish"
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(36, 51)
        Me.HelpToolStripButton.Text = "&Help"
        Me.HelpToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(36, 51)
        Me.ToolStripButton4.Text = "Exit"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSerialStatus, Me.ToolStripStatusLabel2})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 619)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1016, 22)
        Me.StatusStrip.TabIndex = 3
        Me.StatusStrip.Text = "StatusStrip"
        '
        'toolStripSerialStatus
        '
        Me.toolStripSerialStatus.Name = "toolStripSerialStatus"
        Me.toolStripSerialStatus.Size = New System.Drawing.Size(112, 17)
        Me.toolStripSerialStatus.Text = "toolStripSerialStatus"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(889, 17)
        Me.ToolStripStatusLabel2.Spring = True
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Interval = 100
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem4, Me.ToolStripSeparator8, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 76)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem2.Text = "Open"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem4.Text = "Delete"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(177, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem5.Text = "Refresh"
        '
        'SplitContainer4
        '
        Me.SplitContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer4.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer4.Location = New System.Drawing.Point(0, 78)
        Me.SplitContainer4.Name = "SplitContainer4"
        Me.SplitContainer4.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer4.Panel1
        '
        Me.SplitContainer4.Panel1.Controls.Add(Me.SplitContainer3)
        '
        'SplitContainer4.Panel2
        '
        Me.SplitContainer4.Panel2.Controls.Add(Me.RichTextBox_RxSer)
        Me.SplitContainer4.Panel2.Controls.Add(Me.ListBox_SerCmd)
        Me.SplitContainer4.Panel2Collapsed = True
        Me.SplitContainer4.Size = New System.Drawing.Size(1016, 541)
        Me.SplitContainer4.SplitterDistance = 420
        Me.SplitContainer4.TabIndex = 2
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer1)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer3.Size = New System.Drawing.Size(1016, 541)
        Me.SplitContainer3.SplitterDistance = 164
        Me.SplitContainer3.TabIndex = 40
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ExpTree1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ExpTree2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lv1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1016, 164)
        Me.SplitContainer1.SplitterDistance = 250
        Me.SplitContainer1.TabIndex = 0
        '
        'ExpTree1
        '
        Me.ExpTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExpTree1.Location = New System.Drawing.Point(0, 60)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.Size = New System.Drawing.Size(250, 104)
        Me.ExpTree1.TabIndex = 1
        '
        'ExpTree2
        '
        Me.ExpTree2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ExpTree2.Location = New System.Drawing.Point(0, 0)
        Me.ExpTree2.Name = "ExpTree2"
        Me.ExpTree2.Size = New System.Drawing.Size(250, 60)
        Me.ExpTree2.TabIndex = 0
        '
        'lv1
        '
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderSize, Me.ColumnHeaderType, Me.ColumnHeaderModifyDate})
        Me.lv1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lv1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lv1.FullRowSelect = True
        Me.lv1.HideSelection = False
        Me.lv1.Location = New System.Drawing.Point(0, 0)
        Me.lv1.Name = "lv1"
        Me.lv1.Size = New System.Drawing.Size(762, 164)
        Me.lv1.TabIndex = 0
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderName
        '
        Me.ColumnHeaderName.Text = "Name"
        Me.ColumnHeaderName.Width = 250
        '
        'ColumnHeaderSize
        '
        Me.ColumnHeaderSize.Text = "Size"
        Me.ColumnHeaderSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeaderSize.Width = 90
        '
        'ColumnHeaderType
        '
        Me.ColumnHeaderType.Text = "Type"
        Me.ColumnHeaderType.Width = 150
        '
        'ColumnHeaderModifyDate
        '
        Me.ColumnHeaderModifyDate.Text = "Date"
        Me.ColumnHeaderModifyDate.Width = 140
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.BackColor = System.Drawing.Color.Gray
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainer2.Size = New System.Drawing.Size(1016, 373)
        Me.SplitContainer2.SplitterDistance = 250
        Me.SplitContainer2.TabIndex = 38
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(250, 373)
        Me.Panel3.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 30)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(250, 343)
        Me.Panel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ListBox1)
        Me.Panel2.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel2.Controls.Add(Me.Label50)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(250, 343)
        Me.Panel2.TabIndex = 0
        Me.Panel2.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.Location = New System.Drawing.Point(0, 162)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(250, 181)
        Me.ListBox1.TabIndex = 2
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label4, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label10, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label13, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label14, 1, 6)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 32)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 18.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(250, 130)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(103, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 18)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(94, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(103, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 36)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(103, 36)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 18)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 54)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(103, 54)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Label8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 72)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 18)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Label9"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Location = New System.Drawing.Point(103, 72)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 18)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Label10"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 90)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 18)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "Label11"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(103, 90)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 18)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Label12"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 108)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 18)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "Label13"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Location = New System.Drawing.Point(103, 108)
        Me.Label14.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 18)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Label14"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label50
        '
        Me.Label50.AutoEllipsis = True
        Me.Label50.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label50.Location = New System.Drawing.Point(0, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(250, 32)
        Me.Label50.TabIndex = 0
        Me.Label50.Text = "Label50"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Button1.Image = My.Resources.arrow_down_blue
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(250, 30)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel5.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(762, 373)
        Me.Panel5.TabIndex = 0
        Me.Panel5.Visible = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.GaugeContainer1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel4, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 32)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(762, 231)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'GaugeContainer1
        '
        Me.GaugeContainer1.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer1.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer1.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer1.BackFrame.BorderWidth = 2
        Me.GaugeContainer1.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer1.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer1.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer1.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        CircularRange37.EndValue = 10
        CircularRange37.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange37.Name = "Range36"
        CircularRange37.StartValue = 0
        CircularRange37.Visible = False
        CircularGauge1.Ranges.Add(CircularRange37)
        CircularRange38.EndValue = 20
        CircularRange38.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange38.Name = "Range37"
        CircularRange38.StartValue = 10
        CircularRange38.Visible = False
        CircularGauge1.Ranges.Add(CircularRange38)
        CircularRange39.EndValue = 30
        CircularRange39.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange39.Name = "Range38"
        CircularRange39.StartValue = 20
        CircularRange39.Visible = False
        CircularGauge1.Ranges.Add(CircularRange39)
        CircularRange40.EndValue = 40
        CircularRange40.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange40.Name = "Range39"
        CircularRange40.StartValue = 30
        CircularRange40.Visible = False
        CircularGauge1.Ranges.Add(CircularRange40)
        CircularRange41.EndValue = 50
        CircularRange41.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange41.Name = "Range40"
        CircularRange41.StartValue = 40
        CircularRange41.Visible = False
        CircularGauge1.Ranges.Add(CircularRange41)
        CircularRange42.EndValue = 60
        CircularRange42.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange42.Name = "Range41"
        CircularRange42.StartValue = 50
        CircularRange42.Visible = False
        CircularGauge1.Ranges.Add(CircularRange42)
        CircularRange43.EndValue = 70
        CircularRange43.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange43.Name = "Range42"
        CircularRange43.StartValue = 60
        CircularRange43.Visible = False
        CircularGauge1.Ranges.Add(CircularRange43)
        CircularRange44.EndValue = 80
        CircularRange44.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange44.Name = "Range43"
        CircularRange44.StartValue = 70
        CircularRange44.Visible = False
        CircularGauge1.Ranges.Add(CircularRange44)
        CircularRange45.EndValue = 90
        CircularRange45.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange45.Name = "Range44"
        CircularRange45.StartValue = 80
        CircularRange45.Visible = False
        CircularGauge1.Ranges.Add(CircularRange45)
        CircularRange46.EndValue = 100
        CircularRange46.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange46.Name = "Range45"
        CircularRange46.StartValue = 90
        CircularRange46.Visible = False
        CircularGauge1.Ranges.Add(CircularRange46)
        CircularRange47.EndValue = 110
        CircularRange47.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange47.Name = "Range46"
        CircularRange47.StartValue = 100
        CircularRange47.Visible = False
        CircularGauge1.Ranges.Add(CircularRange47)
        CircularRange48.EndValue = 120
        CircularRange48.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange48.Name = "Range47"
        CircularRange48.StartValue = 110
        CircularRange48.Visible = False
        CircularGauge1.Ranges.Add(CircularRange48)
        CircularRange49.EndValue = 130
        CircularRange49.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange49.Name = "Range48"
        CircularRange49.StartValue = 120
        CircularRange49.Visible = False
        CircularGauge1.Ranges.Add(CircularRange49)
        CircularRange50.EndValue = 140
        CircularRange50.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange50.Name = "Range49"
        CircularRange50.StartValue = 130
        CircularRange50.Visible = False
        CircularGauge1.Ranges.Add(CircularRange50)
        CircularRange51.EndValue = 150
        CircularRange51.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange51.Name = "Range50"
        CircularRange51.StartValue = 140
        CircularRange51.Visible = False
        CircularGauge1.Ranges.Add(CircularRange51)
        CircularRange52.EndValue = 160
        CircularRange52.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange52.Name = "Range51"
        CircularRange52.StartValue = 150
        CircularRange52.Visible = False
        CircularGauge1.Ranges.Add(CircularRange52)
        CircularRange53.EndValue = 170
        CircularRange53.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange53.Name = "Range52"
        CircularRange53.StartValue = 160
        CircularRange53.Visible = False
        CircularGauge1.Ranges.Add(CircularRange53)
        CircularRange54.EndValue = 180
        CircularRange54.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange54.Name = "Range53"
        CircularRange54.StartValue = 170
        CircularRange54.Visible = False
        CircularGauge1.Ranges.Add(CircularRange54)
        CircularRange55.EndValue = 190
        CircularRange55.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange55.Name = "Range54"
        CircularRange55.StartValue = 180
        CircularRange55.Visible = False
        CircularGauge1.Ranges.Add(CircularRange55)
        CircularRange56.EndValue = 200
        CircularRange56.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange56.Name = "Range55"
        CircularRange56.StartValue = 190
        CircularRange56.Visible = False
        CircularGauge1.Ranges.Add(CircularRange56)
        CircularRange57.EndValue = 210
        CircularRange57.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange57.Name = "Range56"
        CircularRange57.StartValue = 200
        CircularRange57.Visible = False
        CircularGauge1.Ranges.Add(CircularRange57)
        CircularRange58.EndValue = 220
        CircularRange58.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange58.Name = "Range57"
        CircularRange58.StartValue = 210
        CircularRange58.Visible = False
        CircularGauge1.Ranges.Add(CircularRange58)
        CircularRange59.EndValue = 230
        CircularRange59.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange59.Name = "Range58"
        CircularRange59.StartValue = 220
        CircularRange59.Visible = False
        CircularGauge1.Ranges.Add(CircularRange59)
        CircularRange60.EndValue = 240
        CircularRange60.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange60.Name = "Range59"
        CircularRange60.StartValue = 230
        CircularRange60.Visible = False
        CircularGauge1.Ranges.Add(CircularRange60)
        CircularRange61.EndValue = 250
        CircularRange61.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange61.Name = "Range60"
        CircularRange61.StartValue = 240
        CircularRange61.Visible = False
        CircularGauge1.Ranges.Add(CircularRange61)
        CircularRange62.EndValue = 260
        CircularRange62.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange62.Name = "Range61"
        CircularRange62.StartValue = 250
        CircularRange62.Visible = False
        CircularGauge1.Ranges.Add(CircularRange62)
        CircularRange63.EndValue = 270
        CircularRange63.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange63.Name = "Range62"
        CircularRange63.StartValue = 260
        CircularRange63.Visible = False
        CircularGauge1.Ranges.Add(CircularRange63)
        CircularRange64.EndValue = 280
        CircularRange64.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange64.Name = "Range63"
        CircularRange64.StartValue = 270
        CircularRange64.Visible = False
        CircularGauge1.Ranges.Add(CircularRange64)
        CircularRange65.EndValue = 290
        CircularRange65.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange65.Name = "Range64"
        CircularRange65.StartValue = 280
        CircularRange65.Visible = False
        CircularGauge1.Ranges.Add(CircularRange65)
        CircularRange66.EndValue = 300
        CircularRange66.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange66.Name = "Range65"
        CircularRange66.StartValue = 290
        CircularRange66.Visible = False
        CircularGauge1.Ranges.Add(CircularRange66)
        CircularRange67.EndValue = 310
        CircularRange67.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange67.Name = "Range66"
        CircularRange67.StartValue = 300
        CircularRange67.Visible = False
        CircularGauge1.Ranges.Add(CircularRange67)
        CircularRange68.EndValue = 320
        CircularRange68.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange68.Name = "Range67"
        CircularRange68.StartValue = 310
        CircularRange68.Visible = False
        CircularGauge1.Ranges.Add(CircularRange68)
        CircularRange69.EndValue = 330
        CircularRange69.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange69.Name = "Range68"
        CircularRange69.StartValue = 320
        CircularRange69.Visible = False
        CircularGauge1.Ranges.Add(CircularRange69)
        CircularRange70.EndValue = 340
        CircularRange70.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange70.Name = "Range69"
        CircularRange70.StartValue = 330
        CircularRange70.Visible = False
        CircularGauge1.Ranges.Add(CircularRange70)
        CircularRange71.EndValue = 350
        CircularRange71.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange71.Name = "Range70"
        CircularRange71.StartValue = 340
        CircularRange71.Visible = False
        CircularGauge1.Ranges.Add(CircularRange71)
        CircularRange72.EndValue = 360
        CircularRange72.FillColor = System.Drawing.Color.LightSkyBlue
        CircularRange72.Name = "Range71"
        CircularRange72.StartValue = 350
        CircularRange72.Visible = False
        CircularGauge1.Ranges.Add(CircularRange72)
        CircularRange1.EndValue = 10
        CircularRange1.FillColor = System.Drawing.Color.Orange
        CircularRange1.Name = "Range0"
        CircularRange1.StartValue = 0
        CircularRange1.Visible = False
        CircularGauge1.Ranges.Add(CircularRange1)
        CircularRange2.EndValue = 20
        CircularRange2.FillColor = System.Drawing.Color.Orange
        CircularRange2.Name = "Range1"
        CircularRange2.StartValue = 10
        CircularRange2.Visible = False
        CircularGauge1.Ranges.Add(CircularRange2)
        CircularRange3.EndValue = 30
        CircularRange3.FillColor = System.Drawing.Color.Orange
        CircularRange3.Name = "Range2"
        CircularRange3.StartValue = 20
        CircularRange3.Visible = False
        CircularGauge1.Ranges.Add(CircularRange3)
        CircularRange4.EndValue = 40
        CircularRange4.FillColor = System.Drawing.Color.Orange
        CircularRange4.Name = "Range3"
        CircularRange4.StartValue = 30
        CircularRange4.Visible = False
        CircularGauge1.Ranges.Add(CircularRange4)
        CircularRange5.EndValue = 50
        CircularRange5.FillColor = System.Drawing.Color.Orange
        CircularRange5.Name = "Range4"
        CircularRange5.StartValue = 40
        CircularRange5.Visible = False
        CircularGauge1.Ranges.Add(CircularRange5)
        CircularRange6.EndValue = 60
        CircularRange6.FillColor = System.Drawing.Color.Orange
        CircularRange6.Name = "Range5"
        CircularRange6.StartValue = 50
        CircularRange6.Visible = False
        CircularGauge1.Ranges.Add(CircularRange6)
        CircularRange7.EndValue = 70
        CircularRange7.FillColor = System.Drawing.Color.Orange
        CircularRange7.Name = "Range6"
        CircularRange7.StartValue = 60
        CircularRange7.Visible = False
        CircularGauge1.Ranges.Add(CircularRange7)
        CircularRange8.EndValue = 80
        CircularRange8.FillColor = System.Drawing.Color.Orange
        CircularRange8.Name = "Range7"
        CircularRange8.StartValue = 70
        CircularRange8.Visible = False
        CircularGauge1.Ranges.Add(CircularRange8)
        CircularRange9.EndValue = 90
        CircularRange9.FillColor = System.Drawing.Color.Orange
        CircularRange9.Name = "Range8"
        CircularRange9.StartValue = 80
        CircularRange9.Visible = False
        CircularGauge1.Ranges.Add(CircularRange9)
        CircularRange10.EndValue = 100
        CircularRange10.FillColor = System.Drawing.Color.Orange
        CircularRange10.Name = "Range9"
        CircularRange10.StartValue = 90
        CircularRange10.Visible = False
        CircularGauge1.Ranges.Add(CircularRange10)
        CircularRange11.EndValue = 110
        CircularRange11.FillColor = System.Drawing.Color.Orange
        CircularRange11.Name = "Range10"
        CircularRange11.StartValue = 100
        CircularRange11.Visible = False
        CircularGauge1.Ranges.Add(CircularRange11)
        CircularRange12.EndValue = 120
        CircularRange12.FillColor = System.Drawing.Color.Orange
        CircularRange12.Name = "Range11"
        CircularRange12.StartValue = 110
        CircularRange12.Visible = False
        CircularGauge1.Ranges.Add(CircularRange12)
        CircularRange13.EndValue = 130
        CircularRange13.FillColor = System.Drawing.Color.Orange
        CircularRange13.Name = "Range12"
        CircularRange13.StartValue = 120
        CircularRange13.Visible = False
        CircularGauge1.Ranges.Add(CircularRange13)
        CircularRange14.EndValue = 140
        CircularRange14.FillColor = System.Drawing.Color.Orange
        CircularRange14.Name = "Range13"
        CircularRange14.StartValue = 130
        CircularRange14.Visible = False
        CircularGauge1.Ranges.Add(CircularRange14)
        CircularRange15.EndValue = 150
        CircularRange15.FillColor = System.Drawing.Color.Orange
        CircularRange15.Name = "Range14"
        CircularRange15.StartValue = 140
        CircularRange15.Visible = False
        CircularGauge1.Ranges.Add(CircularRange15)
        CircularRange16.EndValue = 160
        CircularRange16.FillColor = System.Drawing.Color.Orange
        CircularRange16.Name = "Range15"
        CircularRange16.StartValue = 150
        CircularRange16.Visible = False
        CircularGauge1.Ranges.Add(CircularRange16)
        CircularRange17.EndValue = 170
        CircularRange17.FillColor = System.Drawing.Color.Orange
        CircularRange17.Name = "Range16"
        CircularRange17.StartValue = 160
        CircularRange17.Visible = False
        CircularGauge1.Ranges.Add(CircularRange17)
        CircularRange18.EndValue = 180
        CircularRange18.FillColor = System.Drawing.Color.Orange
        CircularRange18.Name = "Range17"
        CircularRange18.StartValue = 170
        CircularRange18.Visible = False
        CircularGauge1.Ranges.Add(CircularRange18)
        CircularRange19.EndValue = 190
        CircularRange19.FillColor = System.Drawing.Color.Orange
        CircularRange19.Name = "Range18"
        CircularRange19.StartValue = 180
        CircularRange19.Visible = False
        CircularGauge1.Ranges.Add(CircularRange19)
        CircularRange20.EndValue = 200
        CircularRange20.FillColor = System.Drawing.Color.Orange
        CircularRange20.Name = "Range19"
        CircularRange20.StartValue = 190
        CircularRange20.Visible = False
        CircularGauge1.Ranges.Add(CircularRange20)
        CircularRange21.EndValue = 210
        CircularRange21.FillColor = System.Drawing.Color.Orange
        CircularRange21.Name = "Range20"
        CircularRange21.StartValue = 200
        CircularRange21.Visible = False
        CircularGauge1.Ranges.Add(CircularRange21)
        CircularRange22.EndValue = 220
        CircularRange22.FillColor = System.Drawing.Color.Orange
        CircularRange22.Name = "Range21"
        CircularRange22.StartValue = 210
        CircularRange22.Visible = False
        CircularGauge1.Ranges.Add(CircularRange22)
        CircularRange23.EndValue = 230
        CircularRange23.FillColor = System.Drawing.Color.Orange
        CircularRange23.Name = "Range22"
        CircularRange23.StartValue = 220
        CircularRange23.Visible = False
        CircularGauge1.Ranges.Add(CircularRange23)
        CircularRange24.EndValue = 240
        CircularRange24.FillColor = System.Drawing.Color.Orange
        CircularRange24.Name = "Range23"
        CircularRange24.StartValue = 230
        CircularRange24.Visible = False
        CircularGauge1.Ranges.Add(CircularRange24)
        CircularRange25.EndValue = 250
        CircularRange25.FillColor = System.Drawing.Color.Orange
        CircularRange25.Name = "Range24"
        CircularRange25.StartValue = 240
        CircularRange25.Visible = False
        CircularGauge1.Ranges.Add(CircularRange25)
        CircularRange26.EndValue = 260
        CircularRange26.FillColor = System.Drawing.Color.Orange
        CircularRange26.Name = "Range25"
        CircularRange26.StartValue = 250
        CircularRange26.Visible = False
        CircularGauge1.Ranges.Add(CircularRange26)
        CircularRange27.EndValue = 270
        CircularRange27.FillColor = System.Drawing.Color.Orange
        CircularRange27.Name = "Range26"
        CircularRange27.StartValue = 260
        CircularRange27.Visible = False
        CircularGauge1.Ranges.Add(CircularRange27)
        CircularRange28.EndValue = 280
        CircularRange28.FillColor = System.Drawing.Color.Orange
        CircularRange28.Name = "Range27"
        CircularRange28.StartValue = 270
        CircularRange28.Visible = False
        CircularGauge1.Ranges.Add(CircularRange28)
        CircularRange29.EndValue = 290
        CircularRange29.FillColor = System.Drawing.Color.Orange
        CircularRange29.Name = "Range28"
        CircularRange29.StartValue = 280
        CircularRange29.Visible = False
        CircularGauge1.Ranges.Add(CircularRange29)
        CircularRange30.EndValue = 300
        CircularRange30.FillColor = System.Drawing.Color.Orange
        CircularRange30.Name = "Range29"
        CircularRange30.StartValue = 290
        CircularRange30.Visible = False
        CircularGauge1.Ranges.Add(CircularRange30)
        CircularRange31.EndValue = 310
        CircularRange31.FillColor = System.Drawing.Color.Orange
        CircularRange31.Name = "Range30"
        CircularRange31.StartValue = 300
        CircularRange31.Visible = False
        CircularGauge1.Ranges.Add(CircularRange31)
        CircularRange32.EndValue = 320
        CircularRange32.FillColor = System.Drawing.Color.Orange
        CircularRange32.Name = "Range31"
        CircularRange32.StartValue = 310
        CircularRange32.Visible = False
        CircularGauge1.Ranges.Add(CircularRange32)
        CircularRange33.EndValue = 330
        CircularRange33.FillColor = System.Drawing.Color.Orange
        CircularRange33.Name = "Range32"
        CircularRange33.StartValue = 320
        CircularRange33.Visible = False
        CircularGauge1.Ranges.Add(CircularRange33)
        CircularRange34.EndValue = 340
        CircularRange34.FillColor = System.Drawing.Color.Orange
        CircularRange34.Name = "Range33"
        CircularRange34.StartValue = 330
        CircularRange34.Visible = False
        CircularGauge1.Ranges.Add(CircularRange34)
        CircularRange35.EndValue = 350
        CircularRange35.FillColor = System.Drawing.Color.Orange
        CircularRange35.Name = "Range34"
        CircularRange35.StartValue = 340
        CircularRange35.Visible = False
        CircularGauge1.Ranges.Add(CircularRange35)
        CircularRange36.EndValue = 360
        CircularRange36.FillColor = System.Drawing.Color.Orange
        CircularRange36.Name = "Range35"
        CircularRange36.StartValue = 350
        CircularRange36.Visible = False
        CircularGauge1.Ranges.Add(CircularRange36)
        CircularPointer1.FillColor = System.Drawing.Color.Red
        CircularPointer1.Name = "Pointer1"
        CircularPointer1.Visible = False
        CircularPointer2.FillColor = System.Drawing.Color.Yellow
        CircularPointer2.Name = "Default"
        CircularPointer2.ValueSource = "WindDirection"
        CircularPointer2.Visible = False
        CircularGauge1.Pointers.Add(CircularPointer1)
        CircularGauge1.Pointers.Add(CircularPointer2)
        CircularGauge1.Location.X = 0.0!
        CircularGauge1.Location.Y = 0.0!
        CircularGauge1.Name = "Default"
        CircularGauge1.Size.Height = 100.0!
        CircularGauge1.Size.Width = 30.0!
        Me.GaugeContainer1.CircularGauges.Add(CircularGauge1)
        GaugeLabel1.BackColor = System.Drawing.Color.Transparent
        GaugeLabel1.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel1.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel1.Location.X = 38.0!
        GaugeLabel1.Location.Y = 2.0!
        GaugeLabel1.Name = "Label5"
        GaugeLabel1.Parent = ""
        GaugeLabel1.Size.Height = 10.0!
        GaugeLabel1.Size.Width = 16.0!
        GaugeLabel1.Text = "Label5"
        GaugeLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GaugeLabel1.TextColor = System.Drawing.Color.White
        GaugeLabel2.BackColor = System.Drawing.Color.Transparent
        GaugeLabel2.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel2.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel2.Location.X = 55.0!
        GaugeLabel2.Location.Y = 2.0!
        GaugeLabel2.Name = "Label1"
        GaugeLabel2.Parent = ""
        GaugeLabel2.Size.Height = 10.0!
        GaugeLabel2.Size.Width = 16.0!
        GaugeLabel2.Text = "Label1"
        GaugeLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GaugeLabel2.TextColor = System.Drawing.Color.White
        NumericIndicator1.BackColor = System.Drawing.Color.Transparent
        NumericIndicator1.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator1.BorderWidth = 0
        NumericIndicator1.DecimalColor = System.Drawing.Color.White
        NumericIndicator1.Decimals = 2
        NumericIndicator1.DigitColor = System.Drawing.Color.White
        NumericIndicator1.Digits = 6
        NumericIndicator1.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator1.Location.X = 38.0!
        NumericIndicator1.Location.Y = 13.0!
        NumericIndicator1.Name = "WindSpeed"
        NumericIndicator1.Parent = ""
        NumericIndicator1.ShowDecimalPoint = True
        NumericIndicator1.ShowLeadingZeros = False
        NumericIndicator1.Size.Height = 18.0!
        NumericIndicator1.Size.Width = 16.0!
        NumericIndicator1.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel3.BackColor = System.Drawing.Color.Transparent
        GaugeLabel3.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel3.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel3.Location.X = 38.0!
        GaugeLabel3.Location.Y = 13.0!
        GaugeLabel3.Name = "Label2"
        GaugeLabel3.Parent = ""
        GaugeLabel3.Size.Height = 18.0!
        GaugeLabel3.Size.Width = 16.0!
        GaugeLabel3.Text = ""
        GaugeLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel3.TextColor = System.Drawing.Color.Gold
        GaugeLabel3.Visible = False
        NumericIndicator2.BackColor = System.Drawing.Color.Transparent
        NumericIndicator2.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator2.BorderWidth = 0
        NumericIndicator2.DecimalColor = System.Drawing.Color.White
        NumericIndicator2.Decimals = 1
        NumericIndicator2.DigitColor = System.Drawing.Color.White
        NumericIndicator2.Digits = 5
        NumericIndicator2.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator2.Location.X = 55.0!
        NumericIndicator2.Location.Y = 13.0!
        NumericIndicator2.Name = "NumericIndicator1"
        NumericIndicator2.Parent = ""
        NumericIndicator2.ShowDecimalPoint = True
        NumericIndicator2.ShowLeadingZeros = False
        NumericIndicator2.Size.Height = 18.0!
        NumericIndicator2.Size.Width = 16.0!
        NumericIndicator2.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel4.BackColor = System.Drawing.Color.Transparent
        GaugeLabel4.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel4.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel4.Location.X = 55.0!
        GaugeLabel4.Location.Y = 13.0!
        GaugeLabel4.Name = "Label3"
        GaugeLabel4.Parent = ""
        GaugeLabel4.Size.Height = 18.0!
        GaugeLabel4.Size.Width = 16.0!
        GaugeLabel4.Text = ""
        GaugeLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel4.TextColor = System.Drawing.Color.Gold
        GaugeLabel4.Visible = False
        GaugeLabel5.BackColor = System.Drawing.Color.Transparent
        GaugeLabel5.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel5.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel5.Location.X = 38.0!
        GaugeLabel5.Location.Y = 34.0!
        GaugeLabel5.Name = "Label6"
        GaugeLabel5.Parent = ""
        GaugeLabel5.Size.Height = 9.0!
        GaugeLabel5.Size.Width = 33.0!
        GaugeLabel5.Text = ""
        GaugeLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GaugeLabel5.TextColor = System.Drawing.Color.White
        GaugeLabel6.BackColor = System.Drawing.Color.Transparent
        GaugeLabel6.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel6.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel6.Location.X = 31.0!
        GaugeLabel6.Location.Y = 44.0!
        GaugeLabel6.Name = "Label7"
        GaugeLabel6.Parent = ""
        GaugeLabel6.Size.Height = 16.0!
        GaugeLabel6.Size.Width = 7.0!
        GaugeLabel6.Text = "min"
        GaugeLabel6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel6.TextColor = System.Drawing.Color.White
        NumericIndicator3.BackColor = System.Drawing.Color.Transparent
        NumericIndicator3.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator3.BorderWidth = 0
        NumericIndicator3.DecimalColor = System.Drawing.Color.White
        NumericIndicator3.Decimals = 2
        NumericIndicator3.DigitColor = System.Drawing.Color.White
        NumericIndicator3.Digits = 6
        NumericIndicator3.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator3.Location.X = 38.0!
        NumericIndicator3.Location.Y = 44.0!
        NumericIndicator3.Name = "wind_min"
        NumericIndicator3.Parent = ""
        NumericIndicator3.ShowDecimalPoint = True
        NumericIndicator3.ShowLeadingZeros = False
        NumericIndicator3.Size.Height = 16.0!
        NumericIndicator3.Size.Width = 16.0!
        NumericIndicator3.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel7.BackColor = System.Drawing.Color.Transparent
        GaugeLabel7.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel7.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel7.Location.X = 38.0!
        GaugeLabel7.Location.Y = 44.0!
        GaugeLabel7.Name = "Label_ERR_wind_min"
        GaugeLabel7.Parent = ""
        GaugeLabel7.Size.Height = 16.0!
        GaugeLabel7.Size.Width = 16.0!
        GaugeLabel7.Text = ""
        GaugeLabel7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel7.TextColor = System.Drawing.Color.Gold
        GaugeLabel7.Visible = False
        NumericIndicator4.BackColor = System.Drawing.Color.Transparent
        NumericIndicator4.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator4.BorderWidth = 0
        NumericIndicator4.DecimalColor = System.Drawing.Color.White
        NumericIndicator4.Decimals = 1
        NumericIndicator4.DigitColor = System.Drawing.Color.White
        NumericIndicator4.Digits = 5
        NumericIndicator4.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator4.Location.X = 55.0!
        NumericIndicator4.Location.Y = 44.0!
        NumericIndicator4.Name = "dir_min"
        NumericIndicator4.Parent = ""
        NumericIndicator4.ShowDecimalPoint = True
        NumericIndicator4.ShowLeadingZeros = False
        NumericIndicator4.Size.Height = 16.0!
        NumericIndicator4.Size.Width = 16.0!
        NumericIndicator4.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel8.BackColor = System.Drawing.Color.Transparent
        GaugeLabel8.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel8.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel8.Location.X = 55.0!
        GaugeLabel8.Location.Y = 44.0!
        GaugeLabel8.Name = "Label_ERR_dir_min"
        GaugeLabel8.Parent = ""
        GaugeLabel8.Size.Height = 16.0!
        GaugeLabel8.Size.Width = 16.0!
        GaugeLabel8.Text = ""
        GaugeLabel8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel8.TextColor = System.Drawing.Color.Gold
        GaugeLabel8.Visible = False
        GaugeLabel9.BackColor = System.Drawing.Color.Transparent
        GaugeLabel9.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel9.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel9.Location.X = 31.0!
        GaugeLabel9.Location.Y = 62.0!
        GaugeLabel9.Name = "Label8"
        GaugeLabel9.Parent = ""
        GaugeLabel9.Size.Height = 16.0!
        GaugeLabel9.Size.Width = 7.0!
        GaugeLabel9.Text = "max"
        GaugeLabel9.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel9.TextColor = System.Drawing.Color.White
        NumericIndicator5.BackColor = System.Drawing.Color.Transparent
        NumericIndicator5.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator5.BorderWidth = 0
        NumericIndicator5.DecimalColor = System.Drawing.Color.White
        NumericIndicator5.Decimals = 2
        NumericIndicator5.DigitColor = System.Drawing.Color.White
        NumericIndicator5.Digits = 6
        NumericIndicator5.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator5.Location.X = 38.0!
        NumericIndicator5.Location.Y = 62.0!
        NumericIndicator5.Name = "wind_max"
        NumericIndicator5.Parent = ""
        NumericIndicator5.ShowDecimalPoint = True
        NumericIndicator5.ShowLeadingZeros = False
        NumericIndicator5.Size.Height = 16.0!
        NumericIndicator5.Size.Width = 16.0!
        NumericIndicator5.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel10.BackColor = System.Drawing.Color.Transparent
        GaugeLabel10.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel10.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel10.Location.X = 38.0!
        GaugeLabel10.Location.Y = 62.0!
        GaugeLabel10.Name = "Label_ERR_wind_max"
        GaugeLabel10.Parent = ""
        GaugeLabel10.Size.Height = 16.0!
        GaugeLabel10.Size.Width = 16.0!
        GaugeLabel10.Text = ""
        GaugeLabel10.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel10.TextColor = System.Drawing.Color.Gold
        GaugeLabel10.Visible = False
        NumericIndicator6.BackColor = System.Drawing.Color.Transparent
        NumericIndicator6.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator6.BorderWidth = 0
        NumericIndicator6.DecimalColor = System.Drawing.Color.White
        NumericIndicator6.Decimals = 1
        NumericIndicator6.DigitColor = System.Drawing.Color.White
        NumericIndicator6.Digits = 5
        NumericIndicator6.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator6.Location.X = 55.0!
        NumericIndicator6.Location.Y = 62.0!
        NumericIndicator6.Name = "dir_max"
        NumericIndicator6.Parent = ""
        NumericIndicator6.ShowDecimalPoint = True
        NumericIndicator6.ShowLeadingZeros = False
        NumericIndicator6.Size.Height = 16.0!
        NumericIndicator6.Size.Width = 16.0!
        NumericIndicator6.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel11.BackColor = System.Drawing.Color.Transparent
        GaugeLabel11.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel11.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel11.Location.X = 55.0!
        GaugeLabel11.Location.Y = 62.0!
        GaugeLabel11.Name = "Label_ERR_dir_max"
        GaugeLabel11.Parent = ""
        GaugeLabel11.Size.Height = 16.0!
        GaugeLabel11.Size.Width = 16.0!
        GaugeLabel11.Text = ""
        GaugeLabel11.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel11.TextColor = System.Drawing.Color.Gold
        GaugeLabel11.Visible = False
        GaugeLabel12.BackColor = System.Drawing.Color.Transparent
        GaugeLabel12.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel12.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel12.Location.X = 31.0!
        GaugeLabel12.Location.Y = 80.0!
        GaugeLabel12.Name = "Label9"
        GaugeLabel12.Parent = ""
        GaugeLabel12.Size.Height = 16.0!
        GaugeLabel12.Size.Width = 7.0!
        GaugeLabel12.Text = "avg"
        GaugeLabel12.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel12.TextColor = System.Drawing.Color.White
        NumericIndicator7.BackColor = System.Drawing.Color.Transparent
        NumericIndicator7.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator7.BorderWidth = 0
        NumericIndicator7.DecimalColor = System.Drawing.Color.White
        NumericIndicator7.Decimals = 2
        NumericIndicator7.DigitColor = System.Drawing.Color.White
        NumericIndicator7.Digits = 6
        NumericIndicator7.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator7.Location.X = 38.0!
        NumericIndicator7.Location.Y = 80.0!
        NumericIndicator7.Name = "wind_avg"
        NumericIndicator7.Parent = ""
        NumericIndicator7.ShowDecimalPoint = True
        NumericIndicator7.ShowLeadingZeros = False
        NumericIndicator7.Size.Height = 16.0!
        NumericIndicator7.Size.Width = 16.0!
        NumericIndicator7.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel13.BackColor = System.Drawing.Color.Transparent
        GaugeLabel13.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel13.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel13.Location.X = 38.0!
        GaugeLabel13.Location.Y = 80.0!
        GaugeLabel13.Name = "Label_ERR_wind_avg"
        GaugeLabel13.Parent = ""
        GaugeLabel13.Size.Height = 16.0!
        GaugeLabel13.Size.Width = 16.0!
        GaugeLabel13.Text = ""
        GaugeLabel13.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel13.TextColor = System.Drawing.Color.Gold
        GaugeLabel13.Visible = False
        NumericIndicator8.BackColor = System.Drawing.Color.Transparent
        NumericIndicator8.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator8.BorderWidth = 0
        NumericIndicator8.DecimalColor = System.Drawing.Color.White
        NumericIndicator8.Decimals = 1
        NumericIndicator8.DigitColor = System.Drawing.Color.White
        NumericIndicator8.Digits = 5
        NumericIndicator8.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator8.Location.X = 55.0!
        NumericIndicator8.Location.Y = 80.0!
        NumericIndicator8.Name = "dir_avg"
        NumericIndicator8.Parent = ""
        NumericIndicator8.ShowDecimalPoint = True
        NumericIndicator8.ShowLeadingZeros = False
        NumericIndicator8.Size.Height = 16.0!
        NumericIndicator8.Size.Width = 16.0!
        NumericIndicator8.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel14.BackColor = System.Drawing.Color.Transparent
        GaugeLabel14.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel14.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel14.Location.X = 55.0!
        GaugeLabel14.Location.Y = 80.0!
        GaugeLabel14.Name = "Label_ERR_dir_avg"
        GaugeLabel14.Parent = ""
        GaugeLabel14.Size.Height = 16.0!
        GaugeLabel14.Size.Width = 16.0!
        GaugeLabel14.Text = ""
        GaugeLabel14.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel14.TextColor = System.Drawing.Color.Gold
        GaugeLabel14.Visible = False
        GaugeLabel15.BackColor = System.Drawing.Color.Transparent
        GaugeLabel15.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel15.Font = New System.Drawing.Font("Microsoft Sans Serif", 5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel15.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel15.Location.X = 73.0!
        GaugeLabel15.Location.Y = 2.0!
        GaugeLabel15.Name = "Label_QFE"
        GaugeLabel15.Parent = ""
        GaugeLabel15.Size.Height = 10.0!
        GaugeLabel15.Size.Width = 25.0!
        GaugeLabel15.Text = "QFE"
        GaugeLabel15.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GaugeLabel15.TextColor = System.Drawing.Color.White
        NumericIndicator9.BackColor = System.Drawing.Color.Transparent
        NumericIndicator9.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator9.BorderWidth = 0
        NumericIndicator9.DecimalColor = System.Drawing.Color.White
        NumericIndicator9.Decimals = 1
        NumericIndicator9.DigitColor = System.Drawing.Color.White
        NumericIndicator9.Digits = 7
        NumericIndicator9.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator9.Location.X = 73.0!
        NumericIndicator9.Location.Y = 13.0!
        NumericIndicator9.Name = "QFE"
        NumericIndicator9.Parent = ""
        NumericIndicator9.ShowDecimalPoint = True
        NumericIndicator9.ShowLeadingZeros = False
        NumericIndicator9.Size.Height = 18.0!
        NumericIndicator9.Size.Width = 25.0!
        NumericIndicator9.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel16.BackColor = System.Drawing.Color.Transparent
        GaugeLabel16.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel16.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel16.Location.X = 73.0!
        GaugeLabel16.Location.Y = 13.0!
        GaugeLabel16.Name = "Label_ERR_QFE"
        GaugeLabel16.Parent = ""
        GaugeLabel16.Size.Height = 18.0!
        GaugeLabel16.Size.Width = 25.0!
        GaugeLabel16.Text = ""
        GaugeLabel16.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel16.TextColor = System.Drawing.Color.Gold
        GaugeLabel16.Visible = False
        GaugeLabel17.BackColor = System.Drawing.Color.Transparent
        GaugeLabel17.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel17.Font = New System.Drawing.Font("Microsoft Sans Serif", 5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel17.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel17.Location.X = 73.0!
        GaugeLabel17.Location.Y = 34.0!
        GaugeLabel17.Name = "Label_QNH"
        GaugeLabel17.Parent = ""
        GaugeLabel17.Size.Height = 9.0!
        GaugeLabel17.Size.Width = 25.0!
        GaugeLabel17.Text = "QNH"
        GaugeLabel17.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GaugeLabel17.TextColor = System.Drawing.Color.White
        NumericIndicator10.BackColor = System.Drawing.Color.Transparent
        NumericIndicator10.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator10.BorderWidth = 0
        NumericIndicator10.DecimalColor = System.Drawing.Color.White
        NumericIndicator10.Decimals = 1
        NumericIndicator10.DigitColor = System.Drawing.Color.White
        NumericIndicator10.Digits = 7
        NumericIndicator10.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator10.Location.X = 73.0!
        NumericIndicator10.Location.Y = 44.0!
        NumericIndicator10.Name = "QNH"
        NumericIndicator10.Parent = ""
        NumericIndicator10.ShowDecimalPoint = True
        NumericIndicator10.ShowLeadingZeros = False
        NumericIndicator10.Size.Height = 18.0!
        NumericIndicator10.Size.Width = 25.0!
        NumericIndicator10.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        GaugeLabel18.BackColor = System.Drawing.Color.Transparent
        GaugeLabel18.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel18.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel18.Location.X = 73.0!
        GaugeLabel18.Location.Y = 44.0!
        GaugeLabel18.Name = "Label_ERR_QNH"
        GaugeLabel18.Parent = ""
        GaugeLabel18.Size.Height = 18.0!
        GaugeLabel18.Size.Width = 25.0!
        GaugeLabel18.Text = ""
        GaugeLabel18.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel18.TextColor = System.Drawing.Color.Gold
        GaugeLabel18.Visible = False
        GaugeLabel19.BackColor = System.Drawing.Color.Transparent
        GaugeLabel19.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel19.Font = New System.Drawing.Font("Microsoft Sans Serif", 4.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel19.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel19.Location.X = 73.0!
        GaugeLabel19.Location.Y = 80.0!
        GaugeLabel19.Name = "Label4"
        GaugeLabel19.Parent = ""
        GaugeLabel19.Size.Height = 16.0!
        GaugeLabel19.Size.Width = 25.0!
        GaugeLabel19.Text = ""
        GaugeLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GaugeLabel19.TextColor = System.Drawing.Color.White
        GaugeLabel19.Visible = False
        Me.GaugeContainer1.Labels.Add(GaugeLabel1)
        Me.GaugeContainer1.Labels.Add(GaugeLabel2)
        Me.GaugeContainer1.Labels.Add(GaugeLabel3)
        Me.GaugeContainer1.Labels.Add(GaugeLabel4)
        Me.GaugeContainer1.Labels.Add(GaugeLabel5)
        Me.GaugeContainer1.Labels.Add(GaugeLabel6)
        Me.GaugeContainer1.Labels.Add(GaugeLabel7)
        Me.GaugeContainer1.Labels.Add(GaugeLabel8)
        Me.GaugeContainer1.Labels.Add(GaugeLabel9)
        Me.GaugeContainer1.Labels.Add(GaugeLabel10)
        Me.GaugeContainer1.Labels.Add(GaugeLabel11)
        Me.GaugeContainer1.Labels.Add(GaugeLabel12)
        Me.GaugeContainer1.Labels.Add(GaugeLabel13)
        Me.GaugeContainer1.Labels.Add(GaugeLabel14)
        Me.GaugeContainer1.Labels.Add(GaugeLabel15)
        Me.GaugeContainer1.Labels.Add(GaugeLabel16)
        Me.GaugeContainer1.Labels.Add(GaugeLabel17)
        Me.GaugeContainer1.Labels.Add(GaugeLabel18)
        Me.GaugeContainer1.Labels.Add(GaugeLabel19)
        Me.GaugeContainer1.Location = New System.Drawing.Point(3, 3)
        Me.GaugeContainer1.Name = "GaugeContainer1"
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator1)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator2)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator3)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator4)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator5)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator6)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator7)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator8)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator9)
        Me.GaugeContainer1.NumericIndicators.Add(NumericIndicator10)
        Me.GaugeContainer1.Size = New System.Drawing.Size(750, 193)
        Me.GaugeContainer1.TabIndex = 0
        InputValue1.Name = "WindDirection"
        Me.GaugeContainer1.Values.Add(InputValue1)
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel4.Controls.Add(Me.RadioButton_INS, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.RadioButton_AVG2, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.RadioButton_AVG10, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 199)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(762, 32)
        Me.TableLayoutPanel4.TabIndex = 1
        '
        'RadioButton_INS
        '
        Me.RadioButton_INS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton_INS.ForeColor = System.Drawing.Color.White
        Me.RadioButton_INS.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton_INS.Name = "RadioButton_INS"
        Me.RadioButton_INS.Size = New System.Drawing.Size(248, 26)
        Me.RadioButton_INS.TabIndex = 0
        Me.RadioButton_INS.TabStop = True
        Me.RadioButton_INS.Text = "INS"
        Me.RadioButton_INS.UseVisualStyleBackColor = True
        '
        'RadioButton_AVG2
        '
        Me.RadioButton_AVG2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton_AVG2.ForeColor = System.Drawing.Color.White
        Me.RadioButton_AVG2.Location = New System.Drawing.Point(257, 3)
        Me.RadioButton_AVG2.Name = "RadioButton_AVG2"
        Me.RadioButton_AVG2.Size = New System.Drawing.Size(248, 26)
        Me.RadioButton_AVG2.TabIndex = 1
        Me.RadioButton_AVG2.TabStop = True
        Me.RadioButton_AVG2.Text = "AVG2"
        Me.RadioButton_AVG2.UseVisualStyleBackColor = True
        '
        'RadioButton_AVG10
        '
        Me.RadioButton_AVG10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadioButton_AVG10.ForeColor = System.Drawing.Color.White
        Me.RadioButton_AVG10.Location = New System.Drawing.Point(511, 3)
        Me.RadioButton_AVG10.Name = "RadioButton_AVG10"
        Me.RadioButton_AVG10.Size = New System.Drawing.Size(248, 26)
        Me.RadioButton_AVG10.TabIndex = 2
        Me.RadioButton_AVG10.TabStop = True
        Me.RadioButton_AVG10.Text = "AVG10"
        Me.RadioButton_AVG10.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 7
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel8, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel9, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel10, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel7, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel12, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel13, 6, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 263)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(762, 110)
        Me.TableLayoutPanel3.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GaugeContainer2)
        Me.Panel6.Controls.Add(Me.Label21)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(102, 104)
        Me.Panel6.TabIndex = 0
        '
        'GaugeContainer2
        '
        Me.GaugeContainer2.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer2.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer2.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer2.BackFrame.BorderWidth = 2
        Me.GaugeContainer2.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer2.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer2.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer2.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel20.BackColor = System.Drawing.Color.Transparent
        GaugeLabel20.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel20.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel20.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel20.Location.X = 2.0!
        GaugeLabel20.Location.Y = 5.0!
        GaugeLabel20.Name = "Label1"
        GaugeLabel20.Parent = ""
        GaugeLabel20.Size.Height = 90.0!
        GaugeLabel20.Size.Width = 96.0!
        GaugeLabel20.Text = ""
        GaugeLabel20.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel20.TextColor = System.Drawing.Color.Gold
        GaugeLabel20.Visible = False
        Me.GaugeContainer2.Labels.Add(GaugeLabel20)
        Me.GaugeContainer2.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer2.Name = "GaugeContainer2"
        NumericIndicator11.BackColor = System.Drawing.Color.Transparent
        NumericIndicator11.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator11.BorderWidth = 0
        NumericIndicator11.DecimalColor = System.Drawing.Color.White
        NumericIndicator11.Decimals = 1
        NumericIndicator11.DigitColor = System.Drawing.Color.White
        NumericIndicator11.Digits = 6
        NumericIndicator11.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator11.Location.X = 2.0!
        NumericIndicator11.Location.Y = 5.0!
        NumericIndicator11.Name = "Indicator2"
        NumericIndicator11.Parent = ""
        NumericIndicator11.ShowDecimalPoint = True
        NumericIndicator11.ShowLeadingZeros = False
        NumericIndicator11.Size.Height = 90.0!
        NumericIndicator11.Size.Width = 96.0!
        NumericIndicator11.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer2.NumericIndicators.Add(NumericIndicator11)
        Me.GaugeContainer2.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer2.TabIndex = 0
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gray
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(0, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(102, 19)
        Me.Label21.TabIndex = 1
        Me.Label21.Text = "Label21"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GaugeContainer3)
        Me.Panel8.Controls.Add(Me.Label22)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(111, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(102, 104)
        Me.Panel8.TabIndex = 1
        '
        'GaugeContainer3
        '
        Me.GaugeContainer3.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer3.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer3.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer3.BackFrame.BorderWidth = 2
        Me.GaugeContainer3.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer3.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer3.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer3.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel21.BackColor = System.Drawing.Color.Transparent
        GaugeLabel21.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel21.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel21.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel21.Location.X = 2.0!
        GaugeLabel21.Location.Y = 5.0!
        GaugeLabel21.Name = "Label1"
        GaugeLabel21.Parent = ""
        GaugeLabel21.Size.Height = 90.0!
        GaugeLabel21.Size.Width = 96.0!
        GaugeLabel21.Text = ""
        GaugeLabel21.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel21.TextColor = System.Drawing.Color.Gold
        GaugeLabel21.Visible = False
        Me.GaugeContainer3.Labels.Add(GaugeLabel21)
        Me.GaugeContainer3.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer3.Name = "GaugeContainer3"
        NumericIndicator12.BackColor = System.Drawing.Color.Transparent
        NumericIndicator12.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator12.BorderWidth = 0
        NumericIndicator12.DecimalColor = System.Drawing.Color.White
        NumericIndicator12.Decimals = 1
        NumericIndicator12.DigitColor = System.Drawing.Color.White
        NumericIndicator12.Digits = 6
        NumericIndicator12.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator12.Location.X = 2.0!
        NumericIndicator12.Location.Y = 5.0!
        NumericIndicator12.Name = "Indicator3"
        NumericIndicator12.Parent = ""
        NumericIndicator12.ShowDecimalPoint = True
        NumericIndicator12.ShowLeadingZeros = False
        NumericIndicator12.Size.Height = 90.0!
        NumericIndicator12.Size.Width = 96.0!
        NumericIndicator12.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer3.NumericIndicators.Add(NumericIndicator12)
        Me.GaugeContainer3.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer3.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Gray
        Me.Label22.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(102, 19)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Label22"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.GaugeContainer4)
        Me.Panel9.Controls.Add(Me.Label23)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(219, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(102, 104)
        Me.Panel9.TabIndex = 2
        '
        'GaugeContainer4
        '
        Me.GaugeContainer4.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer4.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer4.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer4.BackFrame.BorderWidth = 2
        Me.GaugeContainer4.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer4.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer4.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer4.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer4.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel22.BackColor = System.Drawing.Color.Transparent
        GaugeLabel22.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel22.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel22.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel22.Location.X = 2.0!
        GaugeLabel22.Location.Y = 5.0!
        GaugeLabel22.Name = "Label1"
        GaugeLabel22.Parent = ""
        GaugeLabel22.Size.Height = 90.0!
        GaugeLabel22.Size.Width = 96.0!
        GaugeLabel22.Text = ""
        GaugeLabel22.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel22.TextColor = System.Drawing.Color.Gold
        GaugeLabel22.Visible = False
        Me.GaugeContainer4.Labels.Add(GaugeLabel22)
        Me.GaugeContainer4.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer4.Name = "GaugeContainer4"
        NumericIndicator13.BackColor = System.Drawing.Color.Transparent
        NumericIndicator13.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator13.BorderWidth = 0
        NumericIndicator13.DecimalColor = System.Drawing.Color.White
        NumericIndicator13.Decimals = 1
        NumericIndicator13.DigitColor = System.Drawing.Color.White
        NumericIndicator13.Digits = 6
        NumericIndicator13.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator13.Location.X = 2.0!
        NumericIndicator13.Location.Y = 5.0!
        NumericIndicator13.Name = "Indicator4"
        NumericIndicator13.Parent = ""
        NumericIndicator13.ShowDecimalPoint = True
        NumericIndicator13.ShowLeadingZeros = False
        NumericIndicator13.Size.Height = 90.0!
        NumericIndicator13.Size.Width = 96.0!
        NumericIndicator13.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer4.NumericIndicators.Add(NumericIndicator13)
        Me.GaugeContainer4.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer4.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Gray
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(0, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 19)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Label23"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.GaugeContainer5)
        Me.Panel10.Controls.Add(Me.Label24)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(327, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(102, 104)
        Me.Panel10.TabIndex = 3
        '
        'GaugeContainer5
        '
        Me.GaugeContainer5.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer5.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer5.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer5.BackFrame.BorderWidth = 2
        Me.GaugeContainer5.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer5.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer5.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer5.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer5.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel23.BackColor = System.Drawing.Color.Transparent
        GaugeLabel23.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel23.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel23.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel23.Location.X = 2.0!
        GaugeLabel23.Location.Y = 5.0!
        GaugeLabel23.Name = "Label1"
        GaugeLabel23.Parent = ""
        GaugeLabel23.Size.Height = 90.0!
        GaugeLabel23.Size.Width = 96.0!
        GaugeLabel23.Text = ""
        GaugeLabel23.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel23.TextColor = System.Drawing.Color.Gold
        GaugeLabel23.Visible = False
        Me.GaugeContainer5.Labels.Add(GaugeLabel23)
        Me.GaugeContainer5.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer5.Name = "GaugeContainer5"
        NumericIndicator14.BackColor = System.Drawing.Color.Transparent
        NumericIndicator14.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator14.BorderWidth = 0
        NumericIndicator14.DecimalColor = System.Drawing.Color.White
        NumericIndicator14.Decimals = 1
        NumericIndicator14.DigitColor = System.Drawing.Color.White
        NumericIndicator14.Digits = 6
        NumericIndicator14.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator14.Location.X = 2.0!
        NumericIndicator14.Location.Y = 5.0!
        NumericIndicator14.Name = "Indicator5"
        NumericIndicator14.Parent = ""
        NumericIndicator14.ShowDecimalPoint = True
        NumericIndicator14.ShowLeadingZeros = False
        NumericIndicator14.Size.Height = 90.0!
        NumericIndicator14.Size.Width = 96.0!
        NumericIndicator14.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer5.NumericIndicators.Add(NumericIndicator14)
        Me.GaugeContainer5.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer5.TabIndex = 0
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Gray
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(0, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(102, 19)
        Me.Label24.TabIndex = 1
        Me.Label24.Text = "Label24"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GaugeContainer6)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(435, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(102, 104)
        Me.Panel7.TabIndex = 4
        '
        'GaugeContainer6
        '
        Me.GaugeContainer6.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer6.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer6.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer6.BackFrame.BorderWidth = 2
        Me.GaugeContainer6.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer6.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer6.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer6.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer6.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel24.BackColor = System.Drawing.Color.Transparent
        GaugeLabel24.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel24.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel24.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel24.Location.X = 2.0!
        GaugeLabel24.Location.Y = 5.0!
        GaugeLabel24.Name = "Label1"
        GaugeLabel24.Parent = ""
        GaugeLabel24.Size.Height = 90.0!
        GaugeLabel24.Size.Width = 96.0!
        GaugeLabel24.Text = ""
        GaugeLabel24.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel24.TextColor = System.Drawing.Color.Gold
        GaugeLabel24.Visible = False
        Me.GaugeContainer6.Labels.Add(GaugeLabel24)
        Me.GaugeContainer6.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer6.Name = "GaugeContainer6"
        NumericIndicator15.BackColor = System.Drawing.Color.Transparent
        NumericIndicator15.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator15.BorderWidth = 0
        NumericIndicator15.DecimalColor = System.Drawing.Color.White
        NumericIndicator15.Decimals = 1
        NumericIndicator15.DigitColor = System.Drawing.Color.White
        NumericIndicator15.Digits = 6
        NumericIndicator15.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator15.Location.X = 2.0!
        NumericIndicator15.Location.Y = 5.0!
        NumericIndicator15.Name = "Indicator6"
        NumericIndicator15.Parent = ""
        NumericIndicator15.ShowDecimalPoint = True
        NumericIndicator15.ShowLeadingZeros = False
        NumericIndicator15.Size.Height = 90.0!
        NumericIndicator15.Size.Width = 96.0!
        NumericIndicator15.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer6.NumericIndicators.Add(NumericIndicator15)
        Me.GaugeContainer6.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer6.TabIndex = 0
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Gray
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label25.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(0, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(102, 19)
        Me.Label25.TabIndex = 1
        Me.Label25.Text = "Label25"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.GaugeContainer7)
        Me.Panel12.Controls.Add(Me.Label15)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(543, 3)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(102, 104)
        Me.Panel12.TabIndex = 5
        '
        'GaugeContainer7
        '
        Me.GaugeContainer7.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer7.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer7.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer7.BackFrame.BorderWidth = 2
        Me.GaugeContainer7.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer7.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer7.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer7.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer7.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel25.BackColor = System.Drawing.Color.Transparent
        GaugeLabel25.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel25.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel25.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel25.Location.X = 2.0!
        GaugeLabel25.Location.Y = 5.0!
        GaugeLabel25.Name = "Label1"
        GaugeLabel25.Parent = ""
        GaugeLabel25.Size.Height = 90.0!
        GaugeLabel25.Size.Width = 96.0!
        GaugeLabel25.Text = ""
        GaugeLabel25.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel25.TextColor = System.Drawing.Color.Gold
        GaugeLabel25.Visible = False
        Me.GaugeContainer7.Labels.Add(GaugeLabel25)
        Me.GaugeContainer7.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer7.Name = "GaugeContainer7"
        NumericIndicator16.BackColor = System.Drawing.Color.Transparent
        NumericIndicator16.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator16.BorderWidth = 0
        NumericIndicator16.DecimalColor = System.Drawing.Color.White
        NumericIndicator16.Decimals = 1
        NumericIndicator16.DigitColor = System.Drawing.Color.White
        NumericIndicator16.Digits = 6
        NumericIndicator16.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator16.Location.X = 2.0!
        NumericIndicator16.Location.Y = 5.0!
        NumericIndicator16.Name = "Indicator7"
        NumericIndicator16.Parent = ""
        NumericIndicator16.ShowDecimalPoint = True
        NumericIndicator16.ShowLeadingZeros = False
        NumericIndicator16.Size.Height = 90.0!
        NumericIndicator16.Size.Width = 96.0!
        NumericIndicator16.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer7.NumericIndicators.Add(NumericIndicator16)
        Me.GaugeContainer7.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer7.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gray
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 19)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Label15"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.GaugeContainer8)
        Me.Panel13.Controls.Add(Me.Label16)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(651, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(102, 104)
        Me.Panel13.TabIndex = 6
        '
        'GaugeContainer8
        '
        Me.GaugeContainer8.BackColor = System.Drawing.Color.Gray
        Me.GaugeContainer8.BackFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(146, Byte), Integer))
        Me.GaugeContainer8.BackFrame.BackGradientEndColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.GaugeContainer8.BackFrame.BorderWidth = 2
        Me.GaugeContainer8.BackFrame.FrameWidth = 0.0!
        Me.GaugeContainer8.BackFrame.GlassEffect = Dundas.Gauges.WinControl.GlassEffect.Simple
        Me.GaugeContainer8.BackFrame.Shape = Dundas.Gauges.WinControl.BackFrameShape.Rectangular
        Me.GaugeContainer8.BackFrame.Style = Dundas.Gauges.WinControl.BackFrameStyle.Simple
        Me.GaugeContainer8.Dock = System.Windows.Forms.DockStyle.Fill
        GaugeLabel26.BackColor = System.Drawing.Color.Transparent
        GaugeLabel26.BackGradientEndColor = System.Drawing.Color.Empty
        GaugeLabel26.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GaugeLabel26.FontUnit = Dundas.Gauges.WinControl.FontUnit.Percent
        GaugeLabel26.Location.X = 2.0!
        GaugeLabel26.Location.Y = 5.0!
        GaugeLabel26.Name = "Label1"
        GaugeLabel26.Parent = ""
        GaugeLabel26.Size.Height = 90.0!
        GaugeLabel26.Size.Width = 96.0!
        GaugeLabel26.Text = ""
        GaugeLabel26.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GaugeLabel26.TextColor = System.Drawing.Color.Gold
        GaugeLabel26.Visible = False
        Me.GaugeContainer8.Labels.Add(GaugeLabel26)
        Me.GaugeContainer8.Location = New System.Drawing.Point(0, 19)
        Me.GaugeContainer8.Name = "GaugeContainer8"
        NumericIndicator17.BackColor = System.Drawing.Color.Transparent
        NumericIndicator17.BackGradientType = Dundas.Gauges.WinControl.GradientType.None
        NumericIndicator17.BorderWidth = 0
        NumericIndicator17.DecimalColor = System.Drawing.Color.White
        NumericIndicator17.Decimals = 1
        NumericIndicator17.DigitColor = System.Drawing.Color.White
        NumericIndicator17.Digits = 6
        NumericIndicator17.LedDimColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        NumericIndicator17.Location.X = 2.0!
        NumericIndicator17.Location.Y = 5.0!
        NumericIndicator17.Name = "Indicator8"
        NumericIndicator17.Parent = ""
        NumericIndicator17.ShowDecimalPoint = True
        NumericIndicator17.ShowLeadingZeros = False
        NumericIndicator17.Size.Height = 90.0!
        NumericIndicator17.Size.Width = 96.0!
        NumericIndicator17.Style = Dundas.Gauges.WinControl.NumericIndicatorStyle.Digital7Segment
        Me.GaugeContainer8.NumericIndicators.Add(NumericIndicator17)
        Me.GaugeContainer8.Size = New System.Drawing.Size(102, 85)
        Me.GaugeContainer8.TabIndex = 0
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Gray
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(102, 19)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Label16"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(762, 32)
        Me.Panel4.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(0, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(730, 32)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Label26"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button2
        '
        Me.Button2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button2.Image = My.Resources.zoom_in
        Me.Button2.Location = New System.Drawing.Point(730, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 32)
        Me.Button2.TabIndex = 1
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBox_SerCmd
        '
        Me.ListBox_SerCmd.Dock = System.Windows.Forms.DockStyle.Left
        Me.ListBox_SerCmd.FormattingEnabled = True
        Me.ListBox_SerCmd.IntegralHeight = False
        Me.ListBox_SerCmd.Location = New System.Drawing.Point(0, 0)
        Me.ListBox_SerCmd.Name = "ListBox_SerCmd"
        Me.ListBox_SerCmd.Size = New System.Drawing.Size(180, 117)
        Me.ListBox_SerCmd.TabIndex = 0
        '
        'RichTextBox_RxSer
        '
        Me.RichTextBox_RxSer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox_RxSer.Location = New System.Drawing.Point(180, 0)
        Me.RichTextBox_RxSer.Name = "RichTextBox_RxSer"
        Me.RichTextBox_RxSer.Size = New System.Drawing.Size(836, 117)
        Me.RichTextBox_RxSer.TabIndex = 1
        Me.RichTextBox_RxSer.Text = ""
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 641)
        Me.Controls.Add(Me.SplitContainer4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent1"
        Me.Text = "MDIParent1"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer4.Panel1.ResumeLayout(False)
        Me.SplitContainer4.Panel2.ResumeLayout(False)
        Me.SplitContainer4.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.GaugeContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.GaugeContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        CType(Me.GaugeContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        CType(Me.GaugeContainer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        CType(Me.GaugeContainer5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        CType(Me.GaugeContainer6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel12.ResumeLayout(False)
        CType(Me.GaugeContainer7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        CType(Me.GaugeContainer8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ConnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InfoStrumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CartellaDiLavoroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents UsercodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox_SerCmd As System.Windows.Forms.ListBox
    Friend WithEvents RichTextBox_RxSer As System.Windows.Forms.RichTextBox
    Friend WithEvents ViewSerialCommandToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents SetupMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents MonitorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GaugeContainer2 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents GaugeContainer3 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents GaugeContainer4 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents GaugeContainer5 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GaugeContainer6 As Dundas.Gauges.WinControl.GaugeContainer
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents SetupFTPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FranchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
End Class
