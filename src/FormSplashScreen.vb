''' <summary>
''' Shows the program's name and version. FormDownload shows it while the program starts and
''' closes it; MDIParent1 opens it as the About box with fg_about set, and then the Exit button
''' closes it.
''' </summary>
Public Class FormSplashScreen

    Private Sub FormSplashScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = Application.ProductName
        Label2.Text = "V" & Application.ProductVersion

        ' At start the texts are not loaded yet, so StringaTesto is used only for the About box.
        If fg_about Then
            Button1.Text = StringaTesto(1157)
            Button1.Visible = True
        Else
            Button1.Visible = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
