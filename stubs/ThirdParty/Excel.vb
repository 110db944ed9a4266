' Stand-in for Microsoft Excel, which the graph viewer (FormDisegnaGrafico.Load_Excel_Details) drives
' through CreateObject("Excel.Application") and late-bound members. Mono's CreateObject makes the
' class whose ProgId (or full name) is "Excel.Application" from the assemblies beside the program.
' It has only the members the program calls; it keeps the values written into the cells (not their
' formatting) and SaveAs writes them to the named file as tab-separated text, one line per row.

Imports System.Runtime.InteropServices

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application

        Public Property SheetsInNewWorkbook As Integer = 1
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Friend Property ActiveSheet As Worksheet

        Public ReadOnly Property Worksheets(ByVal index As Integer) As Worksheet
            Get
                Return Workbooks.Ultimo.Fogli(index - 1)
            End Get
        End Property

        ' Read: the cell of the active sheet; written (".Cells(r, c) = v"): its value.
        Public Property Cells(ByVal row As Integer, ByVal column As Integer) As Object
            Get
                Return New Range(ActiveSheet, row, column)
            End Get
            Set(ByVal value As Object)
                ActiveSheet.Valori(Tuple.Create(row, column)) = value
            End Set
        End Property

        Public ReadOnly Property ActiveCell As Range
            Get
                Return New Range(ActiveSheet, 1, 1)
            End Get
        End Property

    End Class

    Public Class Workbooks

        Private ReadOnly app As Application
        Friend Ultimo As Workbook

        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        Public Function Add() As Workbook
            Ultimo = New Workbook(app.SheetsInNewWorkbook)
            app.ActiveSheet = Ultimo.Fogli(0)
            Return Ultimo
        End Function

    End Class

    Public Class Workbook

        Friend ReadOnly Fogli As New List(Of Worksheet)

        Friend Sub New(ByVal fogli As Integer)
            For i = 1 To fogli
                Me.Fogli.Add(New Worksheet())
            Next
        End Sub

    End Class

    Public Class Worksheet

        Friend ReadOnly Valori As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Public Sub [Select]()
        End Sub

        Public Sub SaveAs(ByVal filename As String)
            Dim righe As New List(Of String)
            If Valori.Count > 0 Then
                For r = 1 To Valori.Keys.Max(Function(k) k.Item1)
                    Dim riga = r
                    Dim colonne = Valori.Keys.Where(Function(k) k.Item1 = riga).Select(Function(k) k.Item2).DefaultIfEmpty(0).Max()
                    Dim celle As New List(Of String)
                    For c = 1 To colonne
                        Dim v As Object = Nothing
                        Valori.TryGetValue(Tuple.Create(r, c), v)
                        celle.Add(Convert.ToString(v))
                    Next
                    righe.Add(String.Join(vbTab, celle))
                Next
            End If
            IO.File.WriteAllLines(filename, righe)
        End Sub

    End Class

    Public Class Range

        Private ReadOnly foglio As Worksheet
        Private ReadOnly riga As Integer
        Private ReadOnly colonna As Integer

        Friend Sub New(ByVal foglio As Worksheet, ByVal riga As Integer, ByVal colonna As Integer)
            Me.foglio = foglio
            Me.riga = riga
            Me.colonna = colonna
        End Sub

        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                foglio.Valori.TryGetValue(Tuple.Create(riga, colonna), v)
                Return v
            End Get
            Set(ByVal v As Object)
                foglio.Valori(Tuple.Create(riga, colonna)) = v
            End Set
        End Property

        ' Only its Font is set, and formatting is not kept, so the cell stands for its row.
        Public ReadOnly Property EntireRow As Range
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Font As New Font()

        Public ReadOnly Property Worksheet As Worksheet
            Get
                Return foglio
            End Get
        End Property

    End Class

    Public Class Font
        Public Property Bold As Boolean
    End Class

End Namespace
