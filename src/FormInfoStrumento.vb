''' <summary>
''' Shows the identity of the connected instrument as read from the G0 and RAT replies.
''' </summary>
Public Class FormInfoStrumento

    Private Sub FormInfoStrumento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = StringaTesto(608)
        Button1.Text = StringaTesto(1157)

        ' The list is emptied first, so loading the form again does not add the six rows twice.
        ListView1.Items.Clear()
        ' Each row pairs a translated caption with the value held in InfoStrumento, in the order
        ' shown.
        Aggiungi(StringaTesto(1780), InfoStrumento.InstrModel)
        Aggiungi(StringaTesto(1781), InfoStrumento.InstrSubModel)
        Aggiungi(StringaTesto(1163), InfoStrumento.InstrSN)
        Aggiungi(StringaTesto(1131), InfoStrumento.InstrFirmVer)
        Aggiungi(StringaTesto(1782), InfoStrumento.InstrDataCal)
        Aggiungi(StringaTesto(1495), InfoStrumento.UserID)
    End Sub

    ''' <summary>
    ''' Adds one row, with the caption in the first column and the value as its sub-item in the
    ''' second.
    ''' </summary>
    Private Sub Aggiungi(ByVal voce As String, ByVal valore As String)
        Dim item As New ListViewItem(voce)
        item.SubItems.Add(valore)
        ListView1.Items.Add(item)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
