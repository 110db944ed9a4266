Imports System.IO
Imports System.IO.Ports

''' <summary>
''' Chooses the serial port and baud rate. Apply writes them to LastCOM.txt as "PORT;BAUD", the
''' file MDIParent1 reads for its status bar and when it connects.
''' </summary>
Public Class FormImpostaConnessioneSeriale

    Private Sub FormImpostaConnessioneSeriale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = StringaTesto(1173)
        Label1.Text = StringaTesto(1783)
        Label2.Text = StringaTesto(1784)
        Button1.Text = StringaTesto(73)
        Button2.Text = StringaTesto(1157)

        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(SerialPort.GetPortNames())
        ComboBox2.Items.Clear()
        ComboBox2.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})

        ' The last setting is preselected; a port that is not present now is still shown.
        Dim letto As String = File.ReadAllText(DirectoryIni & "LastCOM.txt", System.Text.Encoding.ASCII)
        Dim Data() As String = letto.Split(";")
        ComboBox1.Text = Data(0).Trim()
        ComboBox2.Text = Data(1).Trim()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        File.WriteAllText(DirectoryIni & "LastCOM.txt", ComboBox1.Text.Trim() & ";" & ComboBox2.Text.Trim() & System.Environment.NewLine, System.Text.Encoding.ASCII)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
