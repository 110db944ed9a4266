Imports System.Collections.Concurrent
Imports System.Threading

' Runs the program's forms as the program joins them: on one thread of their own (the GUI
' thread), with the Windows Forms message queue pumped while a test waits, message boxes answered
' as a user would, and the instrument stand-in (stubs/instrument) started on a serial port name.
Public Module Gui

    ' The program's main window, its default instance as the program's own code uses it.
    Public ReadOnly Property Main As MDIParent1
        Get
            Return HD52_3D_S.My.MyProject.Forms.MDIParent1
        End Get
    End Property

    Private ReadOnly coda As New BlockingCollection(Of Action)
    Private filo As Thread

    ' Runs the action on the GUI thread and waits for it; its exception is raised here.
    Public Sub Esegui(ByVal azione As Action)
        If filo Is Nothing Then
            AttendiDisplay()
            filo = New Thread(Sub()
                                  For Each a In coda.GetConsumingEnumerable()
                                      a()
                                  Next
                              End Sub)
            filo.IsBackground = True
            filo.SetApartmentState(ApartmentState.STA)
            filo.Start()
        End If
        Dim errore As Exception = Nothing
        Using fatto As New ManualResetEventSlim(False)
            coda.Add(Sub()
                         Try
                             azione()
                         Catch ex As Exception
                             errore = ex
                         Finally
                             fatto.Set()
                         End Try
                     End Sub)
            fatto.Wait()
        End Using
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
    End Sub

    ' Windows Forms fails for good in a process that finds no X server, so the first use waits
    ' until the display answers (a new Xvfb may need a moment).
    Private Sub AttendiDisplay()
        For i = 1 To 100
            Using p = Process.Start(New ProcessStartInfo("xdotool", "getdisplaygeometry") With {
                                    .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                p.WaitForExit()
                If p.ExitCode = 0 Then Return
            End Using
            Thread.Sleep(200)
        Next
    End Sub

    ' On the GUI thread: pumps the message queue until the condition holds or the time runs out.
    Public Function Attendi(ByVal condizione As Func(Of Boolean), Optional ByVal ms As Integer = 15000) As Boolean
        Dim fine As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If condizione() Then Return True
            Thread.Sleep(20)
        Loop While Now < fine
        Return False
    End Function

    Public Sub Pompa(ByVal ms As Integer)
        Attendi(Function() False, ms)
    End Sub

End Module

' Answers the program's message boxes: each box shown gets the next queued answer ("Yes", "No",
' "OK", "Cancel"), or "OK" when none is queued; the texts shown are kept.
Public Class Dialoghi
    Implements IDisposable

    Public ReadOnly Visti As New List(Of String)
    Private ReadOnly risposte As New Queue(Of String)
    Private WithEvents orologio As New System.Windows.Forms.Timer With {.Interval = 200}

    Public Sub New(ParamArray ByVal risposte() As String)
        For Each r In risposte
            Me.risposte.Enqueue(r)
        Next
        orologio.Start()
    End Sub

    Private Sub orologio_Tick(sender As Object, e As EventArgs) Handles orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.GetType().FullName.Contains("MessageBoxForm") Then Continue For
            Dim testo = String.Join(" ", Tutti(f).OfType(Of Label).Select(Function(l) l.Text))
            If testo = "" Then testo = TestoInterno(f)
            Visti.Add(testo)
            Dim risposta = If(risposte.Count > 0, risposte.Dequeue(), "OK")
            Dim b = Tutti(f).OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = risposta)
            If b Is Nothing Then b = Tutti(f).OfType(Of Button).First()
            b.PerformClick()
        Next
    End Sub

    Friend Shared Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Tutti(x)))
    End Function

    ' Mono's message box paints its text itself; it keeps it in a field.
    Private Shared Function TestoInterno(ByVal f As Form) As String
        Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(campo Is Nothing, "", CStr(campo.GetValue(f)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        orologio.Stop()
        orologio.Dispose()
    End Sub
End Class

' The instrument stand-in, started on its own serial port name for the test; it logs each command
' and its reply ("cmd -> reply") to a file of its own.
Public Class Strumento
    Implements IDisposable

    Public ReadOnly Porta As String
    Public ReadOnly Registro As String = Path.Combine(Path.GetTempPath(), "hd52tests", Guid.NewGuid().ToString("N") & ".log")
    Private ReadOnly processo As Process

    Public Sub New(ByVal argomenti As String, Optional ByVal porta As String = "/dev/ttyUSB9")
        Me.Porta = porta
        Directory.CreateDirectory(Path.GetDirectoryName(Registro))
        Dim script = Path.Combine(TestEnv.Radice(), "stubs", "instrument", "hd52_instrument.py")
        Dim psi As New ProcessStartInfo("python3", """" & script & """ --port " & porta & " --log """ & Registro & """ " & argomenti) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        processo = Process.Start(psi)
        processo.StandardOutput.ReadLine()
    End Sub

    ' The lines logged so far.
    Public Function Righe() As String()
        Return File.ReadAllLines(Registro)
    End Function

    ' The fields of each SM record sent so far.
    Public Function RecordSM() As IEnumerable(Of String())
        Return Righe().Where(Function(r) r.StartsWith("SM -> ")).Select(Function(r) r.Substring(6).Split(";"c))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        processo.Dispose()
        If File.Exists(Porta) Then File.Delete(Porta)
    End Sub
End Class
