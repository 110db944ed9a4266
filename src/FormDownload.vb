Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.IO
Imports System.Net

Public Class FormDownload
    ''' <summary>
    ''' Gate for closing the form: the FormClosing handler cancels every close while this is False,
    ''' so each intended close sets it to True first. A user's click on the window's close button is
    ''' refused until then.
    ''' </summary>
    Dim fg_Abort As Boolean = False
    Dim zip As New Zip
    Dim m_RemotePath As String = String.Empty
    Dim m_UpdateFileName As String = "Update.txt"
    Dim m_ErrorMessage As String = StringaTesto(1113)

    ''' <summary>
    ''' Returns True when no download is needed and startup can go on. This covers a failed check,
    ''' no newer version, or the user declining. It returns False after it has started the
    ''' background download, which UpdateFiles prepares by setting RemoteFile and LocalFile.
    ''' </summary>
    Public Function VerificaAggiornamentoSW() As Boolean
        RemotePath = "http://www.vendor.example/agg_software/HD52.3D-S/"
        UpdateFileName = "MyUpdate.dat"
        If UpdateFiles(RemotePath) = True Then
            Return True
        Else
            eseguiDownload()
            Return False
        End If
    End Function
#Region "Update"
    ''' <summary>
    ''' These delegate types let the worker thread marshal progress and completion calls onto the UI
    ''' thread through Me.Invoke.
    ''' </summary>
    Delegate Sub ChangeTextsSafe(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
    Delegate Sub DownloadCompleteSafe(ByVal cancelled As Boolean)

    ''' <summary>
    ''' Runs on the UI thread. When cancelled is True, or the request failed, it reports this and
    ''' closes the form. On success it acts only when LocalFile contains ".zip". It unpacks the
    ''' archive into the Update folder, copies AutoUpdateSW.exe over the copy in the startup folder,
    ''' and launches it with this program's command line. The labels and progress bar are reset
    ''' after those branches in every case.
    ''' </summary>
    Public Sub DownloadComplete(ByVal cancelled As Boolean)
        btnCancel.Enabled = False

        If cancelled Then
            Label4.Text = StringaTesto(1212)
            MessageBox.Show(StringaTesto(1213), StringaTesto(1214), MessageBoxButtons.OK, MessageBoxIcon.Information)
            fg_Abort = True
            Close()
        Else
            Label4.Text = StringaTesto(1206)
            If LocalFile.Contains(".zip") Then
                zip.Unzip(LocalFile, Application.StartupPath + "\Update")
                File.Copy(Application.StartupPath + "\Update\AutoUpdateSW.exe", Application.StartupPath + "\AutoUpdateSW.exe", True)
                System.Diagnostics.Process.Start(Application.StartupPath + "\AutoUpdateSW.exe", Command())
                fg_Abort = True
                Close()
            End If
        End If

        ProgressBar1.Value = 0
        Label3.Text = StringaTesto(1207)
        Label2.Text = StringaTesto(1208)
        Label4.Text = ""
    End Sub

    ''' <summary>
    ''' Byte counts are shown in KB rounded to two decimals, for example a length of 204800 shows as
    ''' 200 KB. A speed of -1 means no speed sample exists yet, which holds during the first five
    ''' reads.
    ''' </summary>
    Public Sub ChangeTexts(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer, ByVal speed As Double)
        Label3.Text = StringaTesto(1207) & Math.Round(length / 1024.0, 2) & " KB"
        Label4.Text = StringaTesto(1209) & Math.Round(position / 1024.0, 2) & " KB of " & Math.Round(length / 1024.0, 2) & "KB (" & percent & "%)"
        If speed = -1 Then
            Label2.Text = StringaTesto(1210)
        Else
            Label2.Text = StringaTesto(1211) & Math.Round(speed / 1024.0, 2) & " KB/s"
        End If
        ProgressBar1.Value = percent
    End Sub

    ''' <summary>
    ''' Copy of LocalFile taken on the UI thread before the worker starts, so the worker writes to
    ''' the path chosen at that moment.
    ''' </summary>
    Private whereToSave As String
    Private Sub eseguiDownload()
        If RemoteFile <> "" AndAlso RemoteFile.StartsWith("http://") Then
            whereToSave = LocalFile
            btnCancel.Enabled = True
            BackgroundWorker1.RunWorkerAsync()
        Else
            MessageBox.Show(StringaTesto(1204), StringaTesto(1205), MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the BackgroundWorker thread, so every UI update goes through Me.Invoke. If the
    ''' request or response fails, it shows the error and reports completion as cancelled, which
    ''' closes the form. Otherwise it streams the response into whereToSave in 4096-byte blocks.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim response As System.Net.HttpWebResponse
        Dim request As System.Net.HttpWebRequest
        Try
            request = System.Net.WebRequest.Create(RemoteFile)
            response = request.GetResponse
        Catch exc As Exception
            MessageBox.Show(StringaTesto(1200) + vbNewLine + StringaTesto(1201) + vbNewLine + StringaTesto(1202), StringaTesto(1203), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Dim d As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(d, New Object() {True})
            Exit Sub
        End Try

        Dim file_length As Long = response.ContentLength
        Dim c As New ChangeTextsSafe(AddressOf ChangeTexts)
        ' The first call shows the total size with zero progress before any bytes arrive.
        Me.Invoke(c, New Object() {file_length, 0, 0, 0})

        Dim fs As New IO.FileStream(whereToSave, IO.FileMode.Create)
        Const buffer_size As Integer = 4096
        Dim position As Integer

        Dim watch As New Stopwatch
        Dim speed As Double = -1
        Dim swcount As Integer = 0
        Dim swbytes As Integer = 0

        Do
            ' Cancellation from btnCancel is seen only here, at the top of each block, so at most
            ' one more block is read after the request.
            If Me.BackgroundWorker1.CancellationPending Then
                Exit Do
            End If

            watch.Start()


            Dim buffer(buffer_size - 1) As Byte
            Dim read As Integer = response.GetResponseStream.Read(buffer, 0, buffer_size)
            ' Worked example: after two full blocks position is 8192; with file_length 32768 the
            ' percent is 8192*100/32768 = 25.
            position += read
            ' Without a length from the server no share can be told, and 0 is shown.
            Dim percent As Int16 = If(file_length > 0, (CLng(position) * 100) / file_length, 0)
            ' Progress is posted before the end-of-stream check, so the last update reflects the
            ' full count.
            Me.Invoke(c, New Object() {file_length, position, percent, speed})

            ' A read of 0 bytes marks the end of the response stream.
            If read = 0 Then
                'Fine download!!
                Exit Do
            End If

            fs.Write(buffer, 0, read)

            watch.Stop()
            swcount += 1
            swbytes += read
            ' Speed is averaged over batches of five blocks. For example, 5 × 4096 = 20480 bytes
            ' over 100 ms gives 204800 B/s, shown as 200 KB/s. The stopwatch covers each block's
            ' read, progress call and write, and it resets after each sample.
            If swcount >= 5 Then
                speed = swbytes / (watch.ElapsedMilliseconds / 1000)
                watch.Reset()
                swcount = 0
                swbytes = 0
            End If


        Loop

        ' Both streams are closed before the cancellation branch, so the partial file is no longer
        ' open when it is deleted.
        response.GetResponseStream.Close()
        fs.Close()

        If BackgroundWorker1.CancellationPending Then
            IO.File.Delete(whereToSave)
            Dim d As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(d, New Object() {True})
        Else
            Dim d As New DownloadCompleteSafe(AddressOf DownloadComplete)
            Me.Invoke(d, New Object() {False})
        End If
    End Sub

#End Region

    ''' <summary>
    ''' When AutoStart is "True", the splash screen and update check are skipped, and the main
    ''' window opens directly. Otherwise the update check decides. On True the main window opens and
    ''' this form closes. On False the download is running, and the Close call here is refused by
    ''' FormClosing because fg_Abort is still False. This keeps the form on screen showing progress.
    ''' </summary>
    Private Sub FormDownload_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'AutoStart
        fg_busy = True
        Me.Cursor = Cursors.WaitCursor
        If Variabili.AutoStart <> "True" Then
            FormSplashScreen.Show()
            FormSplashScreen.Refresh()
            FormSplashScreen.TopMost = True
        End If

        Startup.Main()
        Me.Text = "HD52.3D-S"
        Label12.Text = StringaTesto(1198)
        Label4.Text = ""
        btnCancel.Text = StringaTesto(1145)

        If Variabili.AutoStart = "True" Then
            Me.MinimizeBox = True
            Me.Refresh()
            Try
                MDIParent1.Show()
            Catch ex As Exception
                MessageBox.Show(ex.ToString, "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
            FormSplashScreen.Close()
            fg_Abort = True
            Close()
        Else
            If VerificaAggiornamentoSW() = False Then
                Close()
            Else
                Me.MinimizeBox = True
                Me.Refresh()
                Try
                    MDIParent1.Show()
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
                FormSplashScreen.Close()
                fg_Abort = True
                Close()
            End If
        End If
        fg_busy = False
    End Sub

    ''' <summary>
    ''' Answering Yes lets the form close and asks the worker to stop. The worker then deletes the
    ''' partial file and reports completion as cancelled. Answering No keeps the form from closing.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Dim dialogo As DialogResult
        dialogo = MessageBox.Show(StringaTesto(1199), "HD52.3D-S", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If dialogo = Windows.Forms.DialogResult.Yes Then
            fg_Abort = True
            Me.BackgroundWorker1.CancelAsync()
        Else
            fg_Abort = False
        End If
    End Sub

    ''' <summary>
    ''' An empty RemotePath reuses the stored path, and any other value replaces it. The return
    ''' value follows VerificaAggiornamentoSW: True means skip the download, and False means
    ''' RemoteFile and LocalFile were set.
    ''' </summary>
    Public Function UpdateFiles(Optional ByVal RemotePath As String = "") As Boolean
        Dim ret As Boolean = False
        Dim ApplicationName As String = System.Reflection.Assembly.GetEntryAssembly.GetName.Name
        Dim deleteExt As String = ".ToDelete"

        If RemotePath = "" Then
            RemotePath = m_RemotePath
        Else
            m_RemotePath = RemotePath
        End If
        Dim remoteUpdateFile As String = RemotePath
        Dim myWebclient As New Net.WebClient
        Dim nome As String
        Dim updateText1, updateText2 As String, det1(), det2() As String

        Try                     'VERIFICA AGGIORNAMENTO FILE

            ' Cancella i "Old"
            If Directory.Exists(Application.StartupPath & "\Update") Then
                ' The Update folder is removed with its contents and then recreated empty on each
                ' check.
                Directory.Delete(Application.StartupPath & "\Update", True)
            End If

            If Directory.Exists(Application.StartupPath & "\Update") = False Then
                Directory.CreateDirectory(Application.StartupPath & "\Update")
            End If
            nome = Dir(Application.StartupPath & "\*" & deleteExt)

            ' Files in the startup folder ending in ".ToDelete" are removed one by one. A failure
            ' on any single file is ignored, so the loop continues with the next name from Dir().
            Do While Not nome = ""
                Try

                    System.IO.File.Delete(Application.StartupPath & "\" & nome)
                Catch ex As Exception
                End Try
                nome = Dir()
            Loop

            updateText1 = myWebclient.DownloadString(remoteUpdateFile + UpdateFileName)
            updateText1 = Replace(updateText1, vbLf, "")
            det1 = Split(updateText1, vbCr)
            updateText1 = ""
            For Each det In det1
                If InStr(det, "'") <> 0 Then   ' Remove comments
                    det = Strings.Left(det, InStr(det, "'") - 1)
                End If
                If det.Trim() <> "" Then
                    If updateText1 <> "" Then updateText1 = updateText1 & vbCr
                    updateText1 = updateText1 & det.Trim()
                End If
            Next
        Catch exc As Exception
            ' Any failure in this first block, including a failed manifest download, skips the
            ' update and lets startup continue.
            ret = True
            Return ret
        End Try

        Try                     'VERIFICA AGGIORNAMENTO PROGRAMMA HD52.3D-S

            nome = Dir(Application.StartupPath & "\Update\*" & deleteExt)
            Do While Not nome = ""
                Try
                    System.IO.File.Delete(Application.StartupPath & "\Update\" & nome)
                Catch ex As Exception
                End Try
                nome = Dir()
            Loop

            'recover latest file - verifica l'aggiornamento  software HD52.3D-S
            updateText2 = myWebclient.DownloadString(remoteUpdateFile + UpdateFileName)

            updateText2 = Replace(updateText2, Chr(10), "")
            det2 = Split(updateText2, Chr(13))
            updateText2 = ""
            For Each det In det2
                If InStr(det, "'") <> 0 Then   ' Remove comments
                    det = Strings.Left(det, InStr(det, "'") - 1)
                End If
                If det.Trim() <> "" Then
                    If updateText2 <> "" Then updateText2 = updateText2 & vbCr
                    updateText2 = updateText2 & det.Trim()
                End If
            Next
            det2 = Split(updateText2, Chr(13))
            ' Compare versions

            Dim deta = Split(det2(0), ";")  'legge la prima riga del file MyUpdate.dat che contiene il nome del file zip aggiornamento della HD52.3D-S e la versione
            ' The second field of the first manifest line is the offered version, and it is
            ' compared with the running program's ProductVersion through GetVersion.
            If GetVersion(deta(1)) > GetVersion(Application.ProductVersion) Then
                Dim dialogo As DialogResult
                dialogo = MessageBox.Show(StringaTesto(1114) & "HD52.3D-S" & StringaTesto(1115), "HD52.3D-S", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If dialogo = Windows.Forms.DialogResult.Yes Then

                    FormSplashScreen.Close()
                    Me.Show()
                    Me.Refresh()

                    For Each det In det2
                        det1 = Split(det, ";")
                        Dim deleteFile As Boolean = False
                        Dim addFile As Boolean = False

                        ' Destination File Name
                        Dim otherName = Application.StartupPath & "\Update\" & Now.TimeOfDay.TotalMilliseconds
                        ' Name to download
                        Dim upDateName = Application.StartupPath & "\Update\" & det1(0).Trim()
                        ' Check esistenza file
                        Dim fileExists = IO.File.Exists(upDateName)
                        ' Each entry is "name" or "name;field". One field marks it to add.
                        ' "delete" deletes if the file exists. "?" adds only if the file is
                        ' missing. Any other field is a version compared with the existing file's
                        ' four-part version, adding and deleting when the offered one is higher.
                        If det1.Length = 1 Then
                            addFile = True
                            deleteFile = fileExists
                        ElseIf det1(1).Trim() = "delete" Then
                            deleteFile = fileExists
                        ElseIf det1(1).Trim() = "?" Then
                            addFile = Not fileExists
                        Else
                            If fileExists Then
                                Dim realVer As FileVersionInfo

                                realVer = FileVersionInfo.GetVersionInfo(upDateName)
                                addFile = (GetVersion(det1(1).Trim()) > GetVersion(realVer.FileMajorPart & "." & realVer.FileMinorPart & "." & realVer.FileBuildPart & "." & realVer.FilePrivatePart))
                                deleteFile = addFile
                            Else
                                addFile = True
                            End If
                        End If
                        'Esempio: RemotePath + "HD52.3D-S_Ver_1058.zip"
                        RemoteFile = RemotePath & det1(0).Trim()
                        LocalFile = upDateName
                        ret = False
                        Return ret
                    Next
                Else
                    FormSplashScreen.Refresh()
                    ret = True
                    Return ret
                End If
            Else
                ret = True
                Return ret
            End If

        Catch exc As Exception          'MAI CASO NON ESISTE ALCUN FILE ON-LINE
            ' Reached when the second manifest read, or a field lookup such as deta(1), fails. The
            ' stored ErrorMessage is shown, and startup continues.
            MessageBox.Show(m_ErrorMessage, "HD52.3D-S", MessageBoxButtons.OK, MessageBoxIcon.Warning)     'recover latest file failed
            ret = True
            Return ret
        End Try
        Return ret

    End Function
    Public Property RemotePath() As String
        Get
            Return m_RemotePath
        End Get
        Set(ByVal Value As String)
            m_RemotePath = Value
        End Set
    End Property
    Public Property UpdateFileName() As String
        Get
            Return m_UpdateFileName
        End Get
        Set(ByVal Value As String)
            m_UpdateFileName = Value
        End Set
    End Property
    Public Property ErrorMessage() As String
        Get
            Return m_ErrorMessage
        End Get
        Set(ByVal Value As String)
            m_ErrorMessage = Value
        End Set
    End Property
    Private Function GetVersion(ByVal Version As String) As String
        Dim deta = Split(Version, ".")
        Return String.Format("{0:00000}{1:00000}{2:00000}{3:00000}", Int(deta(0)), Int(deta(1)), Int(deta(2)), Int(deta(3)))
    End Function

    ''' <summary>
    ''' Closing is refused while fg_Abort is False. Otherwise the wait cursor set at load is
    ''' restored.
    ''' </summary>
    Private Sub FormDownload_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        If fg_Abort = False Then
            e.Cancel = True
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
End Class
