''' <summary>
''' Shows the local HTML help in a browser control. On load it picks the first Home.htm that exists,
''' trying the current language folder, then ITA, ENG, FRA and ESP, and navigates there with the
''' browser hidden; DocumentCompleted shows it once the page has loaded.
''' </summary>
Public Class FormHelpView


    Private Sub FormHelpView_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Help HD52.3D-S"
        ClientSize = New System.Drawing.Size(800, 600)
        Try
            ' Built by plain concatenation, so GetAppDir must return a path ending in a separator.
            Dim filepath As String = Startup.GetAppDir() + "Help_HD52.3D-S\" + Variabili.Language + "\Home.htm"
            Dim Finfo As System.IO.FileInfo = New System.IO.FileInfo(filepath)
            If Finfo.Exists Then

            Else
                filepath = Startup.GetAppDir() + "Help_HD52.3D-S\ITA\Home.htm"
                Dim Finfo1 As System.IO.FileInfo = New System.IO.FileInfo(filepath)
                If Finfo1.Exists Then

                Else
                    filepath = Startup.GetAppDir() + "Help_HD52.3D-S\ENG\Home.htm"
                    Dim Finfo2 As System.IO.FileInfo = New System.IO.FileInfo(filepath)
                    If Finfo2.Exists Then

                    Else
                        filepath = Startup.GetAppDir() + "Help_HD52.3D-S\FRA\Home.htm"
                        Dim Finfo3 As System.IO.FileInfo = New System.IO.FileInfo(filepath)
                        If Finfo3.Exists Then

                        Else
                            ' If ESP is missing too, filepath keeps this path and navigation still
                            ' goes to it.
                            filepath = Startup.GetAppDir() + "Help_HD52.3D-S\ESP\Home.htm"
                            Dim Finfo4 As System.IO.FileInfo = New System.IO.FileInfo(filepath)
                            If Finfo4.Exists Then

                            End If
                        End If
                    End If
                End If
            End If
            ' UriKind.Absolute throws on a relative path; any exception is caught and ignored,
            ' leaving the form blank.
            webBrowser1.Url = New System.Uri(filepath, System.UriKind.Absolute)
            ' Stays hidden until DocumentCompleted fires.
            webBrowser1.Visible = False
        Catch exc As Exception

        End Try

    End Sub

    Private Sub webBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webBrowser1.DocumentCompleted
        webBrowser1.Visible = True
    End Sub

End Class
