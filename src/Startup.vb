' Prepares the application's run-time settings at start-up by reading text files from a settings
' folder into module-level globals, creating any missing file with default content first. Main
' only calls Inizializzazioni, which follows a fixed order: it derives the drive root from the
' application folder, reads the settings folder from a file beside the executable, writes the
' defaults, then loads language, data folder, monitor folder, pressure levels, display decimals
' and culture separators. Each later step depends on DirectoryIni and Radice, which are set first.
Imports System.IO
Imports System.Data.OleDb
Imports System.Globalization
Imports System.Text
Imports System

Module Startup

    Function Main() As Boolean
        Inizializzazioni()

        Return Nothing
    End Function

    ''' <summary>
    ''' The returned base folder is joined straight to a file name in Inizializzazioni, so it is
    ''' expected to end with a backslash.
    ''' </summary>
    Function GetAppDir() As String
        'Ottieni directory applicazione 
        Return AppDomain.CurrentDomain.SetupInformation.ApplicationBase
    End Function

    Sub Inizializzazioni()
        Dim Appdir As String
        Dim a() As String
        Dim FileIni As String
        Appdir = GetAppDir()
        a = Split(Appdir, "\")
        ' Radice is the text before the first backslash, e.g. "C:\Programs\App\" gives "C:", and
        ' it roots every default path below.
        Radice = a(0)

        'Imposta percorso file setup utente.txt
        FileIni = Appdir & "HD52.3D-S.txt"
        ' On first run, a one-line file pointing to Radice\HD52.3D-S\ is written before it is read
        ' back.
        If Not System.IO.File.Exists(FileIni) Then
            System.IO.File.WriteAllText(FileIni, "EXCHANGEPATH=" & Radice & "\HD52.3D-S\", System.Text.Encoding.ASCII)
        End If
        Dim barRead2 As String = System.IO.File.ReadAllText(FileIni, System.Text.Encoding.ASCII)
        barRead2 = barRead2.Trim
        ' Stripping the key leaves the bare path, e.g. "EXCHANGEPATH=C:\HD52.3D-S\" gives
        ' "C:\HD52.3D-S\"; file names are appended with no separator, so the path must keep its
        ' trailing backslash.
        barRead2 = barRead2.Replace("EXCHANGEPATH=", "")
        barRead2 = barRead2.Trim()
        DirectoryIni = barRead2

        'crea cartella se non esiste
        If Not System.IO.Directory.Exists(DirectoryIni) Then
            System.IO.Directory.CreateDirectory(DirectoryIni)
        End If
        If Not System.IO.Directory.Exists(DirectoryIni & "\graph") Then
            System.IO.Directory.CreateDirectory(DirectoryIni & "\graph")
        End If

        If Not File.Exists(DirectoryIni & "DirUser.txt") Then
            File.WriteAllText(DirectoryIni & "DirUser.txt", "USERPATH=" & Radice & "\Galdetix\HD52.3D-S\", System.Text.Encoding.ASCII)
        End If

        'Language
        If Not File.Exists(DirectoryIni & "Language.txt") Then
            File.WriteAllText(DirectoryIni & "Language.txt", "ITA" & CR, System.Text.Encoding.ASCII)
        End If

        Try
            ' A read failure falls back to ITA; the trimmed text becomes the language code.
            Language = (File.ReadAllText(DirectoryIni & "Language.txt", System.Text.Encoding.ASCII)).Trim
        Catch ex2 As System.Exception
            Language = "ITA"
        End Try
        Try
            ' If loading labels fails for the chosen language, it is retried once with ITA; a
            ' second failure is not caught.
            Dizionario.CaricaLabel()
        Catch ex2 As System.Exception
            Language = "ITA"
            Dizionario.CaricaLabel()
        End Try

        'server time
        If Not File.Exists(DirectoryIni & "TimeServer.txt") Then
            File.WriteAllText(DirectoryIni & "TimeServer.txt", "False|tick.usno.navy.mil", System.Text.Encoding.ASCII)
        End If

        If Not File.Exists(DirectoryIni & "View.txt") Then
            File.WriteAllText(DirectoryIni & "View.txt", True & System.Environment.NewLine, System.Text.Encoding.ASCII)
        End If

        If Not File.Exists(DirectoryIni & "License_ITA.txt") Then
            File.WriteAllText(DirectoryIni & "License_ITA.txt", "", System.Text.Encoding.ASCII)
        End If

        If Not File.Exists(DirectoryIni & "License_ENG.txt") Then
            File.WriteAllText(DirectoryIni & "License_ENG.txt", "", System.Text.Encoding.ASCII)
        End If

        If Not File.Exists(DirectoryIni & "ColorList.txt") Then
            File.WriteAllText(DirectoryIni & "ColorList.txt", "-65536,-16776961,-16744448,-5952982,-2987746,-6632142,-8355840,-4343957,-6270419,-1120086,-3308225,-2968436,-989556,-4684277,-8388608,-9728477,-10496,-16728065,-65281,-38476,-6943,-12525360,-40121,-2180985,-13447886,-8355712,-65281,-16,-7114533,-744352,-12156236", System.Text.Encoding.ASCII)
        End If
        If Not File.Exists(DirectoryIni & "ColorGraph.txt") Then
            File.WriteAllText(DirectoryIni & "ColorGraph.txt", "-1,-16777216", System.Text.Encoding.ASCII)
        End If
        If Not File.Exists(DirectoryIni & "LastCOM.txt") Then
            File.WriteAllText(DirectoryIni & "LastCOM.txt", "COM1;" & (115200).ToString & System.Environment.NewLine, System.Text.Encoding.ASCII)
        End If

        'periodo refresh
        If Not File.Exists(DirectoryIni & "SetupMonitor.txt") Then
            ' The file holds a header line followed by one default setup row.
            Dim rigasetup As String = IntestazioneFileMonitor & vbNewLine & RigaSetupMonitorPredefinita
            File.WriteAllText(DirectoryIni & "SetupMonitor.txt", rigasetup, System.Text.Encoding.ASCII)
        End If

        'legge percorso dati
        DirectoryDati = File.ReadAllText(DirectoryIni & "DirUser.txt", System.Text.Encoding.ASCII)
        DirectoryDati = DirectoryDati.Trim()
        DirectoryDati = DirectoryDati.Replace("USERPATH=", "")
        DirectoryDati = DirectoryDati.Trim()

        ' When the data folder is missing it is created, and DirUser.txt keeps the path just read.
        ' An empty path takes the default below.
        If DirectoryDati <> "" AndAlso Not System.IO.Directory.Exists(DirectoryDati) Then
            System.IO.Directory.CreateDirectory(DirectoryDati)
            File.WriteAllText(DirectoryIni & "DirUser.txt", "USERPATH=" & DirectoryDati, System.Text.Encoding.ASCII)
        End If
        'directory predefinita
        If DirectoryDati = "" Then
            DirectoryDati = Radice & "\Galdetix\HD52.3D-S\"
        End If

        'directory monitoraggio dati
        DirectoryMonitor = DirectoryDati & DirectoryMonitor
        'crea cartella se non esiste
        If Not System.IO.Directory.Exists(DirectoryMonitor) Then
            System.IO.Directory.CreateDirectory(DirectoryMonitor)
        End If

        'QFE QNH
        If Not File.Exists(DirectoryIni & "qfe_qnh.txt") Then
            ' The file holds two numbers in hundredths separated by a semicolon.
            File.WriteAllText(DirectoryIni & "qfe_qnh.txt", "100000;3000")
        End If
        Dim QFE As String = ""
        QFE = File.ReadAllText(DirectoryIni & "qfe_qnh.txt")
        QFE = QFE.Trim
        'separa stringhe
        Dim b() As String
        b = Split(QFE, ";")
        ' Dividing by 100 turns the default "100000;3000" into 1000 and 30; parsing uses the
        ' current culture, and fewer than two fields raises an index error.
        Level_airport = CDbl(Convert.ToDecimal(b(0))) / 100
        Level_sensor = CDbl(Convert.ToDecimal(b(1))) / 100
        'resolution
        If Not File.Exists(DirectoryIni & "resolution.txt") Then
            ' Thirteen decimal counts, one per unit, in the fixed order read below.
            File.WriteAllText(DirectoryIni & "resolution.txt", "2;0;1;1;1;1;1;1;1;1;1;1;2")
        End If
        Dim resolution As String = ""
        resolution = File.ReadAllText(DirectoryIni & "resolution.txt")
        resolution = resolution.Trim
        'separa stringhe
        Dim c() As String
        c = Split(resolution, ";")
        ' Field positions map to units from m/s through °F; with the default, m/s and °F get 2
        ' decimals, cm/s gets 0, and the rest 1, while a missing field raises an index error.
        decimali_ms = Convert.ToDecimal(c(0))
        decimali_cms = Convert.ToDecimal(c(1))
        decimali_kmh = Convert.ToDecimal(c(2))
        decimali_knots = Convert.ToDecimal(c(3))
        decimali_mph = Convert.ToDecimal(c(4))
        decimali_hPa = Convert.ToDecimal(c(5))
        decimali_mmHg = Convert.ToDecimal(c(6))
        decimali_inchHg = Convert.ToDecimal(c(7))
        decimali_mmH2O = Convert.ToDecimal(c(8))
        decimali_inchH2O = Convert.ToDecimal(c(9))
        decimali_atm = Convert.ToDecimal(c(10))
        decimali_C = Convert.ToDecimal(c(11))
        decimali_F = Convert.ToDecimal(c(12))

        'separatore personalizzabile
        SeparatoreDecimale = System.Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator
        SeparatoreOre = System.Globalization.DateTimeFormatInfo.CurrentInfo.TimeSeparator
        SeparatoreData = System.Globalization.DateTimeFormatInfo.CurrentInfo.DateSeparator
        SeparatoreElenco = System.Globalization.CultureInfo.CurrentCulture.TextInfo.ListSeparator

    End Sub

End Module
