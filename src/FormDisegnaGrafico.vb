' Shows the measurements of one record as a ZedGraph time chart with one Y axis per variable,
' beside a read-only grid of the same rows, and lets the user tune the chart. Load reads the saved
' colours and the variable list, builds one row of controls per variable, then calls
' DisegnaGrafici. DisegnaGrafici fills both grids from the XML files, builds one curve and one
' axis per variable and stores each axis's automatic limits. Index i ties together curve i, Y axis
' i and the i-th check box, colour button, radio button, error combo and counter label, and fg_ini
' silences the scale handlers while code writes the controls. The checked radio button picks the
' axis that the MIN/MAX boxes and shift buttons edit, and colours persist to text files in
' DirectoryIni.
Imports System.IO
Imports System.Collections.Generic
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.CompilerServices.RuntimeHelpers
Imports ZedGraph
Imports System.Drawing.Printing
Imports System.ComponentModel

Public Class FormDisegnaGrafico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Load_Excel_Details to the saved workbook path; BackgroundWorker1_RunWorkerCompleted
    ''' opens it.
    ''' </summary>
    Private filenameExcel As String
    ''' <summary>
    ''' Created in SetupThePrinting and used by MyPrintDocument_PrintPage, so it must be set before
    ''' any page prints.
    ''' </summary>
    Dim MyDataGridViewPrinter As DataGridViewPrinter

    ''' <summary>
    ''' One curve per variable; myCurve(i) is drawn on Y axis i.
    ''' </summary>
    Public myCurve() As LineItem
    ''' <summary>
    ''' OLE Automation dates of the first and the last record row, used as the X range in
    ''' DisegnaGrafici and Button4_Click; every variable's pass writes the same pair.
    ''' </summary>
    Dim minimo As Double = 0
    Dim maximo As Double = 0

    ''' <summary>
    ''' While True, Rdb_CheckedChanged and the NumericUpDown handlers return at once. It starts True
    ''' so events raised while the controls are built are ignored until DisegnaGrafici ends.
    ''' </summary>
    Dim fg_ini As Boolean = True
    ''' <summary>
    ''' Index of the Y axis that the MIN/MAX boxes and the four shift buttons act on; each handler
    ''' takes it from the checked radio button.
    ''' </summary>
    Dim rdbIndex As Integer
    ''' <summary>
    ''' Step for the shift buttons: 1 when RadioButton1 is checked, 10 otherwise.
    ''' </summary>
    Dim delta As Double = 1
    Dim fg_redraw As Boolean
    Dim fg_err As Boolean = False
    Private xmldataset As DataSet
    Private leggiPathTxT As String
    ''' <summary>
    ''' The non-blank trimmed lines of the variable list; line i is "column=title" for variable i,
    ''' and DisegnaGrafici reads the column name before "=".
    ''' </summary>
    Private leggiRowsPathTxT() As String
    Dim start As DateTime = DateTime.Now
    Dim endx As DateTime
    Dim totalTime1 As TimeSpan
    ''' <summary>
    ''' Counts paints of zg1.
    ''' </summary>
    Private ridisegna As Integer = 0

    Private pathExcel As String

    ''' <summary>
    ''' Snapshot of the check boxes, refreshed by Btn_Click.
    ''' </summary>
    Dim elencoGrafici() As Boolean
    Dim CounterStep As Double = 1
    ''' <summary>
    ''' Upper bound on the last line index CaricaDati reads.
    ''' </summary>
    Dim DIMBUFFER As Integer = 1000
    Dim txtRead() As String
    Dim Xcounter As Double
    Dim dimensioneBuffer As Integer
    Dim Time_Zone As String = ""
    Private nGraph As Integer

    ''' <summary>
    ''' Per-variable controls and state, each sized to nGraph in Load; max_var and min_var hold the
    ''' axis limits that Ridisegnagraph re-applies.
    ''' </summary>
    Public chk() As CheckBox = New CheckBox() {}
    Public btn() As Button = New Button() {}
    Public cmb() As ComboBox = New ComboBox() {}
    Public lbl() As System.Windows.Forms.Label = New System.Windows.Forms.Label() {}
    Public rdb() As RadioButton = New RadioButton() {}
    Public fg_var() As Boolean = New Boolean() {}
    Public max_var() As Double = New Double() {}
    Public min_var() As Double = New Double() {}

    ''' <summary>
    ''' colorGraph(0) is the background colour and colorGraph(1) the grid and axis colour; colorTab
    ''' is the saved curve list; colorName holds the curve colours in use.
    ''' </summary>
    Private colorGraph() As Color
    Private colorTab() As Color
    Private colorName() As Color
    ''' <summary>
    ''' Fallback curve colours, 31 of them, used cyclically when ColorList.txt has fewer entries
    ''' than there are variables.
    ''' </summary>
    Private ListColor() As Color = New Color() {Color.Red, Color.Blue, Color.Green, Color.Brown, Color.Chocolate, Color.YellowGreen, Color.Olive, Color.DarkKhaki, Color.Sienna, Color.PaleGoldenrod, Color.Peru, Color.Tan, Color.Khaki, Color.DarkGoldenrod, Color.Maroon, Color.OliveDrab, Color.Gold, Color.DeepSkyBlue, Color.Fuchsia, Color.HotPink, Color.MistyRose, Color.Turquoise, Color.Tomato, Color.BurlyWood, Color.LimeGreen, Color.Gray, Color.Magenta, Color.Ivory, Color.MediumPurple, Color.SandyBrown, Color.SteelBlue}

    Public Sub New()
        InitializeComponent()
        ' The form has no Handles clause for Load, so it is wired here.
        AddHandler Load, AddressOf FormDisegnaGrafico_Load
    End Sub

    ''' <summary>A colour file of DirectoryIni: comma-separated ARGB integers, as SaveColorTable and
    ''' SaveColorGraph write them.</summary>
    Private Function LeggiColori(ByVal nomeFile As String) As Color()
        ' Trim drops a trailing newline, so "-65536,-16776961" yields two entries; an empty or
        ' non-numeric entry makes Convert.ToInt32 throw.
        Dim campi() As String = File.ReadAllText(DirectoryIni & nomeFile, System.Text.Encoding.ASCII).Trim.Split(New Char() {CChar(",")})
        Dim colori(campi.Length - 1) As Color
        For i As Integer = 0 To campi.Length - 1
            ' Each integer is a full ARGB value; -65536 is 0xFFFF0000, opaque red.
            colori(i) = Color.FromArgb(Convert.ToInt32(campi(i).Trim))
        Next
        Return colori
    End Function

    ''' <summary>
    ''' Reads the colours and the variable list that CreaGrafico wrote beside pathXML, builds one row
    ''' of controls per variable in Panel1, then draws the graph.
    ''' </summary>
    Private Sub FormDisegnaGrafico_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer

        ' ColorList.txt holds the curve colours, ColorGraph.txt the background and grid colours.
        colorTab = LeggiColori("ColorList.txt")
        ' Both files must exist and hold at least one colour each; colorGraph needs two entries
        ' for the grid colour button.
        colorGraph = LeggiColori("ColorGraph.txt")

        ' One line "column=title" per variable, in the order of the record columns.
        Dim fi As FileInfo = New FileInfo(pathXML)
        ' The variable list shares the XML file's name with a .txt extension.
        leggiPathTxT = pathXML.Replace(fi.Extension, ".txt")
        Dim righe As New List(Of String)
        For Each riga As String In File.ReadAllText(leggiPathTxT, System.Text.Encoding.UTF8).Split(New Char() {CChar(vbLf)})
            If riga.Trim <> "" Then righe.Add(riga.Trim)
        Next
        leggiRowsPathTxT = righe.ToArray
        ' nGraph sets the size of every per-variable array below, and DisegnaGrafici indexes them
        ' by record column, so the list needs at least as many lines as the record has variable
        ' columns.
        nGraph = leggiRowsPathTxT.Length

        ReDim colorName(nGraph - 1)
        ReDim chk(nGraph - 1)
        ReDim btn(nGraph - 1)
        ReDim cmb(nGraph - 1)
        ReDim lbl(nGraph - 1)
        ReDim rdb(nGraph - 1)
        ReDim max_var(nGraph - 1)
        ReDim min_var(nGraph - 1)
        ReDim fg_var(nGraph - 1)
        ReDim elencoGrafici(nGraph - 1)

        ' Column captions: variable (check box and colour button), axis to scale, error rows.
        Label4.Text = StringaTesto(1552)
        ' StringaTesto supplies the caption texts by number.
        Label2.Text = StringaTesto(1553)
        Label1.Text = StringaTesto(902)

        For i = 0 To nGraph - 1
            ' Rows sit 24 pixels apart below the captions: variable 0 at y 24, variable 3 at y 96.
            Dim y As Integer = 24 + (i * 24)
            If i < colorTab.Length Then
                colorName(i) = colorTab(i)
            Else
                ' Saved colours come first; beyond them the fallback list repeats, so with five
                ' saved colours variable 7 gets ListColor(7), DarkKhaki, and variable 33 gets
                ' ListColor(2), Green.
                colorName(i) = ListColor(i Mod ListColor.Length)
            End If

            chk(i) = New CheckBox
            chk(i).SetBounds(9, y, 175, 20)
            chk(i).Text = strNameG(i).Trim & " " & strVarG(i).Trim & " [" & strUnitG(i).Trim & "]"
            ' Checked is set before the handler is attached below, so the initial state does not
            ' trigger Ridisegnagraph.
            chk(i).Checked = fg_graph(i)
            elencoGrafici(i) = fg_graph(i)
            fg_var(i) = fg_graph(i)

            btn(i) = New Button
            btn(i).SetBounds(186, y, 24, 20)
            ' Btn_Click recovers the variable index from this name: "btn3" gives 3.
            btn(i).Name = "btn" & i.ToString
            btn(i).BackColor = colorName(i)

            rdb(i) = New RadioButton
            rdb(i).SetBounds(255, y, 20, 20)
            ' Rdb_CheckedChanged reads the axis index from the name; DisegnaGrafici writes it
            ' again with the same value.
            rdb(i).Name = i.ToString

            cmb(i) = New ComboBox
            cmb(i).SetBounds(299, y, 180, 21)
            cmb(i).DropDownStyle = ComboBoxStyle.DropDownList
            ' Stays disabled until DisegnaGrafici finds error rows for the variable.
            cmb(i).Enabled = False

            lbl(i) = New System.Windows.Forms.Label
            lbl(i).SetBounds(485, y + 3, 35, 15)
            ' Number of error rows; it stays "0" when DisegnaGrafici finds none.
            lbl(i).Text = "0"

            Panel1.Controls.Add(chk(i))
            Panel1.Controls.Add(btn(i))
            Panel1.Controls.Add(rdb(i))
            Panel1.Controls.Add(cmb(i))
            Panel1.Controls.Add(lbl(i))

            AddHandler chk(i).CheckedChanged, AddressOf Chk_CheckedChanged
            AddHandler btn(i).Click, AddressOf Btn_Click
            AddHandler cmb(i).SelectedIndexChanged, AddressOf Cmb_SelectedIndexChanged
            AddHandler rdb(i).CheckedChanged, AddressOf Rdb_CheckedChanged
        Next

        Me.Text = "HD52.3D-S - " & New FileInfo(pathGRAPH).Name
        ' The record times are the PC's local time.
        Dim fuso As TimeSpan = TimeZone.CurrentTimeZone.GetUtcOffset(DateTime.Now)
        ' A custom TimeSpan format prints no sign, so the sign is added by hand and Duration makes
        ' a negative offset positive: -05:00 becomes "UTC-05:00", +01:00 becomes "UTC+01:00".
        If fuso < TimeSpan.Zero Then
            Time_Zone = "UTC-" & fuso.Duration.ToString("hh\:mm")
        Else
            Time_Zone = "UTC+" & fuso.ToString("hh\:mm")
        End If

        ' The designer leaves 0..100; DisegnaGrafici and the scale buttons put the axis limits in
        ' these controls, so they need room for any measure.
        NumericUpDownMIN.Minimum = -1000000
        ' NumericUpDown.Value throws on values outside Minimum..Maximum, so limits beyond
        ' ±1,000,000 would still fail.
        NumericUpDownMIN.Maximum = 1000000
        NumericUpDownMAX.Minimum = -1000000
        NumericUpDownMAX.Maximum = 1000000

        ' Needs the control arrays built above, since it fills the combos and labels and names the
        ' radio buttons.
        DisegnaGrafici()
    End Sub

    Private Sub Rdb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Skips events raised while code sets controls, including the auto-unchecking during
        ' DisegnaGrafici.
        If fg_ini Then Exit Sub

        Try
            Dim rd As RadioButton
            For Each rd In rdb
                If CType(sender, RadioButton).Equals(rd) Then
                    ' The name holds the axis index, not the text of the row.
                    rdbIndex = Convert.ToInt16(rd.Name)
                    Exit For
                End If
            Next
            ' Raising fg_ini keeps the NumericUpDown handlers from writing these values back onto
            ' the axis.
            fg_ini = True
            NumericUpDownMIN.Value = Convert.ToDecimal(zg1.GraphPane.YAxisList(rdbIndex).Scale.Min)
            NumericUpDownMAX.Value = Convert.ToDecimal(zg1.GraphPane.YAxisList(rdbIndex).Scale.Max)
            fg_ini = False
        Catch ex As Exception
            ' Any failure, such as an axis limit outside the boxes' range, only leaves the boxes
            ' unchanged and handlers re-enabled.
            fg_ini = False
        End Try
    End Sub
    '********************************************************
    'Cambio selezione itema!!!
    '********************************************************
    Private Sub Cmb_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cb As ComboBox
        For Each cb In cmb
            If CType(sender, ComboBox).Equals(cb) Then
                ' Items look like "[3]  0012 @ date": the part before "@" is "[3]  0012",
                ' splitting it on "]" gives the record counter "0012", that is 12, and the grid
                ' row selected is 11.
                Dim txt() As String = cb.Text.Split(New Char() {CChar("@")})

                Dim nriga() As String = txt(0).Trim.Split(New Char() {CChar("]")})
                nriga(1) = nriga(1).Trim
                Dim nr As Integer
                nr = Convert.ToInt32(nriga(1))
                ' A counter of 0 selects row 0 instead of going to -1.
                If nr > 0 Then
                    nr -= 1
                End If

                ' Rows are addressed by index, which matches the record order only because sorting
                ' is disabled in DisegnaGrafici.
                dataGridView1.CurrentCell = dataGridView1.Rows(nr).Cells(0)
            End If
        Next
    End Sub

    Private Sub Chk_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Ridisegnagraph()
    End Sub

    Private Sub Btn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim bt As Button
        Dim idx As Integer
        For Each bt In btn
            If CType(sender, Button).Equals(bt) Then
                idx = Convert.ToInt16(bt.Name.Replace("btn", ""))
                colorDialog1.Color = colorName(idx)
                ' The result is not checked; a cancelled dialog keeps the colour it was opened
                ' with, so the curve keeps its colour.
                colorDialog1.ShowDialog()
                bt.BackColor = colorDialog1.Color
                colorName(idx) = colorDialog1.Color
                ' Curve idx and Y axis idx belong to variable idx, so the axis title takes the
                ' curve colour.
                zg1.GraphPane.CurveList(idx).Color = colorName(idx)
                zg1.GraphPane.YAxisList(idx).Title.FontSpec.FontColor = colorName(idx)
                Exit For
            End If
        Next
        ' Curve colours are saved on each change, whereas the graph colours are saved only when
        ' the form closes.
        SaveColorTable()
        For s As Integer = 0 To nGraph - 1
            elencoGrafici(s) = chk(s).Checked
        Next
        fg_lampeggio = True
        ' Both flags are cleared again at the end of Ridisegnagraph.
        colorButton = True
        Ridisegnagraph()
    End Sub

    Private Sub SaveColorTable()
        Dim strColori As String = String.Empty
        ' When this record has more variables than colours saved, all current colours replace the
        ' list.
        If colorName.Length > colorTab.Length Then
            For i As Integer = 0 To colorName.Length - 1
                Dim argb As Integer = colorName(i).ToArgb
                strColori = strColori & argb.ToString & ","
            Next
            strColori = strColori.Remove(strColori.Length - 1)
            ' Writes "a,b,c" without a trailing comma, in the format LeggiColori reads; at least
            ' one colour is needed or Remove(-1) throws.
            File.WriteAllText(DirectoryIni & "ColorList.txt", strColori, System.Text.Encoding.ASCII)
        Else
            Dim i As Integer
            Dim argb As Integer
            For i = 0 To colorName.Length - 1
                argb = colorName(i).ToArgb
                strColori = strColori & argb.ToString & ","
            Next
            ' Otherwise saved colours past this record's variables are kept: with 10 saved and 4
            ' variables, the 4 current colours are followed by saved entries 4 to 9, so a later
            ' record with more channels still finds them.
            For k As Integer = colorName.Length To colorTab.Length - 1
                Dim argbTab As Integer = colorTab(k).ToArgb
                strColori = strColori & argbTab.ToString & ","
            Next
            strColori = strColori.Remove(strColori.Length - 1)
            File.WriteAllText(DirectoryIni & "ColorList.txt", strColori, System.Text.Encoding.ASCII)
        End If
    End Sub

    Private Sub SaveColorGraph()
        Dim strColori As String = String.Empty
        For i As Integer = 0 To colorGraph.Length - 1
            Dim argb As Integer = colorGraph(i).ToArgb
            strColori = strColori & argb.ToString & ","
        Next
        strColori = strColori.Remove(strColori.Length - 1)
        ' Same format as ColorList.txt; called from FormClosing only.
        File.WriteAllText(DirectoryIni & "ColorGraph.txt", strColori, System.Text.Encoding.ASCII)
    End Sub

    Private Sub Ridisegnagraph()
        Dim primo As Integer
        Dim i As Integer
        ' Relies on axis i belonging to check box i, as DisegnaGrafici builds them.
        For i = 0 To zg1.GraphPane.YAxisList.Count - 1
            If Not chk(i).Checked Then
                zg1.GraphPane.YAxisList(i).IsVisible = False
                zg1.GraphPane.CurveList(i).IsVisible = False
                rdb(i).Enabled = False
            Else
                ' Shown axes go back to their stored limits, so a shift made with the scale
                ' buttons and not saved to max_var/min_var is lost here.
                zg1.GraphPane.YAxisList(i).Scale.Max = max_var(i)
                zg1.GraphPane.YAxisList(i).Scale.Min = min_var(i)
                zg1.GraphPane.YAxisList(i).IsVisible = True
                zg1.GraphPane.CurveList(i).IsVisible = True
                rdb(i).Enabled = True
            End If
        Next

        primo = 0
        ' Finds the first shown variable; with none checked, variable 0 is used.
        For g As Integer = 0 To chk.Length - 1
            If chk(g).Checked Then
                primo = g
                Exit For
            End If
        Next
        ' Clearing then setting forces CheckedChanged even if the button was already checked, so
        ' Rdb_CheckedChanged loads that axis's limits into the MIN/MAX boxes.
        rdb(primo).Checked = False
        rdb(primo).Checked = True
        zg1.GraphPane.AxisChange()
        zg1.Refresh()
        fg_lampeggio = False
        colorButton = False
    End Sub

    Private Sub CaricaDati()
        Dim contatore As Integer = 0
        list0.Clear()
        zg1.Invalidate()
        Dim testo As String = File.ReadAllText(DirectoryIni & "temp4.txt", System.Text.Encoding.UTF8).Trim
        ' CChar takes the first character of Environment.NewLine, a carriage return, so each line
        ' after the first keeps a leading line feed.
        txtRead = testo.Split(New Char() {CChar(Environment.NewLine)})
        Dim ultimaRiga() As String = txtRead(txtRead.Length - 1).Trim.Split(New Char() {CChar(",")})
        dimensioneBuffer = DIMBUFFER
        If txtRead.Length - 1 < DIMBUFFER Then dimensioneBuffer = txtRead.Length - 1

        Dim gpan As GraphPane = zg1.GraphPane
        gpan.YAxis.Title.Text = " "
        gpan.YAxis.Title.IsVisible = False

        Dim primaRiga() As String
        Dim campi() As String
        Dim valore As Double
        Dim p As Integer
        Dim str1 As String = String.Empty
        Dim str2 As String = String.Empty

        primaRiga = txtRead(2).Split(New Char() {CChar(",")})
        Xcounter = 0
        For p = 2 To dimensioneBuffer
            campi = txtRead(p).Split(New Char() {CChar(",")})
            campi(2) = campi(2).Replace(".", SeparatoreDecimale)
            Xcounter += 1
            valore = Convert.ToDouble(campi(2))
            ' X is a running count starting at 1, not a time.
            list0.Add(Xcounter, valore)
        Next
        gpan.CurveList.Clear()
    End Sub

    Public Sub DisegnaGrafici()
        ' Raised for the whole rebuild so control events do not act on a half-built pane; lowered
        ' only after the Try block.
        fg_ini = True
        Dim index As Integer
        Dim tbl As DataTable

        Dim pathText As String
        Dim newDate As DateTime
        Dim txt1 As String

        Dim numLines() As String

        Dim dayx As String

        Dim cell As String
        Dim currentRows() As String
        Dim gpan As ZedGraph.GraphPane

        dataGridView1.Rows.Clear()

        Try
            Me.Cursor = Cursors.WaitCursor
            ' Layout is suspended and the chart hidden while curves and axes are rebuilt; both are
            ' restored after the Try block even after an error.
            Me.SuspendLayout()
            zg1.Visible = False
            zg1.GraphPane.CurveList.Clear()

            Dim dsRecord As DataSet = New DataSet
            ' The record values used for the curves; ReadSchema keeps the column types stored in
            ' the XML.
            dsRecord.ReadXml(pathXML, XmlReadMode.ReadSchema)
            Dim fi As System.IO.FileInfo = New System.IO.FileInfo(pathXML)
            pathText = pathXML.Replace(fi.Extension, ".txt")
            ' The "_v.xml" file beside the record feeds the visible grid and its ERR text.
            pathTabellaXML = pathXML.Replace(fi.Extension, "_v.xml")

            ' Runs before the .txt and _v.xml files are read below.
            CreaGrafico(pathGRAPH, fi.Name)

            txt1 = File.ReadAllText(pathText, System.Text.Encoding.UTF8)
            txt1 = txt1.Replace(Environment.NewLine, vbCr)
            numLines = txt1.Split(CChar(vbCr))
            ''-------------------------------------------------------------

            ' Reset drops the columns of the file opened before too, which may have other channels.
            dsTabella.Reset()
            ' Loads the table shown in dataGridView1 into dsTabella.
            dsTabella.ReadXml(pathTabellaXML, XmlReadMode.ReadSchema)

            dataGridView1.ReadOnly = True
            dataGridView1.DataSource = dsTabella
            dataGridView1.DataMember = "Record"
            dataGridView1.Visible = True

            ' These column names must exist in the _v.xml table or an exception ends the build.
            dataGridView1.Columns("errcode").Visible = False
            dataGridView1.Columns("counter").HeaderText = "N"
            dataGridView1.Columns("counter").Width = 50
            dataGridView1.Columns("date").Width = 130
            dataGridView1.Columns("date").HeaderText = "Date-Hour" & Environment.NewLine & "Time Zone: " & Time_Zone

            dataGridView1.Refresh()
            For Each c As DataGridViewColumn In dataGridView1.Columns
                ' Sorting stays off because the loops below and Cmb_SelectedIndexChanged address
                ' grid row j as record row j.
                c.SortMode = DataGridViewColumnSortMode.NotSortable
            Next


            ' Hidden grid bound to the record table.
            dataGridView2.ReadOnly = True
            dataGridView2.DataSource = dsRecord
            dataGridView2.DataMember = "Record"
            dataGridView2.Visible = False
            dataGridView2.Columns("marker").Visible = False
            dataGridView2.Columns("counter").HeaderText = "N"
            dataGridView2.Columns("counter").Width = 50
            dataGridView2.Columns("data").Width = 130
            dataGridView2.Refresh()

            ''------------------------------------------------------------------

            tbl = dsRecord.Tables("Record")

            Dim txt As String = File.ReadAllText(pathText, System.Text.Encoding.UTF8)

            currentRows = txt.Split(CChar(vbLf))
            Dim j As Integer
            For j = 0 To currentRows.Length - 1
                currentRows(j) = currentRows(j).Trim
            Next
            '-------------------------------------------------------

            gpan = zg1.GraphPane
            ' Removes the "E" markers of an earlier build.
            gpan.GraphObjList.Clear()

            gpan.Title.Text = Me.Text
            gpan.Title.IsVisible = False

            ' X axis labels
            gpan.XAxis.Title.Text = ""
            gpan.XAxis.Title.IsVisible = False


            ' Keeps font sizes fixed when the chart resizes.
            gpan.IsFontsScaled = False

            gpan.XAxis.MajorGrid.IsVisible = True
            gpan.XAxis.MinorGrid.IsVisible = False
            gpan.XAxis.MajorGrid.Color = Color.Black

            gpan.XAxis.Scale.MagAuto = False
            gpan.XAxis.Scale.MinAuto = True
            gpan.XAxis.Scale.MaxAuto = True
            gpan.XAxis.Scale.MagAuto = True
            gpan.XAxis.IsVisible = True


            gpan.YAxis.MinorTic.IsInside = False
            gpan.YAxis.Title.Text = ""
            gpan.YAxis.Title.IsVisible = True
            gpan.YAxis.MajorGrid.IsVisible = False
            gpan.YAxis.MinorGrid.IsVisible = False
            gpan.YAxis.MajorTic.IsOpposite = False
            gpan.YAxis.MinorTic.IsOpposite = False
            gpan.YAxis.Scale.MinAuto = True
            gpan.YAxis.Scale.MaxAuto = True
            gpan.YAxis.IsVisible = True
            gpan.YAxis.Scale.MagAuto = True

            ' Needs at least one entry in ColorGraph.txt.
            gpan.Fill.Color = colorGraph(0)
            gpan.Chart.Fill = New Fill(colorGraph(0), colorGraph(0), 45R)

            ''-------------------------------------------------------

            index = dsRecord.Tables("Record").Columns.Count - 3
            ' The first three record columns are not plotted; variable i is column i+3 in both
            ' tables, and every per-variable array must have at least this many entries.
            ReDim myCurve(index - 1)

            If zg1.GraphPane.YAxisList.Count > 0 Then
                ' Axes are appended one per variable below, so axis i, curve i and radio button i
                ' line up.
                zg1.GraphPane.YAxisList.Clear()
            End If
            Dim yscaleindex As Integer = 0
            Dim z As Integer
            For i As Integer = 0 To index - 1
                ' Column headers span two lines; Load_Excel_Details turns the line breaks into
                ' spaces.
                dataGridView1.Columns(i + 3).HeaderText = strNameG(i).Trim & vbCrLf & strVarG(i).Trim & " [" & strUnitG(i).Trim & "]"
                dataGridView1.Columns(i + 3).Width = 100

                ' One table per variable: X as an OLE Automation date, Y the value, and a tag text
                ' that ZedGraph shows for a point when IsShowPointValues is on.
                Dim table As New System.Data.DataTable("Record")
                table.Columns.Add("xValue", Type.GetType("System.Double"))
                table.Columns.Add("yValue", Type.GetType("System.Double"))
                table.Columns.Add("tag", Type.GetType("System.String"))

                ' Points of the graph
                For j = 0 To tbl.Rows.Count - 1
                    'Counter aggiustamento
                    cell = tbl.Rows.Count.ToString
                    ' Pads counters to the digit count of the row count: with 250 rows the format
                    ' is "{0:000}", so 7 becomes "007". Later passes give the same text, since
                    ' CInt reads "007" as 7.
                    Dim chars() As Char = cell.ToCharArray
                    Dim fminimo As String = ""

                    For k As Integer = 0 To chars.Length - 1
                        fminimo += "0"
                    Next
                    dataGridView1("counter", j).Value = String.Format("{0:" & fminimo & "}", CInt(dataGridView1("counter", j).Value))


                    ' Point tag "[counter] date", newline, "name [unit] : value", taken from grid
                    ' columns 0 and 2 and record column i+3.
                    txt1 = "[" & dataGridView1(0, j).Value.ToString & "] " & dataGridView1(2, j).Value.ToString & vbCrLf & strVarG(i).Trim & " [" & strUnitG(i).Trim & "] : " & tbl.Rows(j)(i + 3).ToString

                    dayx = dataGridView1(2, j).Value.ToString.Trim

                    ' Fixed positions: "24/03/15 10:20:30" gives 2024-03-15 10:20:30; the
                    ' two-digit year is read as 20yy, and any separator characters are allowed.
                    Dim anno As Integer = Convert.ToInt32(dayx.Substring(0, 2)) + 2000
                    Dim mese As Integer = Convert.ToInt32(dayx.Substring(3, 2))
                    Dim giorno As Integer = Convert.ToInt32(dayx.Substring(6, 2))
                    Dim ore As Integer = Convert.ToInt32(dayx.Substring(9, 2))
                    Dim minuti As Integer = Convert.ToInt32(dayx.Substring(12, 2))
                    Dim secondi As Integer = Convert.ToInt32(dayx.Substring(15, 2))

                    newDate = New DateTime(anno, mese, giorno, ore, minuti, secondi)
                    Dim dataX As Double
                    dataX = newDate.ToOADate

                    ' The X range runs from the first row's time to the last row's.
                    If j = 0 Then
                        minimo = dataX
                    End If

                    If j = tbl.Rows.Count - 1 Then
                        maximo = dataX
                    End If

                    table.Rows.Add(dataX, tbl.Rows(j)(i + 3), txt1)
                Next

                Xcounter = 0
                ' Create the DataSourcePointList and specify the table (DataTable) data source
                Dim elencoPunti As New DataSourcePointList()
                elencoPunti.DataSource = table

                ' Assign the field names for the X and Y values
                elencoPunti.XDataMember = "xValue"
                ' Binds the columns by name; no Z values are used.
                elencoPunti.YDataMember = "yValue"
                elencoPunti.TagDataMember = "tag"
                elencoPunti.ZDataMember = Nothing

                Dim splitStr() As String = leggiRowsPathTxT(i).Split(New Char() {CChar("=")})
                ' The grid column that holds variable i, for example "T1" from "T1=Temperature".
                Dim nameVar1 As String = splitStr(0).Trim
                'Cambio "Err" in "ERR"
                Dim cnt As Integer = 0
                ' Both tables must have the same number of rows, since grid rows are read by the
                ' point count. Upper-casing lets the checks below match "ERR" only.
                For j = 0 To elencoPunti.Count - 1
                    dataGridView1.Item(nameVar1, j).Value = dataGridView1.Item(nameVar1, j).Value.ToString.Replace("Err", "ERR")
                    dataGridView1.Item(nameVar1, j).Value = dataGridView1.Item(nameVar1, j).Value.ToString.Replace("err", "ERR")
                Next

                cmb(i).Enabled = False
                cmb(i).Items.Clear()
                For j = 0 To elencoPunti.Count - 1
                    If Not dataGridView1.Item(nameVar1, j).Value.ToString.Contains("ERR") Then
                        'Nessun errore
                        fg_err = True
                    Else
                        ' Each error row becomes an item "[n]  counter @ date", numbered from 1;
                        ' Cmb_SelectedIndexChanged parses this text back.
                        cnt += 1
                        cmb(i).Items.Add("[" & cnt.ToString & "]  " & dataGridView1.Item(0, j).Value.ToString & " @ " & dataGridView1.Item(2, j).Value.ToString)
                    End If
                Next

                If cmb(i).Items.Count = 0 Then
                    cmb(i).Enabled = False
                Else
                    cmb(i).Enabled = True
                    ' The first error row shows in the combo; fg_ini is still True during the
                    ' build.
                    cmb(i).Text = cmb(i).Items(0).ToString
                    lbl(i).Text = cnt.ToString
                End If


                ' Create a y axis for this variable.  Note that the familiar "YAxis" type is derived from 
                ' a more generic type called "Axis".  You can add additional Axis instances to the
                ' GraphPane.YAxisList or GraphPane.Y2AxisList collections.
                Dim asseY As YAxis = New YAxis()
                asseY.IsVisible = True

                ' The axis goes in before AddCurve so that YAxisIndex below finds it.
                zg1.GraphPane.YAxisList.Add(asseY)
                asseY.Title.Text = strVarG(i).Trim & " [" & strUnitG(i).Trim & "]"
                asseY.Title.FontSpec.FontColor = colorName(i)

                myCurve(i) = zg1.GraphPane.AddCurve("", elencoPunti, colorName(i), SymbolType.None)
                myCurve(i).Line.IsVisible = True
                ' yscaleindex equals i in this loop, so curve i is drawn against axis i.
                myCurve(i).YAxisIndex = yscaleindex

                If fg_error_view Then
                    For z = 0 To dataGridView1.RowCount - 1
                        If dataGridView1.Item(nameVar1, z).Value.ToString.Contains("ERR") Then
                            ' Point z of curve i is grid row z because both follow the record
                            ' order.
                            Dim pt1 As PointPair = zg1.GraphPane.CurveList(i).Points(z)

                            'Inserimento del carattere E per gli errori!
                            Dim txtObj As New TextObj("E", pt1.X, gpan.YAxisList(0).Scale.Min, CoordType.AxisXYScale, AlignH.Center, AlignV.Center)
                            ' The marker sits at the error row's X and at the Min that axis 0's
                            ' scale holds when the marker is made.
                            gpan.GraphObjList.Add(txtObj)
                        End If
                    Next
                End If

                ' Rdb_CheckedChanged reads this name back as the axis index.
                rdb(i).Name = yscaleindex.ToString

                yscaleindex += 1

            Next


            zg1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            zg1.IsShowPointValues = True

            zg1.AutoSize = True
            Dim numyaxis As Integer = gpan.YAxisList.Count - 1


            'Ridisegno grafico
            '************************************************
            For j = 0 To numyaxis
                ' Each axis gets its automatic range with a fresh Graphics, which is disposed on
                ' every pass.
                Dim gr As Graphics = Me.CreateGraphics()
                gpan.XAxis.Type = ZedGraph.AxisType.Date
                ' With "/" and ":" as separators, labels read "yy/MM/dd" over "HH:mm:ss".
                gpan.XAxis.Scale.Format = "yy" & SeparatoreData & "MM" & SeparatoreData & "dd" & vbCrLf & "HH" & SeparatoreOre & "mm" & SeparatoreOre & "ss"
                gpan.XAxis.Scale.Min = minimo
                gpan.XAxis.Scale.Max = maximo

                gpan.YAxisList(j).ResetAutoScale(gpan, gr)
                ' The automatic limits become the stored limits that Ridisegnagraph re-applies.
                max_var(j) = gpan.YAxisList(j).Scale.Max
                min_var(j) = gpan.YAxisList(j).Scale.Min
                gr.Dispose()
            Next
            '**************************************************************************

            For j = 0 To gpan.YAxisList.Count - 1
                ' fg_graph decides which variables start hidden.
                If Not fg_graph(j) Then
                    gpan.YAxisList(j).IsVisible = False
                    zg1.GraphPane.CurveList(j).IsVisible = False
                End If
            Next

            ' Written while fg_ini is True so the ValueChanged handlers do not run; a limit
            ' outside ±1,000,000 throws and is reported by the Catch below.
            NumericUpDownMIN.Value = Convert.ToDecimal(gpan.YAxisList(0).Scale.Min)
            NumericUpDownMAX.Value = Convert.ToDecimal(gpan.YAxisList(0).Scale.Max)

            zg1.IsShowPointValues = True
            zg1.GraphPane.AxisChange()
            zg1.Refresh()

            ' In alarm-table mode the chart stays hidden and only the grid is shown.
            If fg_tabella_allarmi Then
                zg1.Visible = False
            Else
                zg1.Visible = True
            End If
            dataGridView1.Visible = True

        Catch ex As Exception
            ' Shows the full exception text, then carries on with what was built.
            MessageBox.Show(ex.ToString)
        End Try
        Me.Cursor = Cursors.Default
        Me.ResumeLayout(False)

        fg_ini = False

        ' With fg_ini now False, these raise the check box and radio handlers if their state
        ' changes; the call after them redraws in any case.
        chk(0).Checked = True
        rdb(0).Checked = True

        'Ridisegna grafico
        Ridisegnagraph()

    End Sub

    Private Sub FormDisegnaGrafico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Refreshes whichever of the parent's trees has a selection.
        If MDIParent1.ExpTree1.SelectedItem IsNot Nothing Then MDIParent1.ExpTree1.Refresh()
        If MDIParent1.ExpTree2.SelectedItem IsNot Nothing Then MDIParent1.ExpTree2.Refresh()
        ' Graph colours are persisted only here.
        SaveColorGraph()
        Me.Dispose()

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

    End Sub

    Private Sub FormDisegnaGrafico_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' Alarm-table mode collapses the chart panels and disables toolbar buttons 2 to 5, and
        ' shows ToolStripLabel1.
        If fg_tabella_allarmi Then
            SplitContainer2.Panel1Collapsed = True
            splitContainer1.Panel2Collapsed = True

            ToolStripButton2.Enabled = False
            ToolStripButton5.Enabled = False
            ToolStripButton3.Enabled = False
            ToolStripButton4.Enabled = False
            ToolStripLabel1.Visible = True

        Else
            ' The Excel export path is taken from the current record.
            pathExcel = pathXML
            Me.ResumeLayout(True)
            Me.SuspendLayout()
            zg1.SuspendLayout()
            endx = DateTime.Now
            zg1.ResumeLayout()
            Me.ResumeLayout()


        End If

    End Sub


    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton1.Click
        ' Saves the chart as graph.jpg in DirectoryIni before the print setup.
        Dim immagine As Image = zg1.GraphPane.GetImage
        immagine.Save(DirectoryIni & "graph.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
        immagine.Dispose()

        ' The preview shows only when the print dialog was confirmed and the grid printer is
        ' ready.
        If SetupThePrinting() = True Then
            Dim myPrintPreviewDialog As New PrintPreviewDialog
            myPrintPreviewDialog.Document = MyPrintDocument
            myPrintPreviewDialog.ShowDialog()
        End If
    End Sub

    Private Sub MyPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles MyPrintDocument.PrintPage
        ' Print the Datagridview object.  
        Dim more As Boolean = MyDataGridViewPrinter.DrawDataGridView(e.Graphics)

        ' HasMorePages makes PrintDocument raise PrintPage again, so the grid continues on a new
        ' page until DrawDataGridView returns False.
        If (more = True) Then
            e.HasMorePages = True
        End If
    End Sub
    Private Function SetupThePrinting() As Boolean

        Dim MyPrintDialog1 As PrintDialog

        MyPrintDialog1 = New PrintDialog()
        MyPrintDialog1.AllowCurrentPage = False
        MyPrintDialog1.AllowPrintToFile = False
        MyPrintDialog1.AllowSelection = False
        MyPrintDialog1.AllowSomePages = False
        MyPrintDialog1.PrintToFile = False
        MyPrintDialog1.ShowHelp = False
        MyPrintDialog1.ShowNetwork = False

        ' A cancelled dialog returns False, leaving the printer and document as they were.
        If Not (MyPrintDialog1.ShowDialog() = DialogResult.OK) Then
            Return False
        End If

        MyPrintDocument.DocumentName = "Report"
        MyPrintDocument.PrinterSettings = MyPrintDialog1.PrinterSettings
        MyPrintDocument.DefaultPageSettings = MyPrintDialog1.PrinterSettings.DefaultPageSettings
        ' Margins are in hundredths of an inch, so 40 each side.
        MyPrintDocument.DefaultPageSettings.Margins = New Margins(40, 40, 40, 40)
        ' Define the default font and create an instance of the DGVPrinterclass  
        ' that will provide the printing functionality for the  
        ' DataGridView control and assign it to the MydataGridViewPrinter  
        ' declared at the top.  
        '-----------------------------------------------------------------------
        If MessageBox.Show(StringaTesto(1421), "HD52.3D-S", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The Yes/No answer changes only the third argument given to DataGridViewPrinter.
            MyDataGridViewPrinter = New DataGridViewPrinter(dataGridView1, MyPrintDocument, True, True, Me.Text, New Font("Tahoma", 10, FontStyle.Regular, GraphicsUnit.Point), Color.Black, True)
        Else
            MyDataGridViewPrinter = New DataGridViewPrinter(dataGridView1, MyPrintDocument, False, True, Me.Text, New Font("Tahoma", 10, FontStyle.Regular, GraphicsUnit.Point), Color.Black, True)
        End If

        Return True
    End Function
    Private Sub Load_Excel_Details()
        Dim filename1 As String
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim xlApp As Object

        Dim colIndex As Integer
        Dim rowIndex As Integer

        ' Excel is driven late-bound through COM, so every member below is resolved at run time.
        xlApp = CreateObject("Excel.Application")

        If xlApp Is Nothing Then
            MessageBox.Show(StringaTesto(1773), "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If



        Try

            With xlApp
                .SheetsInNewWorkbook = 1

                .Workbooks.Add()

                .Worksheets(1).Select()
                ' Row 1 holds IntestazioneExcel in bold.
                .Cells(1, 1).Value = IntestazioneExcel
                .Cells(1, 1).EntireRow.Font.Bold = True

                .Cells(2, 1).Value = " User Code "
                .Cells(2, 2).Value = " Serial Number "


                '**************************************************************
                Dim i1 As Integer
                ' Row 2 holds "User Code" and "Serial Number" in columns A and B, then the grid
                ' headers from column C.
                Dim titolo As String
                For i1 = 0 To dataGridView1.ColumnCount - 1
                    titolo = dataGridView1.Columns(i1).HeaderText
                    ' Headers carry a line break, so "Name" and "T [°C]" on two lines become "Name
                    ' T [°C]".
                    titolo = titolo.Replace(vbCr, " ")
                    titolo = titolo.Replace(vbLf, " ")
                    .Cells(2, i1 + 3).Value = titolo
                    .Cells(2, i1 + 3).EntireRow.Font.Bold = True

                Next
                '*************************************************************

                For rowIndex = 0 To dataGridView1.RowCount - 1
                    ' Grid row r goes to sheet row r+3 and grid column c to sheet column c+3,
                    ' every value written as text.
                    .Cells(rowIndex + 3, 1) = UserCode_setup
                    .Cells(rowIndex + 3, 2) = SerialNumber_setup
                    For colIndex = 0 To dataGridView1.ColumnCount - 1
                        .Cells(rowIndex + 3, colIndex + 3) = dataGridView1.Rows(rowIndex).Cells(colIndex).Value.ToString
                    Next
                Next

                Dim fileinfo1 As FileInfo
                Dim fileinfo2 As FileInfo

                fileinfo1 = New FileInfo(pathXML)
                filename1 = pathXML.Replace(fileinfo1.Extension, ".xls")

                fileinfo2 = New FileInfo(filename1)

                ' The workbook takes the record's name with an .xls extension and is saved in
                ' DirectoryDati.
                filenameExcel = DirectoryDati & fileinfo2.Name
                .ActiveCell.Worksheet.SaveAs(filenameExcel)
            End With

            If IsComObject(xlApp) Then ReleaseComObject(xlApp)
            xlApp = Nothing

            MessageBox.Show(StringaTesto(1297) & "'" & filenameExcel & "'", "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            MessageBox.Show(ex.ToString, "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' The EXCEL processes are ended after the export whether it succeeded or failed.
        Dim instanze() As Process = Process.GetProcessesByName("EXCEL")

        For Each ist As Process In instanze
            ist.Kill()
        Next
        Me.Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button3.Click
        ' The export itself runs on the window's thread through DoWork's Invoke.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub toolStripExit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Close()
    End Sub

    Private Sub zg1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles zg1.Paint

        ' Counts every paint of the chart.
        ridisegna += 1
    End Sub
    Private Sub zg1_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles zg1.Resize

    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Dim i As Integer

        ' The radio buttons' array position equals the axis index.
        For i = 0 To rdb.Length - 1
            If rdb(i).Checked Then
                rdbIndex = i
                Exit For
            End If
        Next
        Dim asseY As YAxis = zg1.GraphPane.YAxisList(rdbIndex)

        ' Lowers the top of the selected axis by 1 or 10: a Max of 50 with RadioButton1 unchecked
        ' becomes 40.
        delta = 10
        If RadioButton1.Checked Then
            delta = 1
        End If
        asseY.Scale.Max -= delta

        ' The box shows the new Max without its handler running; max_var is unchanged, so
        ' Ridisegnagraph restores the stored limit.
        fg_ini = True
        NumericUpDownMAX.Value = Convert.ToDecimal(asseY.Scale.Max)
        fg_ini = False

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()

    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Dim i As Integer = 0

        For i = 0 To rdb.Length - 1
            If rdb(i).Checked Then
                rdbIndex = i
                Exit For
            End If
        Next

        Dim asseY As YAxis = zg1.GraphPane.YAxisList(rdbIndex)

        delta = 10
        If RadioButton1.Checked Then delta = 1

        ' Raises the top of the selected axis by delta; like the other shift buttons it does not
        ' touch max_var.
        asseY.Scale.Max += delta
        fg_ini = True
        NumericUpDownMAX.Value = Convert.ToDecimal(asseY.Scale.Max)
        fg_ini = False

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()
    End Sub

    Private Sub Button8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button8.Click
        Dim i As Integer = 0

        For i = 0 To rdb.Length - 1
            If rdb(i).Checked Then
                rdbIndex = i
                Exit For
            End If
        Next
        Dim asseY As YAxis = zg1.GraphPane.YAxisList(rdbIndex)

        delta = 10
        If RadioButton1.Checked Then
            delta = 1
        End If
        ' Shifts the selected axis down by delta keeping its span: 0..50 becomes -10..40.
        asseY.Scale.Max -= delta
        asseY.Scale.Min -= delta

        fg_ini = True
        NumericUpDownMIN.Value = Convert.ToDecimal(asseY.Scale.Min)
        NumericUpDownMAX.Value = Convert.ToDecimal(asseY.Scale.Max)
        fg_ini = False

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click

        Dim i As Integer

        For i = 0 To rdb.Length - 1
            If rdb(i).Checked Then
                rdbIndex = i
                Exit For
            End If
        Next
        Dim asseY As YAxis = zg1.GraphPane.YAxisList(rdbIndex)

        delta = 10
        If RadioButton1.Checked Then delta = 1

        ' Shifts the selected axis up by delta keeping its span: 0..50 becomes 10..60.
        asseY.Scale.Max += delta
        asseY.Scale.Min += delta

        fg_ini = True
        NumericUpDownMIN.Value = Convert.ToDecimal(asseY.Scale.Min)
        NumericUpDownMAX.Value = Convert.ToDecimal(asseY.Scale.Max)
        fg_ini = False

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()

    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownMIN.ValueChanged


        If fg_ini Then Exit Sub
        ' Keeps Min below Max: setting Min to 30 while Max is 25 makes Max 31, and with fg_ini
        ' False that assignment runs the MAX handler, which applies Max 31 to the axis before Min
        ' is applied here.
        If NumericUpDownMIN.Value >= NumericUpDownMAX.Value Then
            NumericUpDownMAX.Value = NumericUpDownMIN.Value + 1
        End If
        Dim i As Integer
        For i = 0 To rdb.Length - 1
            If rdb(i).Checked Then
                rdbIndex = i
                Exit For
            End If
        Next

        zg1.GraphPane.YAxisList(rdbIndex).Scale.Min = Convert.ToDouble(NumericUpDownMIN.Value)
        ' Storing both limits makes the change survive Ridisegnagraph.
        max_var(rdbIndex) = zg1.GraphPane.YAxisList(rdbIndex).Scale.Max
        min_var(rdbIndex) = zg1.GraphPane.YAxisList(rdbIndex).Scale.Min

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()

    End Sub

    Private Sub NumericUpDown2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownMAX.ValueChanged

        If fg_ini Then Exit Sub
        ' Mirror of the MIN rule: setting Max to 5 while Min is 8 makes Min 4 through the MIN
        ' handler.
        If NumericUpDownMAX.Value <= NumericUpDownMIN.Value Then
            NumericUpDownMIN.Value = NumericUpDownMAX.Value - 1
        End If
        Dim i As Integer
        For i = 0 To rdb.Length - 1
            If rdb(i).Checked Then
                rdbIndex = i
                Exit For
            End If
        Next

        zg1.GraphPane.YAxisList(rdbIndex).Scale.Max = Convert.ToDouble(NumericUpDownMAX.Value)
        max_var(rdbIndex) = zg1.GraphPane.YAxisList(rdbIndex).Scale.Max
        min_var(rdbIndex) = zg1.GraphPane.YAxisList(rdbIndex).Scale.Min

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()

    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Brings the X axis back to the first-to-last record range with the date format used in
        ' DisegnaGrafici.
        zg1.GraphPane.XAxis.Scale.Format = "yy" & SeparatoreData & "MM" & SeparatoreData & "dd" & vbCrLf & "HH" & SeparatoreOre & "mm" & SeparatoreOre & "ss"
        zg1.GraphPane.XAxis.Scale.Min = minimo
        zg1.GraphPane.XAxis.Scale.Max = maximo
        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()
    End Sub
    Private Sub zg1_ContextMenuBuilder(ByVal sender As ZedGraphControl, ByVal ctxMenu As ContextMenuStrip, ByVal mousePt As Point, ByVal objState As ZedGraphControl.ContextMenuObjectState) Handles zg1.ContextMenuBuilder

        Dim item As ToolStripMenuItem

        For Each item In ctxMenu.Items
            Select Case item.Text
                Case "Un-Zoom"
                Case "Copy"
                Case "Save Image As..."
                Case "Page Setup..."
                Case "Print..."
                Case "Show Point Values"
                Case "Undo All Zoom/Pan"
                Case "Imposta Scala di Default"
            End Select

        Next


    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The export reads the grid and shows its messages, so it runs on the window's thread.
        Me.Invoke(Sub()
                      ' The button stays disabled for the length of the export.
                      Button3.Enabled = False
                      Load_Excel_Details()
                      Button3.Enabled = True
                  End Sub)

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        ' Toggles the first panel of splitContainer1 and swaps the icon and tooltip to match.
        If Not splitContainer1.Panel1Collapsed Then
            splitContainer1.Panel1Collapsed = True
            ToolStripButton2.Image = My.Resources.document_zoom_out
            ToolStripButton2.ToolTipText = StringaTesto(1430)
        Else
            splitContainer1.Panel1Collapsed = False
            ToolStripButton2.Image = My.Resources.document_zoom_in
            ToolStripButton2.ToolTipText = StringaTesto(1429)

        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        colorDialog1.Color = colorGraph(0)
        ' A cancelled dialog keeps the current colour, so nothing changes.
        colorDialog1.ShowDialog()
        zg1.GraphPane.Fill.Color = colorDialog1.Color
        zg1.GraphPane.Chart.Fill = New Fill(colorDialog1.Color, colorDialog1.Color, 45R)
        ' Stored for ColorGraph.txt, written when the form closes.
        colorGraph(0) = colorDialog1.Color


        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click


        colorDialog1.Color = colorGraph(1)
        colorDialog1.ShowDialog()

        ' The colour goes to the grids, tics, scale labels and border of the X axis, the pane's
        ' default Y axis and, in the loop, every per-variable axis.
        zg1.GraphPane.XAxis.MajorGrid.Color = colorDialog1.Color
        zg1.GraphPane.YAxis.MajorGrid.Color = colorDialog1.Color

        zg1.GraphPane.XAxis.MinorGrid.Color = colorDialog1.Color
        zg1.GraphPane.YAxis.MinorGrid.Color = colorDialog1.Color

        zg1.GraphPane.XAxis.MajorTic.Color = colorDialog1.Color
        zg1.GraphPane.YAxis.MajorTic.Color = colorDialog1.Color

        zg1.GraphPane.XAxis.MinorTic.Color = colorDialog1.Color
        zg1.GraphPane.YAxis.MinorTic.Color = colorDialog1.Color

        zg1.GraphPane.XAxis.Scale.FontSpec.FontColor = colorDialog1.Color
        zg1.GraphPane.YAxis.Scale.FontSpec.FontColor = colorDialog1.Color
        zg1.GraphPane.Chart.Border.Color = colorDialog1.Color

        Dim j As Integer
        For j = 0 To zg1.GraphPane.YAxisList.Count - 1
            zg1.GraphPane.YAxisList(j).Color = colorDialog1.Color
            zg1.GraphPane.YAxisList(j).MajorGrid.Color = colorDialog1.Color
            zg1.GraphPane.YAxisList(j).MinorGrid.Color = colorDialog1.Color

            zg1.GraphPane.YAxisList(j).MajorTic.Color = colorDialog1.Color
            zg1.GraphPane.YAxisList(j).MinorTic.Color = colorDialog1.Color

            zg1.GraphPane.YAxisList(j).Scale.FontSpec.FontColor = colorDialog1.Color
        Next

        colorGraph(1) = colorDialog1.Color


        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        Me.Close()

    End Sub

    Private Sub PiuToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PiuToolStripMenuItem.Click
        Dim j As Integer
        For j = 0 To zg1.GraphPane.YAxisList.Count - 1
            ' Every curve widens by 1, so the width can be reduced again.
            myCurve(j).Line.Width += 1
            MenoToolStripMenuItem.Enabled = True
        Next

        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()

    End Sub

    Private Sub MenoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MenoToolStripMenuItem.Click
        Dim j As Integer
        For j = 0 To zg1.GraphPane.YAxisList.Count - 1
            ' Curves at width 1 stay there; the item is disabled once a curve reaches 1, so from
            ' widths 3 it takes two clicks.
            If myCurve(j).Line.Width > 1 Then
                MenoToolStripMenuItem.Enabled = True
                myCurve(j).Line.Width -= 1
                If myCurve(j).Line.Width = 1 Then
                    MenoToolStripMenuItem.Enabled = False
                End If
            Else
                MenoToolStripMenuItem.Enabled = False
            End If

        Next
        zg1.Invalidate()
        zg1.GraphPane.AxisChange()
        zg1.Update()
        zg1.Refresh()
    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        ' Opens the saved workbook with the program associated with .xls.
        Process.Start(filenameExcel)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        FormWindRose.Show()
    End Sub

End Class
