Imports System.IO
Imports System.Globalization
Imports System.Text

''' <summary>
''' Turns a .d32 monitor file into the files that FormDisegnaGrafico reads. They go in DirectoryIni's
''' graph folder and are named after the .d32 file.
''' </summary>
Module GestioneFilesExel

    ''' <summary>
    ''' Reads the .d32 file at path, as FormStartStopMonitor writes it, and writes, for name
    ''' without its extension:
    ''' - &lt;base&gt;.xml: table "Record" with marker, counter, data and one Double column per
    '''   variable (var1..varN). An error value is stored as PointPair.Missing, which ZedGraph
    '''   leaves out of the curve and of the scale.
    ''' - &lt;base&gt;_v.xml: table "Record" with counter, errcode, date and one text column per
    '''   variable, as shown in the grid. An error value keeps the file's text, which contains "ERR".
    ''' - &lt;base&gt;.txt: one line "varK=&lt;column title&gt;" per variable.
    ''' Returns False, after a message, when the file cannot be read as a .d32.
    ''' </summary>
    Public Function CreaGrafico(ByVal path As String, ByVal name As String) As Boolean
        Try
            Dim testo As String = File.ReadAllText(path, Encoding.UTF8)
            ' The header is written with CRLF and the data lines with the system line end, so the
            ' lines are split on LF and trimmed.
            Dim righe() As String = testo.Split(New Char() {CChar(vbLf)})

            ' Line 1: "[scarta],model,serial,firmware+user code,48,MONITOR,1,n,u," then 5 fields
            ' per variable ("", name, "", "", unit). Line 2: "Err Code,Date," then the column titles.
            Dim intest() As String = righe(0).Trim.Split(New Char() {CChar(",")})
            Dim titoli() As String = righe(1).Trim.Split(New Char() {CChar(",")})

            ' An empty title is the gap the recorder leaves when measure 0 is absent. The data lines
            ' have the same gap, so each variable keeps the position of its title.
            Dim colonne As New List(Of Integer)
            For k As Integer = 2 To titoli.Length - 1
                If titoli(k).Trim <> "" Then colonne.Add(k)
            Next
            Dim nVar As Integer = colonne.Count
            If nVar = 0 Then Throw New FormatException()

            ReDim strNameG(nVar - 1)
            ReDim strVarG(nVar - 1)
            ReDim strUnitG(nVar - 1)
            ReDim fg_graph(nVar - 1)

            Dim elenco As New StringBuilder
            Dim dsGrafico As New DataSet("Grafico")
            Dim tGrafico As DataTable = dsGrafico.Tables.Add("Record")
            tGrafico.Columns.Add("marker", GetType(Integer))
            tGrafico.Columns.Add("counter", GetType(Integer))
            tGrafico.Columns.Add("data", GetType(String))

            Dim dsValori As New DataSet("Tabella")
            Dim tValori As DataTable = dsValori.Tables.Add("Record")
            tValori.Columns.Add("counter", GetType(String))
            tValori.Columns.Add("errcode", GetType(String))
            tValori.Columns.Add("date", GetType(String))

            For v As Integer = 0 To nVar - 1
                ' The name field is "AVG <label>", "MIN <label>" or "MAX <label>": the first word
                ' becomes strNameG and the label strVarG.
                Dim nome As String = intest(10 + (5 * v)).Trim
                Dim spazio As Integer = nome.IndexOf(" ")
                If spazio > 0 Then
                    strNameG(v) = nome.Substring(0, spazio)
                    strVarG(v) = nome.Substring(spazio + 1).Trim
                Else
                    strNameG(v) = ""
                    strVarG(v) = nome
                End If
                strUnitG(v) = intest(13 + (5 * v)).Trim
                ' The averages start visible, the minimums and maximums hidden.
                fg_graph(v) = Not (strNameG(v) = "MIN" Or strNameG(v) = "MAX")

                tGrafico.Columns.Add("var" & (v + 1).ToString, GetType(Double))
                tValori.Columns.Add("var" & (v + 1).ToString, GetType(String))
                If v > 0 Then elenco.Append(vbCrLf)
                elenco.Append("var" & (v + 1).ToString & "=" & titoli(colonne(v)).Trim)
            Next

            ' Data lines: "00,yy/MM/dd HH:mm:ss,values...". The counter starts at 1 and follows the
            ' row order, as Cmb_SelectedIndexChanged expects.
            Dim contatore As Integer = 0
            For r As Integer = 2 To righe.Length - 1
                Dim riga As String = righe(r).Trim
                If riga = "" Then Continue For
                Dim campi() As String = riga.Split(New Char() {CChar(",")})
                Dim dataOra As String = campi(1).Trim
                Dim dataLetta As DateTime
                If Not DateTime.TryParseExact(dataOra, "yy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, dataLetta) Then
                    Throw New FormatException()
                End If

                contatore += 1
                Dim rigaG As DataRow = tGrafico.NewRow
                Dim rigaV As DataRow = tValori.NewRow
                Dim marker As Integer = 0
                rigaG("counter") = contatore
                rigaG("data") = dataOra
                rigaV("counter") = contatore.ToString
                rigaV("errcode") = campi(0).Trim
                rigaV("date") = dataOra

                For v As Integer = 0 To nVar - 1
                    Dim valore As String = ""
                    If colonne(v) < campi.Length Then valore = campi(colonne(v)).Trim
                    Dim numero As Double
                    If Double.TryParse(valore, NumberStyles.Float, CultureInfo.InvariantCulture, numero) Then
                        rigaG(v + 3) = numero
                        rigaV(v + 3) = valore
                    Else
                        ' DataSourcePointList converts every Y with Convert.ToDouble, so DBNull
                        ' cannot be used here.
                        rigaG(v + 3) = ZedGraph.PointPair.Missing
                        ' DisegnaGrafici finds the error rows by "ERR" in the grid text.
                        If Not valore.ToUpper.Contains("ERR") Then valore = ("ERR " & valore).Trim
                        rigaV(v + 3) = valore
                        marker = 1
                    End If
                Next
                rigaG("marker") = marker
                tGrafico.Rows.Add(rigaG)
                tValori.Rows.Add(rigaV)
            Next
            If contatore = 0 Then Throw New FormatException()

            ' Field 3 is the 10-character firmware code followed by the user code, as
            ' LetturaParametriFile reads it.
            SerialNumber_setup = intest(2).Trim
            UserCode_setup = ""
            If intest(3).Length > 10 Then UserCode_setup = intest(3).Substring(10)
            IntestazioneExcel = intest(1).Trim & "  S/N " & SerialNumber_setup & "  FW " & intest(3).Substring(0, 2) & "." & intest(3).Substring(2, 2) & "  " & System.IO.Path.GetFileName(path)

            Dim base As String = DirectoryIni & "graph\" & System.IO.Path.GetFileNameWithoutExtension(name)
            pathXML = base & ".xml"
            pathGRAPH = path
            dsGrafico.WriteXml(pathXML, XmlWriteMode.WriteSchema)
            dsValori.WriteXml(base & "_v.xml", XmlWriteMode.WriteSchema)
            File.WriteAllText(base & ".txt", elenco.ToString, Encoding.UTF8)

            Return True
        Catch ex As Exception
            MessageBox.Show(StringaTesto(1036), StringaTesto(902), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

End Module
