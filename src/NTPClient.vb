Imports System.Net
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

''' <summary>
''' Asks a time server for the time by SNTP (UDP port 123) and can set the PC clock from it.
''' MDIParent1 calls it at start when TimeServer.txt holds "True|host".
''' </summary>
Public Class NTPClient

    Private TimeServer As String

    <StructLayout(LayoutKind.Sequential)> _
    Private Structure SYSTEMTIME
        Public wYear As Short
        Public wMonth As Short
        Public wDayOfWeek As Short
        Public wDay As Short
        Public wHour As Short
        Public wMinute As Short
        Public wSecond As Short
        Public wMilliseconds As Short
    End Structure

    <DllImport("kernel32.dll", SetLastError:=True)> _
    Private Shared Function SetSystemTime(ByRef st As SYSTEMTIME) As Boolean
    End Function

    Public Sub New(ByVal host As String)
        TimeServer = host
    End Sub

    ''' <summary>
    ''' Sends one SNTP request and reads the server's transmit time. With updateSystemTime True
    ''' the system clock is set to it. Every failure (name lookup, no answer within 5 s, clock
    ''' not settable) is raised to the caller.
    ''' </summary>
    Public Sub Connect(ByVal updateSystemTime As Boolean)
        Dim richiesta(47) As Byte
        ' LI = 0, version 3, mode 3 (client).
        richiesta(0) = &H1B

        Dim risposta() As Byte
        Dim client As New UdpClient()
        Try
            client.Client.ReceiveTimeout = 5000
            client.Connect(TimeServer, 123)
            client.Send(richiesta, richiesta.Length)
            Dim remoto As IPEndPoint = Nothing
            risposta = client.Receive(remoto)
        Finally
            client.Close()
        End Try

        If risposta.Length < 48 Then
            Throw New Exception("SNTP: short reply from " & TimeServer)
        End If

        ' Transmit timestamp: seconds since 1900-01-01 UTC at offset 40 and the fraction of a
        ' second at offset 44, both in network byte order.
        Dim secondi As Double = LeggiUInt32(risposta, 40)
        Dim frazione As Double = LeggiUInt32(risposta, 44)
        ' A timestamp with the top bit clear belongs to the era that starts in 2036.
        If secondi < 2147483648.0 Then secondi = secondi + 4294967296.0
        Dim millisecondi As Double = secondi * 1000.0 + frazione * 1000.0 / 4294967296.0
        Dim ora As DateTime = New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddMilliseconds(millisecondi)

        If updateSystemTime Then
            Dim st As SYSTEMTIME
            st.wYear = CShort(ora.Year)
            st.wMonth = CShort(ora.Month)
            st.wDayOfWeek = CShort(ora.DayOfWeek)
            st.wDay = CShort(ora.Day)
            st.wHour = CShort(ora.Hour)
            st.wMinute = CShort(ora.Minute)
            st.wSecond = CShort(ora.Second)
            st.wMilliseconds = CShort(ora.Millisecond)
            ' SetSystemTime takes UTC. Without the right to change the clock it returns False.
            If Not SetSystemTime(st) Then
                Throw New System.ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
            End If
        End If
    End Sub

    Private Shared Function LeggiUInt32(ByVal dati() As Byte, ByVal offset As Integer) As Double
        Return CDbl(dati(offset)) * 16777216.0 + CDbl(dati(offset + 1)) * 65536.0 + CDbl(dati(offset + 2)) * 256.0 + CDbl(dati(offset + 3))
    End Function

End Class
