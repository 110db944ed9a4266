Imports System.IO

''' <summary>
''' Shows the licence text. Startup creates License_ITA.txt and License_ENG.txt in DirectoryIni;
''' the Italian text is shown for ITA and the English one for every other language.
''' </summary>
Public Class FormLicenza

    Private Sub FormLicenza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = StringaTesto(17)
        Button1.Text = StringaTesto(1157)

        Dim fileLicenza As String
        If Language = "ITA" Then
            fileLicenza = DirectoryIni & "License_ITA.txt"
        Else
            fileLicenza = DirectoryIni & "License_ENG.txt"
        End If
        TextBox1.Text = File.ReadAllText(fileLicenza, System.Text.Encoding.Default)
        TextBox1.SelectionStart = 0
        TextBox1.SelectionLength = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
