Imports System.IO

''' <summary>
''' Shows the data folder (DirectoryDati) and lets the user choose another. Apply writes it to
''' DirUser.txt in the form Startup reads ("USERPATH=folder"), moves DirectoryDati and
''' DirectoryMonitor to it and makes it the root of the main window's tree.
''' </summary>
Public Class FormCartellaDiLavoro

    Private Sub FormCartellaDiLavoro_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = StringaTesto(674)
        Button1.Text = StringaTesto(73)
        Button2.Text = StringaTesto(1157)
        TextBox1.Text = DirectoryDati
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim cartella As String = TextBox1.Text.Trim()
        ' File names are appended to DirectoryDati directly, so it must end with "\".
        If Not cartella.EndsWith("\") Then
            cartella = cartella & "\"
        End If

        ' Startup built DirectoryMonitor as DirectoryDati plus a subfolder; the same subfolder is
        ' kept under the new data folder.
        Dim sottocartella As String = ""
        If DirectoryMonitor.StartsWith(DirectoryDati) Then
            sottocartella = DirectoryMonitor.Substring(DirectoryDati.Length)
        End If

        File.WriteAllText(DirectoryIni & "DirUser.txt", "USERPATH=" & cartella, System.Text.Encoding.ASCII)
        DirectoryDati = cartella
        DirectoryMonitor = DirectoryDati & sottocartella
        If Not Directory.Exists(DirectoryMonitor) Then
            Directory.CreateDirectory(DirectoryMonitor)
        End If

        Dim sh As ExpTreeLib.CShItem = ExpTreeLib.CShItem.GetCShItem(DirectoryDati)
        If sh.IsFolder = True Then
            MDIParent1.ExpTree1.RootItem = sh
        End If

        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
