Imports System.IO

''' <summary>
''' Shows the report file FileNomeReportVisualizza as read-only text. The caller sets the title.
''' </summary>
Public Class FormVisualizzaReport

    Private Sub FormVisualizzaReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = File.ReadAllText(FileNomeReportVisualizza, System.Text.Encoding.Default)
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
    End Sub

End Class
