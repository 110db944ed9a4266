Imports System.Drawing.Printing

''' <summary>
''' Prints a DataGridView page by page from a PrintDocument's PrintPage event: the title, the
''' column headers and then as many rows as fit in the page margins. FormDisegnaGrafico calls
''' DrawDataGridView once per page and sets e.HasMorePages from its result.
''' </summary>
Public Class DataGridViewPrinter

    Private TheDataGridView As DataGridView
    Private ThePrintDocument As PrintDocument
    Private IsCenterOnPage As Boolean
    Private IsWithTitle As Boolean
    Private TheTitleText As String
    Private TheTitleFont As Font
    Private TheTitleColor As Color
    Private IsWithPaging As Boolean

    ' Index in RigheStampa of the next row to print, and the number of the page being drawn.
    Private CurrentRow As Integer
    Private PageNumber As Integer

    ' Filled when the first page is drawn.
    Private ColonneStampa As List(Of DataGridViewColumn)
    Private RigheStampa As List(Of DataGridViewRow)
    Private LarghezzaColonna() As Single

    Public Sub New(ByVal aDataGridView As DataGridView, ByVal aPrintDocument As PrintDocument, ByVal CenterOnPage As Boolean, ByVal WithTitle As Boolean, ByVal aTitleText As String, ByVal aTitleFont As Font, ByVal aTitleColor As Color, ByVal WithPaging As Boolean)
        TheDataGridView = aDataGridView
        ThePrintDocument = aPrintDocument
        IsCenterOnPage = CenterOnPage
        IsWithTitle = WithTitle
        TheTitleText = aTitleText
        TheTitleFont = aTitleFont
        TheTitleColor = aTitleColor
        IsWithPaging = WithPaging
        CurrentRow = 0
        PageNumber = 0
    End Sub

    ''' <summary>
    ''' Draws the next page. Returns True while rows remain for further pages. After the last page
    ''' the printer starts again from the first row, so the same document can be printed again
    ''' (for example from the print preview).
    ''' </summary>
    Public Function DrawDataGridView(ByVal g As Graphics) As Boolean
        Dim fontCelle As Font = TheDataGridView.DefaultCellStyle.Font
        If fontCelle Is Nothing Then fontCelle = TheDataGridView.Font
        Dim fontIntestazione As Font = TheDataGridView.ColumnHeadersDefaultCellStyle.Font
        If fontIntestazione Is Nothing Then fontIntestazione = TheDataGridView.Font

        If PageNumber = 0 Then
            Misura(g, fontCelle, fontIntestazione)
        End If
        PageNumber += 1

        ' Margin bounds of the page, in the units of the PrintPage graphics (1/100 inch).
        Dim pagina As PageSettings = ThePrintDocument.DefaultPageSettings
        Dim sinistra As Single = pagina.Margins.Left
        Dim alto As Single = pagina.Margins.Top
        Dim larghezza As Single = pagina.Bounds.Width - pagina.Margins.Left - pagina.Margins.Right
        Dim altezza As Single = pagina.Bounds.Height - pagina.Margins.Top - pagina.Margins.Bottom

        ' A table wider than the page is drawn smaller so that every column fits.
        Dim larghezzaTabella As Single = 0
        For Each w As Single In LarghezzaColonna
            larghezzaTabella += w
        Next
        Dim scala As Single = 1
        If larghezzaTabella > larghezza AndAlso larghezzaTabella > 0 Then
            scala = larghezza / larghezzaTabella
        End If

        Dim statoGrafica As Drawing2D.GraphicsState = g.Save()
        g.TranslateTransform(sinistra, alto)
        g.ScaleTransform(scala, scala)
        larghezza = larghezza / scala
        altezza = altezza / scala

        Dim x0 As Single = 0
        If IsCenterOnPage Then
            x0 = (larghezza - larghezzaTabella) / 2
        End If
        Dim y As Single = 0

        Dim formato As New StringFormat()
        formato.Trimming = StringTrimming.EllipsisCharacter
        formato.FormatFlags = StringFormatFlags.NoWrap
        formato.LineAlignment = StringAlignment.Center

        ' Title
        If IsWithTitle Then
            Dim formatoTitolo As New StringFormat()
            If IsCenterOnPage Then
                formatoTitolo.Alignment = StringAlignment.Center
            Else
                formatoTitolo.Alignment = StringAlignment.Near
            End If
            Dim altezzaTitolo As Single = g.MeasureString(TheTitleText, TheTitleFont, CInt(larghezza)).Height
            Using pennelloTitolo As New SolidBrush(TheTitleColor)
                g.DrawString(TheTitleText, TheTitleFont, pennelloTitolo, New RectangleF(0, y, larghezza, altezzaTitolo), formatoTitolo)
            End Using
            y += altezzaTitolo + 10
        End If

        ' Column headers
        Dim altezzaIntestazione As Single = fontIntestazione.GetHeight(g) + 8
        Dim x As Single = x0
        For i As Integer = 0 To ColonneStampa.Count - 1
            Dim cella As New RectangleF(x, y, LarghezzaColonna(i), altezzaIntestazione)
            g.FillRectangle(Brushes.LightGray, cella)
            g.DrawRectangle(Pens.Black, cella.X, cella.Y, cella.Width, cella.Height)
            g.DrawString(ColonneStampa(i).HeaderText, fontIntestazione, Brushes.Black, New RectangleF(x + 2, y, LarghezzaColonna(i) - 4, altezzaIntestazione), formato)
            x += LarghezzaColonna(i)
        Next
        y += altezzaIntestazione

        ' Rows, as many as fit above the bottom margin
        Dim altezzaRiga As Single = fontCelle.GetHeight(g) + 6
        Dim primaRiga As Boolean = True
        While CurrentRow < RigheStampa.Count AndAlso (y + altezzaRiga <= altezza OrElse primaRiga)
            Dim riga As DataGridViewRow = RigheStampa(CurrentRow)
            x = x0
            For i As Integer = 0 To ColonneStampa.Count - 1
                Dim testo As String = CStr(riga.Cells(ColonneStampa(i).Index).FormattedValue)
                g.DrawRectangle(Pens.Black, x, y, LarghezzaColonna(i), altezzaRiga)
                g.DrawString(testo, fontCelle, Brushes.Black, New RectangleF(x + 2, y, LarghezzaColonna(i) - 4, altezzaRiga), formato)
                x += LarghezzaColonna(i)
            Next
            y += altezzaRiga
            CurrentRow += 1
            primaRiga = False
        End While

        g.Restore(statoGrafica)

        ' Page number, centred in the bottom margin
        If IsWithPaging Then
            Dim formatoPagina As New StringFormat()
            formatoPagina.Alignment = StringAlignment.Center
            g.DrawString(PageNumber.ToString, fontCelle, Brushes.Black, New RectangleF(sinistra, pagina.Bounds.Height - pagina.Margins.Bottom, pagina.Bounds.Width - pagina.Margins.Left - pagina.Margins.Right, pagina.Margins.Bottom), formatoPagina)
        End If

        If CurrentRow < RigheStampa.Count Then
            Return True
        End If

        CurrentRow = 0
        PageNumber = 0
        Return False
    End Function

    ''' <summary>
    ''' Collects the visible columns and rows and makes each column as wide as its widest text.
    ''' </summary>
    Private Sub Misura(ByVal g As Graphics, ByVal fontCelle As Font, ByVal fontIntestazione As Font)
        ColonneStampa = New List(Of DataGridViewColumn)
        For Each colonna As DataGridViewColumn In TheDataGridView.Columns
            If colonna.Visible Then
                ColonneStampa.Add(colonna)
            End If
        Next
        ' In the order the grid shows them.
        ColonneStampa.Sort(Function(a, b) a.DisplayIndex.CompareTo(b.DisplayIndex))

        RigheStampa = New List(Of DataGridViewRow)
        For Each riga As DataGridViewRow In TheDataGridView.Rows
            If riga.Visible AndAlso Not riga.IsNewRow Then
                RigheStampa.Add(riga)
            End If
        Next

        ReDim LarghezzaColonna(ColonneStampa.Count - 1)
        For i As Integer = 0 To ColonneStampa.Count - 1
            Dim w As Single = g.MeasureString(ColonneStampa(i).HeaderText, fontIntestazione).Width
            For Each riga As DataGridViewRow In RigheStampa
                Dim testo As String = CStr(riga.Cells(ColonneStampa(i).Index).FormattedValue)
                Dim wt As Single = g.MeasureString(testo, fontCelle).Width
                If wt > w Then w = wt
            Next
            LarghezzaColonna(i) = w + 8
        Next
    End Sub

End Class
