Imports System.IO

''' <summary>
''' Texts of the user interface, by number, in the language of Variabili.Language. They are read
''' from Lang\&lt;LANG&gt;.txt beside the program (ITA, ENG, FRA, ESP): UTF-8, one text a line as
''' "number=text"; lines starting with "#" and blank lines are comments.
''' </summary>
Module Dizionario

    Private testi As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Returns the loaded text, or "" for an unknown number. Asked while nothing is loaded, it
    ''' first loads the texts of Variabili.Language; without their file it answers "".
    ''' </summary>
    Public Function StringaTesto(ByVal n As Integer) As String
        Dim testo As String = Nothing
        If testi.Count = 0 Then
            Try
                CaricaLabel()
            Catch ex As Exception
            End Try
        End If
        If testi.TryGetValue(n, testo) Then Return testo
        Return ""
    End Function

    ''' <summary>
    ''' Loads the texts of Variabili.Language. Throws when the file is missing or unreadable; the
    ''' texts loaded before stay in use.
    ''' </summary>
    Public Sub CaricaLabel()
        Dim percorso As String = Path.Combine(Startup.GetAppDir(), "Lang", Variabili.Language & ".txt")
        Dim nuovi As New Dictionary(Of Integer, String)

        For Each riga As String In File.ReadAllLines(percorso, System.Text.Encoding.UTF8)
            If riga.Trim = "" OrElse riga.TrimStart.StartsWith("#") Then Continue For
            ' The text is everything after the first "=", spaces included.
            Dim uguale As Integer = riga.IndexOf("="c)
            nuovi(CInt(riga.Substring(0, uguale).Trim)) = riga.Substring(uguale + 1)
        Next

        testi = nuovi
    End Sub

End Module
