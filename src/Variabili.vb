''' <summary>
''' Variabili globali del programma. Il modulo e' richiamato anche per nome (Variabili.X).
''' </summary>
Module Variabili

#Region "Strutture"

    ''' <summary>
    ''' Identita' dello strumento collegato, letta dalle risposte G0 e RAT.
    ''' </summary>
    Public Structure StrutturaInfoStrumento
        Public InstrModel As String
        Public InstrSubModel As String
        Public InstrFirmVer As String
        Public InstrSN As String
        Public InstrDataCal As String
        Public InstrType As String
        Public UserID As String
        ''' <summary>Indice (0-based) nella tabella model() o model_hd51().</summary>
        Public InstrCode As Integer
    End Structure

    Public Structure StrutturaStato
        Public temp_corr As Boolean
        Public user_corr As Boolean
        Public log_act As Boolean
        Public log_dil As Boolean
    End Structure

    ''' <summary>
    ''' Una grandezza del monitor (indice 0..8).
    ''' </summary>
    Public Structure StrutturaRecordMonitor
        Public label As String
        Public unitMeas As String
        Public qual As String
        Public present As Boolean
        Public val As Double
    End Structure

    ''' <summary>
    ''' Cinque campi di intestazione del file .d32 per una grandezza.
    ''' </summary>
    Public Structure StrutturaIntestazione
        Public a As String
        Public b As String
        Public c As String
        Public d As String
        Public e As String
    End Structure

#End Region

#Region "Percorsi, lingua e avvio"

    ' linea di comando "/input=" (My\Application.myapp.vb)
    Public AutoStart As String = ""
    Public RigaDiComando As String = ""

    ' DirectoryIni e DirectoryDati terminano con "\"
    Public Radice As String = ""
    Public DirectoryIni As String = ""
    Public DirectoryDati As String = ""
    ' sottocartella: Startup la antepone con DirectoryDati
    Public DirectoryMonitor As String = "Monitor"

    Public Language As String = "ITA"
    Public TimeServer As String = ""

    ' aggiornamento software (FormDownload)
    Public RemoteFile As String = ""
    Public LocalFile As String = ""

    Public Const CR As String = vbCr

    ' separatori della cultura corrente, impostati da Startup
    Public SeparatoreDecimale As String = "."
    Public SeparatoreOre As String = ""
    Public SeparatoreData As String = ""
    Public SeparatoreElenco As String = ""

#End Region

#Region "Stato programma"

    Public fg_busy As Boolean
    Public fg_about As Boolean
    Public fg_FACTORY As Boolean
    Public fg_setup As Boolean
    Public fg_monitor As Boolean
    Public fg_modifyvalue As Boolean
    Public fg_leggiSetup As Boolean
    Public fg_invioSetup As Boolean

    Public stato As StrutturaStato

    Public TextInfoStrumento As String = ""
    Public FileNomeReportVisualizza As String = ""
    Public TestoFileMonitor As String = ""
    ' -1 apertura automatica, 0 file scelto dall'utente
    Public aprFileAutomatico As Integer
    Public tempoLoadGraph As Date

    Public vect_durata_log(0) As String

#End Region

#Region "Connessione seriale"

    Public Const STRUMENTO_NON_CONNESSO As Integer = 0
    Public Const STRUMENTO_IN_CONNESSIONE As Integer = 1
    Public Const STRUMENTO_CONNESSO As Integer = 2
    ' -1 errore, 0 non connesso, 1 in connessione, 2 connesso
    Public statoConnessione As Integer = STRUMENTO_NON_CONNESSO

    Public fg_connesso As Boolean
    Public fg_StrumentoConnesso As Boolean
    Public nuovaConnessione As Boolean
    Public fg_stato_RS As Boolean
    Public fg_serialPort As Boolean
    Public fg_statoConnessione As Boolean
    Public fg_req_disconnessione As Boolean
    Public fg_serial_busy As Boolean

    Public S_portname As String = ""
    Public S_baudrate As String = ""

    ' comando inviato e risposta ricevuta
    Public DatoSpedito As String = ""
    Public DatoRicevuto As String = ""

    ' tick da 100 ms senza risposta
    Public SerialTimeOut As Integer

    ' intervallo tra due richieste SM
    Public start_Timer As Date
    Public end_Timer As Date

#End Region

#Region "Strumento"

    Public InfoStrumento As StrutturaInfoStrumento
    ' versione firmware a 10 cifre per l'intestazione .d32
    Public FirmVer As String = ""
    Public subtype_analog_output As String = ""
    ' 0 RS232, 1 RS485, 2 RS422
    Public tipoConnConfigurazione As Integer
    ' -1 non disponibile, 0 bussola off, 1 bussola on
    Public fg_bussola As Integer = -1
    Public fg_japan As Boolean

    ' modelli HD52: indice = codice - 1 (risposta G0 "&HD52 n"); i modelli con pluviometro
    ' (indici 16-23, 26, 27) finiscono con "-T", la "T" che VerificaRecord_SM e FormSetup cercano
    Public model() As String = {
        "HD52.3D",
        "HD52.C3D",
        "HD52.A",
        "HD52.C",
        "HD52.SL",
        "HD52.SV",
        "HD52.IRS",
        "HD52.IRS",
        "HD52.S2",
        "HD52.S2",
        "HD52.1S",
        "HD52.1S",
        "HD52.1S/MB",
        "HD52.1S/MB",
        "HD52.1S3D",
        "HD52.SO3D",
        "HD52.SO-T",
        "HD52.3D/W-T",
        "HD52.SO3D/W-T",
        "HD52.SO/W-T",
        "HD52.S02-T",
        "HD52.3D/S02-T",
        "HD52.3D/MB-T",
        "HD52.SV02-T",
        "HD52.S2/S02",
        "MC51",
        "HD52.SV3/W-T",
        "HD52.SV3-T",
        "HD52.C3D/S",
        "MC51 Gens"}

    ' modelli HD51: indice = codice - 1 (risposta G0 "&HD51nn"); il nome deve iniziare con "HD51"
    Public model_hd51() As String = {
        "HD51.3D",
        "HD51.C3D",
        "HD51.A",
        "HD51.C",
        "HD51.SL",
        "HD51.SV",
        "HD51.IRS",
        "HD51.IRS",
        "HD51.S2",
        "HD51.S2",
        "HD51.1S",
        "HD51.1S",
        "HD51.1S/MB",
        "HD51.1S/MB",
        "HD51.1S3D",
        "HD51.SO3D"}

#End Region

#Region "Setup strumento"

    ' comandi da inviare (FormSetup) e campi ricevuti con GP
    Public campiTx() As String
    Public campiR() As String

    Public stringaDiRiconoscimento_HD51 As String = "#HD51 CONFIGURATION FILE"
    Public stringaDiRiconoscimento_HD52 As String = "#HD52 CONFIGURATION FILE"

    ' voci dei display RS485/RS232 (MascheraMonitor)
    Public str_RS485_232() As String

    ' 0 RS232, 1 RS485, 2 RS422
    Public interfaccia_Configurazione() As String = {"RS232", "RS485", "RS422"}

    ' indirizzi: primo carattere cifra o lettera
    Public addrRS485() As String = {
        "0", "1", "2", "3", "4", "5", "6", "7", "8", "9",
        "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M",
        "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z",
        "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m",
        "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z"}
    Public addrSDI12() As String = {
        "0", "1", "2", "3", "4", "5", "6", "7", "8", "9",
        "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M",
        "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z",
        "a", "b", "c", "d", "e", "f", "g", "h", "i", "j", "k", "l", "m",
        "n", "o", "p", "q", "r", "s", "t", "u", "v", "w", "x", "y", "z"}

    ' baud rate: codice strumento 0 = 1200, 1 = 2400 ... 7 = 115200
    ' baud_NMEA(codice - 1), codici 1..7
    Public baud_NMEA() As String = {"2400", "4800", "9600", "19200", "38400", "57600", "115200"}
    ' baud_RS485(codice - 3), codici 3..7
    Public baud_RS485() As String = {"9600", "19200", "38400", "57600", "115200"}
    ' baud_RS232(codice - 3), codici 3..6
    Public baud_RS232() As String = {"9600", "19200", "38400", "57600"}
    ' baud_MODBUS(codice - 3), codici 3..7
    Public baud_MODBUS() As String = {"9600", "19200", "38400", "57600", "115200"}

    ' interfaccia(codice), codici 0..2
    Public interfaccia_NMEA() As String = {"RS232", "RS485", "RS422"}
    Public interfaccia_MODBUS() As String = {"RS232", "RS485", "RS422"}

    ' testi caricati da FormSetup (StringaTesto 1525..1530, 1540..1541)
    Public parita_NMEA(5) As String
    Public parita_MODBUS(5) As String
    Public attesa_MODBUS(1) As String

    ' fondo scala uscita analogica vento, 18 valori (5..90 m/s) per unita'
    Public AirSpeedMaxOut_ms() As String = {
        "5", "10", "15", "20", "25", "30", "35", "40", "45",
        "50", "55", "60", "65", "70", "75", "80", "85", "90"}
    Public AirSpeedMaxOut_cms() As String = {
        "500", "1000", "1500", "2000", "2500", "3000", "3500", "4000", "4500",
        "5000", "5500", "6000", "6500", "7000", "7500", "8000", "8500", "9000"}
    Public AirSpeedMaxOut_kmh() As String = {
        "18", "36", "54", "72", "90", "108", "126", "144", "162",
        "180", "198", "216", "234", "252", "270", "288", "306", "324"}
    Public AirSpeedMaxOut_knots() As String = {
        "9.7", "19.4", "29.2", "38.9", "48.6", "58.3", "68.0", "77.8", "87.5",
        "97.2", "106.9", "116.6", "126.3", "136.1", "145.8", "155.5", "165.2", "174.9"}
    Public AirSpeedMaxOut_mph() As String = {
        "11.2", "22.4", "33.6", "44.7", "55.9", "67.1", "78.3", "89.5", "100.7",
        "111.8", "123.0", "134.2", "145.4", "156.6", "167.8", "179.0", "190.1", "201.3"}

#End Region

#Region "Unita' di misura e didascalie"

    ' unita' nell'ordine dei codici strumento (codice - 1)
    Public strUmAirSpeed() As String = {"m/s", "cm/s", "km/h", "knots", "mph"}
    Public strUmTemperature() As String = {"°C", "°F"}
    Public strUmPressure() As String = {"hPa", "mmHg", "inchHg", "mmH2O", "inchH2O", "atm"}
    Public strUmTotalRainFall() As String = {"mm", "inch"}
    Public strUmRainRate() As String = {"mm/h", "inch/h"}

    ' unita' correnti (dalla risposta GP)
    Public umW As String = "m/s"
    Public umT As String = "°C"
    Public umP As String = "hPa"
    Public umTotalRainFall As String = "mm"
    Public umRainRate As String = "mm/h"
    Public um_WindAzimuth As String = ""
    Public um_RH As String = "%"
    Public um_Pyranometer As String = "W/m²"

    ' decimali visualizzati per unita' (resolution.txt)
    Public decimali_ms As Decimal
    Public decimali_cms As Decimal
    Public decimali_kmh As Decimal
    Public decimali_knots As Decimal
    Public decimali_mph As Decimal
    Public decimali_hPa As Decimal
    Public decimali_mmHg As Decimal
    Public decimali_inchHg As Decimal
    Public decimali_mmH2O As Decimal
    Public decimali_inchH2O As Decimal
    Public decimali_atm As Decimal
    Public decimali_C As Decimal
    Public decimali_F As Decimal

    ' didascalie (CaricaStringhe)
    Public strWindSpeed As String = ""
    Public strWindAzimuth As String = ""
    Public strT As String = ""
    Public strRH As String = ""
    Public strAtmPressure As String = ""
    Public strPyranometer As String = ""
    Public strWindSpeed_AVG As String = ""
    Public strWindAzimuth_AVG As String = ""
    Public strAH As String = ""
    Public strDP As String = ""
    Public strWindWrapAround As String = ""
    Public strTotalRainFall As String = ""
    Public strRainRate As String = ""

#End Region

#Region "Misure (risposta SM)"

    ' quote in metri per QFE/QNH (qfe_qnh.txt)
    Public Level_airport As Double
    Public Level_sensor As Double
    Public qfe_val As Double
    Public qnh_val As Double

    ' statistiche vento istantanee
    Public wind_min As Double
    Public wind_max As Double
    Public wind_dir_min As Double
    Public wind_dir_max As Double
    Public wind_dir_avg As Double
    Public fg_primoCampione As Boolean
    Public fg_reset_buffer As Boolean

    ' buffer circolari vento: 2 min (120 campioni) e 10 min (600 campioni)
    Public Buffer_SPEED_2min(119) As Double
    Public Buffer_DIR_2min(119) As Double
    Public Buffer_SPEED_10min(599) As Double
    Public Buffer_DIR_10min(599) As Double
    Public Head_2min As Integer
    Public Head_10min As Integer
    Public fg_Buff_2min_full As Boolean
    Public fg_Buff_10min_full As Boolean

    ' settori direzione: Range0..35 (2 min) e Range36..71 (10 min)
    Public tempo_esecuzione_2m(35) As Stopwatch
    Public tempo_esecuzione_10m(71) As Stopwatch

    ' inclinazione (Attitude)
    Public tilt_x As Decimal
    Public tilt_y As Decimal

    ' data "yy/MM/dd HH:mm:ss" dell'ultima richiesta SM e record per il monitor
    Public newDataMonitor As String = ""
    Public oldDataMonitor As String = ""
    Public NewRecord As String = ""
    ' "yyMMdd_HHmmss" per il nome del file .d32
    Public DataFile As String = ""

#End Region

#Region "Monitor"

    ' grandezze per FormSetupMonitor (MascheraMonitor)
    Public listString() As String

    ' SetupMonitor.txt: la riga di intestazione contiene "#"
    Public IntestazioneFileMonitor As String = "#HD52.3D-S SETUP MONITOR"
    ' The settings line that Startup writes when SetupMonitor.txt is missing.
    Public RigaSetupMonitorPredefinita As String = "5;1;0000;0;0.00;60.00;0;0.0;360.0;0;-40.0;60.0;0;0.0;100.0;0;600.0;1100.0;0;0;2000;0;-20.0;60.0"
    Public freqsavedata() As String = {
        "1 sec", "2 sec", "5 sec", "15 sec", "30 sec",
        "1 min", "2 min", "5 min", "15 min", "30 min", "60 min"}
    ' ore
    Public freqsavefile() As String = {"1", "2", "4", "8", "12", "24"}

    ' secondi tra due record e tra due file
    Public freqMemoRec As Integer = 5
    Public freqMemoFile As Integer = 3600
    Public iniMemoFile_Hour As Integer
    Public iniMemoFile_Min As Integer

    Public fg_FormSecondario As Boolean
    Public fg_Form_Monitor_Attivo As Boolean
    Public fg_req_end_monitor As Boolean
    Public counterCloseMonitor As Integer
    Public chiudiChildForm As Boolean
    Public fg_newData As Boolean
    Public fg_beep_monitor As Boolean
    Public fg_panel_data_monitor As Boolean = True
    Public fg_panel_monitor_monitor As Boolean

    ' intestazione del file .d32
    Public Intestazione As String = ""

    ' tabelle per grandezza (ReDim in FormStartStopMonitor), indice = indiceMonitor
    Public indiceMonitor As Integer
    Public RecordMonitor() As StrutturaRecordMonitor
    Public varTestoMonitor() As String
    Public varErrore() As String
    Public varUnitMeas() As String
    Public varMonitor() As Double
    Public varMonitorMIN() As Double
    Public varMonitorMAX() As Double
    Public varMonitorScalaMin() As Double
    Public varMonitorScalaMax() As Double
    Public varMonitorAuto() As Boolean
    Public varDecimali() As Integer
    Public counter() As Double
    Public varIntestazione() As StrutturaIntestazione
    Public varIntestazioneMIN() As StrutturaIntestazione
    Public varIntestazioneMAX() As StrutturaIntestazione

    ' canali del file .d32 in anteprima
    Public varNameMonitor() As String

#End Region

#Region "Grafico"

    Public pathXML As String = ""
    Public pathGRAPH As String = ""
    Public pathTabellaXML As String = ""
    Public dsTabella As New DataSet
    Public list0 As New ZedGraph.PointPairList

    ' nome, variabile e unita' per ogni curva
    Public strNameG() As String
    Public strVarG() As String
    Public strUnitG() As String
    Public fg_graph() As Boolean

    Public fg_error_view As Boolean
    Public fg_tabella_allarmi As Boolean
    Public fg_lampeggio As Boolean
    Public colorButton As Boolean

    ' esportazione Excel
    Public IntestazioneExcel As String = ""
    Public UserCode_setup As String = ""
    Public SerialNumber_setup As String = ""

#End Region

End Module
