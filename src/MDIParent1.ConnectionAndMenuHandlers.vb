' Links the main window to a measuring instrument over a serial port and handles its menu, toolbar
' and file-browser actions. A 100 ms timer tick first sends queued commands or carries out a
' requested disconnect. It then dispatches on the connection state to one of three per-state
' handlers, which repaint the status strip and toolbar captions and count down SerialTimeOut,
' ending the session when the count reaches one. The connect button arms the timer and that
' countdown, loads the port settings from a text file, opens the port and sends an "@" command.
' Other handlers switch list-view modes, delete selected shell items, sort columns and open
' recorded .d32 files into a graph window, and small regex helpers validate numeric and alphabetic
' strings.
Imports AttitudeIndicator
Imports System.IO
Imports System.Text.RegularExpressions
Imports ZedGraph
Imports System.Drawing.Drawing2D
Imports ExpTreeLib

Partial Public Class MDIParent1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that ExpTree2_ExpTreeNodeSelected1 receives its node selections; a
    ''' folder picked here becomes the root shown by ExpTree1.
    ''' </summary>
    Public WithEvents ExpTree2 As ExpTreeLib.ExpTree

    ''' <summary>
    ''' Looks up label in a block of lines. A line "#const name = a,b,c" whose name equals label
    ''' makes nomeV "a,label = b,c". A line "#unit name = text" whose name equals label sets unitV
    ''' to text. With no match nomeV stays "label = " and unitV is left as the caller passed it.
    ''' Example: the line "#const T = 1,5,C" and label "T" give variabile "T", str1 "1,5,C" and
    ''' nomeV "1,T = 5,C".
    ''' </summary>
    Private Sub CercaVar(ByVal label As String, ByRef nomeV As String, ByRef unitV As String, ByVal vect As String)
        Dim vett() As String
        Dim i, j As Integer
        Dim variabile, str1 As String
        Dim id() As String
        Dim str12 As String

        ' This starting value is both the fallback result and the text spliced into a matched
        ' const value, so it must be set before the first loop.
        nomeV = label & " = "
        vett = vect.Split(vbCrLf)   'separo le righe che contengono le variabili
        For i = 0 To vett.Length - 1
            If vett(i).Contains("#const") Then              'sono const
                vett(i) = vett(i).Replace("#const", "").Trim  'rimuovo #const
                '*** ricerco l'uguale
                For j = 0 To (vett(i)).Length - 1           'ricerco carattere =
                    If vett(i).Substring(j, 1) = "=" Then
                        Exit For        'carattere = trovato nella posizione j
                    End If
                Next
                variabile = vett(i).Substring(0, j).Trim  '*** nome della variabile
                str1 = vett(i).Substring(j + 1).Trim      '*** contenuto della variabile

                ' The value needs at least three comma-separated fields, because id(1) and id(2)
                ' are read; the label text is placed in front of the second field.
                id = str1.Split(",")
                str12 = id(0) & "," & nomeV & id(1) & "," & id(2)

                ' The first matching const ends the scan, so a later duplicate of the same name is
                ' ignored.
                If (variabile = label) Then
                    nomeV = str12
                    Exit For
                End If
            End If
        Next

        ' This second pass is independent of the first and runs over the same array; the first
        ' pass rewrote only lines holding "#const".
        For i = 0 To vett.Length - 1
            If vett(i).Contains("#unit") Then        'sono unit
                ' Unlike the const pass, the line is not trimmed here; the name and the value are
                ' trimmed separately after the split.
                vett(i) = vett(i).Replace("#unit", "")      'rimuovo #unit
                '*** ricerco l'uguale
                For j = 0 To (vett(i)).Length - 1           'ricerco carattere =
                    If vett(i).Substring(j, 1) = "=" Then
                        Exit For                        'carattere = trovato nella posizione j
                    End If
                Next
                variabile = vett(i).Substring(0, j).Trim  '*** nome della variabile
                str1 = vett(i).Substring(j + 1).Trim      '*** contenuto della variabile

                ' As with consts, the first matching unit wins.
                If (variabile = label) Then
                    unitV = str1
                    Exit For
                End If
            End If
        Next
    End Sub

    'convalida numeri
    Public Function IsNaturalNumber(strNumber As String) As Boolean
        ' The first regex rejects any non-digit, and the second needs at least one digit from 1 to
        ' 9. So "007" is true, while "000" and "" are false.
        Dim notNaturalNumber As New Regex("[^0-9]")
        Dim naturalNumbers As New Regex("0*[1-9][0-9]*")
        Return Not notNaturalNumber.IsMatch(strNumber) AndAlso naturalNumbers.IsMatch(strNumber)
    End Function

    Public Function IsWholeNumber(strNumber As String) As Boolean
        ' Only the absence of non-digits is tested, so "" returns True as well as "0042".
        Dim notWholeNumber As New Regex("[^0-9]")
        Return Not notWholeNumber.IsMatch(strNumber)
    End Function

    Public Function IsInteger(strNumber As String) As Boolean
        ' The anchored pattern allows one optional leading minus followed by digits: "-12" passes,
        ' while "1-2" and "12-" fail.
        Dim notInteger As New Regex("[^0-9-]")
        Dim integerPattern As New Regex("^-[0-9]+$|^[0-9]+$")
        Return Not notInteger.IsMatch(strNumber) AndAlso integerPattern.IsMatch(strNumber)
    End Function

    Public Function IsPositiveNumber(strNumber As String) As Boolean
        ' Digits with at most one dot, ending in a digit: ".5", "3.25" and "0" pass, "5." fails
        ' the pattern, and "1.2.3" is caught by twoDots.
        Dim notPositiveNumber As New Regex("[^0-9.]")
        Dim positivePattern As New Regex("^[.][0-9]+$|[0-9]*[.]*[0-9]+$")
        Dim twoDots As New Regex("[0-9]*[.][0-9]*[.][0-9]*")
        Return Not notPositiveNumber.IsMatch(strNumber) AndAlso _
          positivePattern.IsMatch(strNumber) AndAlso Not twoDots.IsMatch(strNumber)
    End Function

    Public Function IsNumber(strNumber As String) As Boolean
        ' Only digits, dots and minus signs may appear, with no two dots and no two minus signs.
        Dim invalidNumber As New Regex("[^0-9.-]")
        Dim twoDots As New Regex("[0-9]*[.][0-9]*[.][0-9]*")
        Dim twoMinus As New Regex("[0-9]*[-][0-9]*[-][0-9]*")
        ' One leading "-", "." or digit, then digits, dots and a final digit. So "-3.5" and "-.5"
        ' match, while "1-2" fails because a minus is allowed only in the first position.
        Dim realNumber As String = "^([-]|[.]|[-.]|[0-9])[0-9]*[.]*[0-9]+$"
        Dim wholeNumber As String = "^([-]|[0-9])[0-9]*$"
        'let us consider the sign -
        Dim expr As New Regex("(" + realNumber + ")|(" + wholeNumber + ")")
        Return Not invalidNumber.IsMatch(strNumber) AndAlso Not twoDots.IsMatch(strNumber) AndAlso _
               Not twoMinus.IsMatch(strNumber) AndAlso expr.IsMatch(strNumber)
    End Function

    Public Function IsAlpha(strToCheck As String) As Boolean
        ' Only ASCII letters count; an empty string returns True because nothing matches the
        ' negated class.
        Dim objAlphaPattern As New Regex("[^a-zA-Z]")
        Return Not objAlphaPattern.IsMatch(strToCheck)
    End Function

    Public Function IsAlphaNumeric(strToCheck As String) As Boolean
        ' Same test as IsAlpha with digits added, so "abc123" is true and "abc-1" false.
        Dim objAlphaNumericPattern As New Regex("[^a-zA-Z0-9]")
        Return Not objAlphaNumericPattern.IsMatch(strToCheck)
    End Function

    '*** lettura dello stato della connessione
    Private Sub StatoDellaConnessione()
        ' Runs once per timer tick. Each state repaints its own part of the UI, and the error
        ' value -1 has no handler of its own.
        Select Case statoConnessione
            Case STRUMENTO_NON_CONNESSO
                StrumentoNonConnesso()
            Case STRUMENTO_IN_CONNESSIONE
                StrumentoInConnessione()
            Case STRUMENTO_CONNESSO
                StrumentoConnesso()
            Case -1	'ERRORE DI CONNESSIONE
        End Select
        ' EnableTasti receives the raw state on every call, including -1.
        EnableTasti(statoConnessione)
    End Sub

    ''' <summary>
    ''' Puts the UI into the disconnected layout: red status, connect caption, an empty command
    ''' queue and the monitor dialog closed if open. It runs on every tick while disconnected and
    ''' also straight after a timeout.
    ''' </summary>
    Private Sub StrumentoNonConnesso()
        'lettura della connessione seriale
        If Panel5.Visible Then
            Panel5.Visible = False
        End If
        toolStripSerialStatus.BackColor = Color.Red
        toolStripSerialStatus.ForeColor = Color.White
        toolStripSerialStatus.Text = StringaTesto(27)

        AggiornaImpostazioneSeriale()
        ToolStripStatusLabel2.Text = "                         "

        toolStripButton12.Image = My.Resources.refresh
        ConnectToolStripMenuItem.Image = My.Resources.refresh
        toolStripButton12.Text = StringaTesto(1170)
        toolStripButton12.ToolTipText = StringaTesto(1170)
        ConnectToolStripMenuItem.Text = StringaTesto(1170)
        ConnectToolStripMenuItem.ToolTipText = StringaTesto(1170)

        ' Clears the command strings queued here (ConnettiStrumento fills this list), so a later
        ' connection starts with an empty queue.
        ListBox_SerCmd.Items.Clear()

        ' fineMonitor is set and the exit button enabled before Close, and clearing fg_monitor
        ' lets MonitorToolStripMenuItem_Click_1 open the dialog again.
        If fg_monitor Then
            FormStartStopMonitor.fineMonitor = True
            FormStartStopMonitor.ExitToolStripButton.Enabled = True
            fg_monitor = False
            FormStartStopMonitor.Close()
        End If
        ' The following lines undo the zoom layout: collapsed panels, hidden strips and a fixed
        ' border. This runs on every tick, so the toolbar and status bar follow the View menu.
        fg_zoom_in = False 'true zoom in non attivato
        If SplitContainer2.Panel1Collapsed = True Then
            SplitContainer2.Panel1Collapsed = False
        End If
        If SplitContainer3.Panel1Collapsed = True Then
            SplitContainer3.Panel1Collapsed = False
        End If

        Button2.Image = My.Resources.zoom_in

        ToolStrip1.Visible = ToolBarToolStripMenuItem.Checked
        StatusStrip.Visible = StatusBarToolStripMenuItem.Checked
        MenuStrip.Visible = True

        If Me.FormBorderStyle <> Windows.Forms.FormBorderStyle.Sizable Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If

        ' Both flags are cleared here; MonitorToolStripMenuItem_Click_1 returns at once while
        ' fg_setup is set.
        fg_serial_busy = False
        fg_setup = False
    End Sub

    Private Sub StrumentoInConnessione()
        ' Each call takes one off the countdown and stops at zero. The connect click loads 200 on
        ' a 100 ms timer, so about 199 ticks, close to 20 seconds, pass before the count reaches 1
        ' and the link is dropped.
        If SerialTimeOut > 0 Then SerialTimeOut -= 1
        If SerialTimeOut = 1 Then
            ' On timeout the user is warned first, then the port is disposed and the disconnected
            ' layout applied in the same call.
            MessageBox.Show(StringaTesto(1439), "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            DisconnettiStrumento()
            statoConnessione = STRUMENTO_NON_CONNESSO
            StrumentoNonConnesso()
        Else
            toolStripSerialStatus.BackColor = Color.Yellow
            toolStripSerialStatus.ForeColor = Color.Black
            toolStripSerialStatus.Text = StringaTesto(1168) & " " & SerialPort1.PortName & " 115200-8N2  "
            Panel5.Visible = False
            ' Repaints at once so that the yellow status is visible even while the caller blocks,
            ' for example during the 2 s sleep in ConnettiStrumento.
            Me.Refresh()
        End If
    End Sub

    Private Sub StrumentoConnesso()
        ' Same countdown as in StrumentoInConnessione, shared through SerialTimeOut.
        If SerialTimeOut > 0 Then SerialTimeOut -= 1
        ' fg_serial_busy is released when the count passes 15 and 10, and on every tick once it is
        ' below 5.
        If SerialTimeOut = 15 Then fg_serial_busy = False
        If SerialTimeOut = 10 Then fg_serial_busy = False
        If SerialTimeOut < 5 Then fg_serial_busy = False

        ' At 1 the session ends: the port is disposed and the disconnected layout applied before
        ' the message box appears.
        If SerialTimeOut = 1 Then
            DisconnettiStrumento()
            statoConnessione = STRUMENTO_NON_CONNESSO
            StrumentoNonConnesso()
            MessageBox.Show(StringaTesto(1439), "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' While connected the connect control shows caption 1171 with the replace icon;
            ' StrumentoNonConnesso restores caption 1170.
            toolStripButton12.Image = My.Resources.replace21
            ConnectToolStripMenuItem.Image = My.Resources.replace21
            toolStripButton12.Text = StringaTesto(1171)
            toolStripButton12.ToolTipText = StringaTesto(1171)
            ConnectToolStripMenuItem.Text = StringaTesto(1171)
            ConnectToolStripMenuItem.ToolTipText = StringaTesto(1171)

            toolStripSerialStatus.BackColor = Color.LawnGreen
            toolStripSerialStatus.ForeColor = Color.Black
            toolStripSerialStatus.Text = "  " & SerialPort1.PortName & " 115200-8N2  "

            Dim str As String = ""
            Dim infoVers As String = ""

            ' The "V" is stripped, so "V01.20" becomes "01.20". Versions beginning with "P" skip
            ' the comparison and always show the analog-output subtype.
            infoVers = InfoStrumento.InstrFirmVer.Replace("V", "").Trim()
            If Not infoVers.StartsWith("P") Then
                ' Get_FirmVer turns both sides into four zero-padded digits, so the comparison
                ' orders them as numbers would: "1.5" gives "0105", which is below "0119".
                If Get_FirmVer(infoVers) < Get_FirmVer("01.19") Then
                    str = InfoStrumento.InstrModel + "  Us.Code: " + InfoStrumento.UserID & "  " & StringaTesto(1163) & InfoStrumento.InstrSN & "  " & StringaTesto(1131) & InfoStrumento.InstrFirmVer
                Else
                    str = InfoStrumento.InstrModel + " " + subtype_analog_output + "  Us.Code: " + InfoStrumento.UserID & "  " & StringaTesto(1163) & InfoStrumento.InstrSN & "  " & StringaTesto(1131) & InfoStrumento.InstrFirmVer
                End If
            Else
                str = InfoStrumento.InstrModel + " " + subtype_analog_output + "  Us.Code: " + InfoStrumento.UserID & "  " & StringaTesto(1163) & InfoStrumento.InstrSN & "  " & StringaTesto(1131) & InfoStrumento.InstrFirmVer
            End If
            ' The subtype is cleared after str has been built, so for these six models the change
            ' first shows in the text built on the next tick.
            If InfoStrumento.InstrModel = model(24) Or InfoStrumento.InstrModel = model(25) Or InfoStrumento.InstrModel = model(26) Or InfoStrumento.InstrModel = model(27) Or InfoStrumento.InstrModel = model(28) Or InfoStrumento.InstrModel = model(29) Then
                subtype_analog_output = ""
            End If

            ToolStripStatusLabel2.Text = str
        End If
    End Sub

    ''' <summary>
    ''' Splits on "." and formats the integer value of the first two parts as two digits each:
    ''' "1.19" gives "0119" and "01.5" gives "0105". The input needs at least one dot.
    ''' </summary>
    Private Function Get_FirmVer(Version As String) As String
        Dim stringSplit() As String
        stringSplit = Split(Version, ".")
        Get_FirmVer = String.Format("{0:00}{1:00}", Int(stringSplit(0)), Int(stringSplit(1)))
    End Function

    'timer 100ms lettura stato della connessione
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Mono never raises DataReceived: there the tick hands what the port has received to SetText,
        ' marking the line busy as the event's path does.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            ' Read errors here are swallowed, so the disconnect-or-send step and the state
            ' dispatch below still run on this tick.
            Try
                If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then
                    fg_serial_busy = True
                    SetText(SerialPort1.ReadExisting())
                End If
            Catch ex As Exception
            End Try
        End If

        ' Connessione only sets this flag, so the port is disposed here between ticks. Setting the
        ' state directly lets StatoDellaConnessione apply the disconnected layout on the same
        ' tick.
        If fg_req_disconnessione Then					'RICHIESTA DISCONNESSIONE STRUMENTO
            DisconnettiStrumento()
            Variabili.statoConnessione = STRUMENTO_NON_CONNESSO
            Variabili.fg_req_disconnessione = False
        Else
            ' Without a pending disconnect, each tick gives SpedisciComando a chance to send
            ' queued commands.
            SpedisciComando()

        End If


        ' The state dispatch runs on every tick, whichever branch was taken above.
        StatoDellaConnessione()						'struttura dipendente dalla macchina a stati connessione (Case)
    End Sub

#Region "Comunicazione seriale - apri - chiudi"
    ''' <summary>
    ''' Opens the port only when it is closed, raising DTR and RTS first; these override the False
    ''' values set by AvvioConnessioneSeriale. A port that is already open returns True. A failure
    ''' resets the state, warns the user and returns False.
    ''' </summary>
    Public Function ApriComunicazione() As Boolean
        Try
            If SerialPort1.IsOpen = False Then
                SerialPort1.DtrEnable = True
                SerialPort1.RtsEnable = True
                SerialPort1.Open()
            End If
        Catch ex As Exception
            statoConnessione = STRUMENTO_NON_CONNESSO
            MessageBox.Show(StringaTesto(1438), "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try

        Return True
    End Function

    Public Sub ChiudiComunicazione()
        ' Closing is skipped when the port is not open.
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
        End If
    End Sub
#End Region

    '*** informazioni su:
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The flag is set before the modal dialog opens, so it is already true while the splash
        ' form loads.
        fg_about = True
        FormSplashScreen.ShowDialog()
    End Sub

    '*** help
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click, HelpToolStripButton.Click
        FormHelpView.Show()
    End Sub

    Private Sub TreeviewToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles TreeviewToolStripMenuItem.CheckStateChanged
        ' Unchecking the menu item collapses the tree panel, and checking it shows the panel
        ' again.
        If Not TreeviewToolStripMenuItem.Checked Then
            SplitContainer1.Panel1Collapsed = True
        Else
            SplitContainer1.Panel1Collapsed = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Toggles Panel1 and swaps the caption and arrow icon to match the new state.
        If Panel1.Visible Then
            Panel1.Visible = False
            Button1.Text = StringaTesto(596)
            Button1.Image = My.Resources.arrow_up_blue
        Else
            Panel1.Visible = True
            Button1.Text = StringaTesto(595)
            Button1.Image = My.Resources.arrow_down_blue
        End If
    End Sub

    Private Sub ExpTree2_ExpTreeNodeSelected1(pathName As String, CSI As CShItem) Handles ExpTree2.ExpTreeNodeSelected

        ' Selections are ignored while fg_busy is set.
        If fg_busy Then							 'gestione SPOOL SERIALE
            Return
        End If

        Try
            Dim csii As CShItem = CSI
            ' The shell item is resolved again from pathName, replacing the CSI argument, and only
            ' folders change the root of ExpTree1.
            csii = CShItem.GetCShItem(pathName)
            If csii.IsFolder Then
                ExpTree1.RootItem = csii
            End If

            ' The list view mode follows the Details menu check, which
            ' DettagliToolStripMenuItem_Click and IconeToolStripMenuItem_Click keep up to date.
            If DettagliToolStripMenuItem.Checked Then
                Me.lv1.View = View.Details
            Else
                Me.lv1.View = View.LargeIcon
            End If

        Catch ex As Exception
        End Try
    End Sub

    '*** setup monitor (definizione grafici)
    Private Sub MonitorToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorToolStripMenuItem.Click, MonitorToolStripMenuItem1.Click
        ' Refuses while setup is active or a monitor session is already open, so only one monitor
        ' dialog can exist at a time.
        If fg_setup Then
            Exit Sub
        End If

        If fg_monitor Then
            Exit Sub
        End If
        ' fg_monitor is set before the modal dialog opens and is cleared by StrumentoNonConnesso,
        ' which also closes this dialog.
        fg_monitor = True

        ' The connect button and menu item stay disabled while the monitor runs.
        toolStripButton12.Enabled = False
        ConnectToolStripMenuItem.Enabled = False
        FormStartStopMonitor.ShowDialog()
    End Sub

    Private Sub InfoStrumentoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InfoStrumentoToolStripMenuItem.Click
        FormInfoStrumento.ShowDialog()
    End Sub

    '*** refresh della finestra corrente schede miniature
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click, ToolStripMenuItem5.Click
        ' Update paints pending invalid regions, then Refresh invalidates and repaints the whole
        ' list view.
        Me.lv1.Update()
        Me.lv1.Refresh()
    End Sub

    '*** barra del menu tipo visualizzazione dettagli
    Private Sub DettagliToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DettagliToolStripMenuItem.Click
        ' The two view items are checked in opposite ways, so exactly one of them stays checked.
        Me.lv1.View = View.Details
        DettagliToolStripMenuItem.Checked = True
        IconeToolStripMenuItem.Checked = False
    End Sub

    '*** barra del menu tipo visualizzazione icone
    Private Sub IconeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IconeToolStripMenuItem.Click
        Me.lv1.View = View.LargeIcon
        DettagliToolStripMenuItem.Checked = False
        IconeToolStripMenuItem.Checked = True
    End Sub

    '*** licenza
    Private Sub LicenzaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LicenzaToolStripMenuItem.Click
        FormLicenza.ShowDialog()
    End Sub

    '*** cartella di lavoro
    Private Sub CartellaDiLavoroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CartellaDiLavoroToolStripMenuItem.Click
        FormCartellaDiLavoro.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        ' Closing the main form ends the application's main window.
        Me.Close()
    End Sub

    '*** cancella selezione
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            '*** elimino file o directory selezionati nella ListView    
            '*** eliminazione multipla
            Dim csi As CShItem
            ' The first selected item decides which confirmation text is shown. With nothing
            ' selected this index throws, and the empty Catch ends the handler without deleting
            ' anything.
            csi = lv1.SelectedItems(0).Tag
            If lv1.SelectedItems.Count > 1 Then     'multi selection
                Dim result As DialogResult
                ' Multiple selection uses a single confirmation that shows the count of selected
                ' items.
                result = MessageBox.Show(StringaTesto(1093) & " " + lv1.SelectedItems.Count.ToString + " " & StringaTesto(1094), StringaTesto(1092), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If result = System.Windows.Forms.DialogResult.Yes Then
                    ' Each selected entry is removed with Directory.Delete or File.Delete as it is a
                    ' folder or a file, whatever the first selected item is.
                    If csi.IsFolder Then			'delete folder
                        ' Every list item is checked, and each selected one is deleted according
                        ' to its own type; folders are deleted with their contents.
                        For i = 0 To lv1.Items.Count - 1
                            If lv1.Items(i).Selected Then
                                csi = lv1.Items(i).Tag
                                If csi.IsFolder Then Directory.Delete(csi.Path, True) Else File.Delete(csi.Path)
                            End If
                        Next i
                    Else
                        For i = 0 To lv1.Items.Count - 1	'delete file
                            If lv1.Items(i).Selected Then
                                csi = lv1.Items(i).Tag
                                If csi.IsFolder Then Directory.Delete(csi.Path, True) Else File.Delete(csi.Path)
                            End If
                        Next i
                    End If
                End If
            Else
                If csi.IsFolder Then					'delete folder
                    Dim result As DialogResult
                    result = MessageBox.Show(StringaTesto(1096) & " '" + csi.DisplayName + "' " & StringaTesto(1097), StringaTesto(1095), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If result = System.Windows.Forms.DialogResult.Yes Then
                        ' The True argument removes the folder with all of its contents.
                        Directory.Delete(csi.Path, True)
                    End If
                Else
                    Dim result As DialogResult
                    result = MessageBox.Show(StringaTesto(1093) & " '" + csi.DisplayName + "' " & StringaTesto(1098), StringaTesto(1099), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    If result = System.Windows.Forms.DialogResult.Yes Then		  ' delete file
                        File.Delete(csi.Path)
                    End If
                End If
            End If

            ' Each tree is refreshed only when it has a selection; any exception above skips these
            ' refreshes as well.
            If ExpTree1.SelectedItem IsNot Nothing Then
                ExpTree1.Refresh()
            End If
            If ExpTree2.SelectedItem IsNot Nothing Then
                ExpTree2.Refresh()
            End If
            lv1.Refresh()
        Catch
        End Try
    End Sub

    '*** ordinamento colonne finestra Dettagli
    Private Sub Lv1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lv1.ColumnClick
        ' Clicking the current sort column flips the order, and a new column starts ascending;
        ' lv1.Sort then reorders the items.
        If e.Column = lvwColumnSorter.SortColumn Then
            If lvwColumnSorter.Order = SortOrder.Ascending Then
                lvwColumnSorter.Order = SortOrder.Descending
            Else
                lvwColumnSorter.Order = SortOrder.Ascending
            End If
        Else
            lvwColumnSorter.SortColumn = e.Column
            lvwColumnSorter.Order = SortOrder.Ascending
        End If
        lv1.Sort()
    End Sub

    Private Sub ConnettiStrumento()

        ' The connect, monitor and setup controls are disabled first, and Refresh shows the change
        ' before the blocking steps below.
        toolStripButton12.Enabled = False
        ConnectToolStripMenuItem.Enabled = False
        MonitorToolStripMenuItem.Enabled = False
        SetupMonitorToolStripMenuItem.Enabled = False

        Me.Refresh()

        If fg_connesso Then
            '*** non fare nulla lo strumento è già connesso
        Else
            If ApriComunicazione() Then
                StrumentoInConnessione()
                ' Blocks the UI thread for 2 s after the connecting status has been painted, and
                ' only then sends "@".
                Threading.Thread.Sleep(2000)
                SerialPort1.Write("@" + vbCrLf)
                ' These command strings are queued in this order; StrumentoNonConnesso clears the
                ' list.
                ListBox_SerCmd.Items.Add("S0")
                ListBox_SerCmd.Items.Add("G0")
                ListBox_SerCmd.Items.Add("RAT")
                ListBox_SerCmd.Items.Add("RU0I")
                ListBox_SerCmd.Items.Add("RCU")   '*** lettura velocità di campionamento  
                ListBox_SerCmd.Items.Add("GP")  '*** lettura marca e modello strumento
            Else
                DisconnettiStrumento()
                statoConnessione = STRUMENTO_NON_CONNESSO
            End If
        End If
    End Sub


    Private Sub Connessione()
        ' With no serial ports present, only a message is shown and the state does not change.
        Dim ports() As String
        toolStripButton12.Enabled = False
        ConnectToolStripMenuItem.Enabled = False
        Me.Refresh()
        ports = IO.Ports.SerialPort.GetPortNames()
        If ports.Length = 0 Then
            MessageBox.Show(StringaTesto(1272), StringaTesto(1178), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Select Case statoConnessione
                Case STRUMENTO_NON_CONNESSO
                    ' The state moves to connecting only if the port could be configured from
                    ' LastCOM.txt.
                    If AvvioConnessioneSeriale() = True Then
                        statoConnessione = STRUMENTO_IN_CONNESSIONE
                    End If
                Case STRUMENTO_IN_CONNESSIONE
                Case STRUMENTO_CONNESSO
                    ' A connected instrument is not closed here; Timer1_Tick sees the flag on its
                    ' next tick and disconnects.
                    fg_req_disconnessione = True                'il programma deve disconnettere lo strumento
            End Select
        End If
    End Sub

    '*** seleziona porta seriale di connessione
#Region "Selezione porta di connessione e connessione allo strumento"
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripButton12.Click, ConnectToolStripMenuItem.Click
        ' Clears the sent and received text and the monitor flag before a new attempt.
        fg_monitor = False
        Variabili.DatoSpedito = ""
        Variabili.DatoRicevuto = ""

        ' 200 ticks of 100 ms give the countdown in the state handlers a budget of about 20
        ' seconds.
        SerialTimeOut = 200
        Timer1.Interval = 100
        Timer1.Enabled = True
        Timer1.Start()

        fg_statoConnessione = True

        Connessione()

        toolStripButton12.Enabled = False
        ConnectToolStripMenuItem.Enabled = False
        MonitorToolStripMenuItem.Enabled = False
        SetupMonitorToolStripMenuItem.Enabled = False

        Me.Refresh()

        If fg_connesso Then
            '*** non fare nulla lo strumento è già connesso
        Else
            If ApriComunicazione() Then
                ' Bytes left over from earlier traffic are discarded so they are not mixed with
                ' the reply to "@".
                SerialPort1.DiscardInBuffer()
                SerialPort1.Write("@" + vbCr)
                Threading.Thread.Sleep(10)
                ' This direct call also counts the first step of the countdown, taking it from 200
                ' to 199.
                StrumentoInConnessione()
            Else
                DisconnettiStrumento()
                statoConnessione = STRUMENTO_NON_CONNESSO
            End If
        End If
    End Sub
#End Region

#Region "Imposta connessione seriale"
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Shown without blocking, so the main window stays usable while port settings are edited.
        FormImpostaConnessioneSeriale.Show()
    End Sub

#End Region

    'funzione che estrapola il numero
    Private Function EstrapolaNumero(str As String) As String
        ' Drops the first three characters: "ABC123" gives "123". A string of exactly three
        ' characters gives "", and a shorter one throws.
        Return str.Substring(3)
    End Function

    '*** apre i file registrati
    Private Sub ToolStripButton5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton5.Click, ViewToolStripMenuItem.Click
        With OpenFileDialog1
            ' The dialog starts in the monitor directory and lists only .d32 files.
            .FileName = "*.d32"
            .InitialDirectory = DirectoryMonitor
            .Filter = "Store Data (*.d32)|*.d32"
            .FilterIndex = 1
            .Title = StringaTesto(1282)
        End With

        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                Dim fileName As String = OpenFileDialog1.SafeFileName
                Dim pathName As String = OpenFileDialog1.FileName     'percorso del file

                Dim xml As New System.IO.FileInfo(pathName)
                Dim estensione As String = xml.Extension

                ' A typed name with the .rpt extension opens in the report viewer instead of the
                ' graph.
                If estensione = ".rpt" Then
                    FileNomeReportVisualizza = pathName
                    FormVisualizzaReport.Text = StringaTesto(272)
                    FormVisualizzaReport.ShowDialog()
                    Exit Sub
                End If

                ' Only these two spellings of the extension are accepted. Parameters are read
                ' first, and the graph window opens only when both the parameter read and
                ' CreaGrafico succeed.
                If estensione = ".d32" OrElse estensione = ".D32" Then
                    tempoLoadGraph = DateTime.Now
                    If (LetturaParametriFile(pathName)) Then                '*** contenuto dei file da leggere con i parametri necessari al grafico
                        aprFileAutomatico = 0     'file deve essere selezionato dall'utente tramite il menu 'apri' del monitor
                        FileNomeReportVisualizza = pathName
                        Me.Cursor = Cursors.WaitCursor
                        Dim nameFile As String = fileName
                        TestoFileMonitor = nameFile
                        If CreaGrafico(FileNomeReportVisualizza, nameFile) Then    '*** crea il grafico
                            Dim LoadGraph As New FormDisegnaGrafico

                            LoadGraph.ShowDialog()
                        Else
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                    ' ListBox1 is cleared whether or not the parameters were read, but the
                    ' CreaGrafico failure path above returns before this line.
                    ListBox1.Items.Clear()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                ' Any other extension is passed to the shell, which opens it with its associated
                ' program.
                System.Diagnostics.Process.Start(pathName)
                Me.Cursor = Cursors.Default
            Catch ex As Exception
                ' Any error is rethrown, so it leaves this handler instead of being shown here.
                Throw ex
            End Try
        End If
    End Sub

    '*** onactivate finestra file manager
    Private Sub ExpTree1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpTree1.Enter, ExpTree2.Enter
        ' Entering either tree hides the notes panel that Lv1_Click shows for .d32 files.
        Panel2.Visible = False
    End Sub

    '*** mousedown
    Private Sub Lv1_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles lv1.MouseDown
        ' Records whether the right button was pressed; Lv1_Click reads this flag to decide
        ' whether a failed read shows a message.
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            fg_right_mouse_button = True
        Else
            fg_right_mouse_button = False
        End If
    End Sub

    '***
    Private Sub Lv1_Click(sender As System.Object, e As System.EventArgs) Handles lv1.SelectedIndexChanged
        Try
            ' The notes panel is hidden first and shown again only when a .d32 file has been read
            ' successfully.
            Panel2.Visible = False  'mostra le note del file selezionato a lato

            Dim csi As CShItem
            ' When the selection becomes empty this index throws, and the outer Catch clears
            ' ListBox1.
            csi = lv1.SelectedItems(0).Tag

            If csi.IsFolder Then
            Else
                Try
                    ' EndsWith is case-sensitive, so only ".d32" and ".D32" are recognized here.
                    If csi.GetFileName.EndsWith(".d32") Or csi.GetFileName.EndsWith(".D32") Then
                        LetturaParametriFile(csi.Path)
                        Panel2.Visible = True
                        Label50.Text = csi.Path
                    End If
                Catch
                    Me.Cursor = Cursors.Default
                    If fg_right_mouse_button Then       'click del mouse destro aperto un file manager
                        Exit Sub
                    Else
                        ' A failed parameter read shows a message only when the right mouse button
                        ' was not the cause.
                        MessageBox.Show(StringaTesto(1036), StringaTesto(902), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End Try
            End If
        Catch ex As Exception
            ListBox1.Items.Clear()
        End Try

    End Sub


    '*** disconnessione
    Private Sub DisconnettiStrumento()
        Try
            ' The port is disposed rather than closed, and any error is swallowed so that callers
            ' can always reset the state afterwards.
            SerialPort1.Dispose()
        Catch ex As Exception

        End Try
    End Sub


    '******************************************************************************
    '*** Connessione strumento tramite seriale
    '******************************************************************************
    Private Function AvvioConnessioneSeriale() As Boolean
        Try
            ' Fixed framing of 8 data bits, no parity, two stop bits and no handshake.
            SerialPort1.DataBits = 8
            SerialPort1.Parity = System.IO.Ports.Parity.None        'None, Odd, Even, Mark, Space
            SerialPort1.StopBits = System.IO.Ports.StopBits.Two     'None, One, Two, OnePointFive
            SerialPort1.Handshake = System.IO.Ports.Handshake.None  'None
            ' DTR and RTS are set low here; ApriComunicazione raises both again before opening the
            ' port.
            SerialPort1.DtrEnable = False           			'Data Terminal Ready
            SerialPort1.RtsEnable = False					'Request to Send

            ' A read waits up to 5000 ms before timing out.
            SerialPort1.ReadTimeout = 5000					'serial port read - convalida timeout

            ' LastCOM.txt holds "port;baud", for example "COM3;115200". A missing file, a missing
            ' ";" or a baud rate that is not a number throws, and the function returns False.
            Dim StrLastCOM As String = System.IO.File.ReadAllText(DirectoryIni + "LastCOM.txt", System.Text.Encoding.ASCII) 'lettura nome della seriale
            Dim itemsLastCOM As String() = StrLastCOM.Split(";")
            itemsLastCOM(0) = itemsLastCOM(0).Trim()
            itemsLastCOM(1) = itemsLastCOM(1).Trim()
            Dim LastCOM As String = itemsLastCOM(0).Trim()      'nome della porta seriale
            Dim LastBaudRate As Integer = CInt(itemsLastCOM(1).Trim)
            SerialPort1.PortName = LastCOM					'porta di ultima connessione alla seriale
            SerialPort1.BaudRate = LastBaudRate
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

End Class
