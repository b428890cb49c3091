' Holds the program-wide state as module-level fields: settings, numeric values grouped by device
' prefixes (SMA, Inverter, Balcony, GOE, Modbus, Fronius), error counters, logging buffers and a
' set of BackgroundWorker instances. Because this is a Module, every member is shared and
' reachable without qualification from anywhere in the assembly, so code on any thread reads and
' writes the same single copy. Field initializers run once, in declaration order, when the module
' is first touched, which is when the fixed-size arrays and worker objects are created. It also
' declares Win32 entry points for a window attribute query, a tone and the power status.
Imports GARBENIX.uno.EnkyALVBDotNet
Imports System.Web.Script.Serialization
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Net.NetworkInformation
Imports System.Xml.XPath
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Partial Module MDL_Hauptmodul

    Public APP_URL As String = "https://www.solarhub.example/4a04333f3f.php"
    Public BackupColor As Color
    Public Versionsnummer As String = "Build 04APR2025.0"
    Public Ablaufdatum As Date
    Public AblaufDatumString As String = "13.12.2027"
    Public UpdateIstVerfuegbar As Boolean = False
    Public HardwareID As String
    Public UseKiosk As Integer = 1
    Public AppUploadtimer As Integer
    Public AppUploadTimerIntervall As Integer = 24
    Public BOPVAPPDATA As String
    Public BOPVAPPERRORS As Integer = 0
    Public LastButtonTag As Integer

    ''' <summary>
    ''' ALV Objekt
    ''' </summary>
    Public enkyal As New EnkyALApp
    Public IstDemo As Boolean
    Public DongleHardwareKey As Integer
    Public P1MeterWertInWatt As Double
    Public InstallierterProzessor As String
    Public BatterieModusEinmaligAusschalten As Boolean

    'WebserverInverterWerte
    Public Webserver_Templabels(35) As String
    ''' <summary>
    ''' Paired with Webserver_Templabels above: both are declared with upper bound 35, so each has
    ''' 36 slots (0 to 35) and a label and its temperature can share an index.
    ''' </summary>
    Public Webserver_Temperatures(35) As Double
    'SMAVariablen
    Public SMA_Inverter_Temperature(4) As Double
    ''' <summary>
    ''' Two-dimensional with both upper bounds 4, so it holds 5 by 5 = 25 values, each index running
    ''' 0 to 4.
    ''' </summary>
    Public SMA_String(4, 4) As Double
    Public SMA_Status_Inverter As Double
    Public SMA_BatterieTemperature As Double
    Public SMA_BatterieSpannungV As Double
    Public SMA_MultiCast_Counter As Integer
    Public SMA_MultiCast_AbrufAktiv As Boolean

    'Variablen der Inverter und Erzeuger
    Public Inverter_DCPower As Double
    Public Inverter1_DCPower As Double
    Public Inverter2_DCPower As Double
    Public Inverter3_DCPower As Double
    Public Inverter_ActivePower As Double
    Public Inverter1_ActivePower As Double
    Public Inverter2_ActivePower As Double
    Public Inverter3_ActivePower As Double
    Public Yield_Today As Double
    Public Yield_Total As Double
    Public Yield1_Today As Double
    Public Yield1_Total As Double
    Public Yield2_Today As Double
    Public Yield2_Total As Double
    Public Yield3_Today As Double
    Public Yield3_Total As Double
    Public YieldALL_Today As Double
    Public Inverter_Grid As Double
    Public Inverter1_Grid As Double
    Public Inverter2_Grid As Double
    Public Inverter3_Grid As Double
    Public Balcony_DCPower As Double
    Public Balcony1_DCPower As Double
    Public Balcony2_DCPower As Double
    Public Balcony3_DCPower As Double
    Public BalkonFehler As Boolean
    Public BalconyCommErrors As Integer
    ''' <summary>
    ''' Upper bound 4 gives five entries, indices 0 to 4.
    ''' </summary>
    Public Balcony_SOC(4) As Integer
    Public Balcony_TempSOC As Integer
    Public Inverter_Hauslast As Double
    Public Battery_SOC As Double
    Public Batterieladeleistung As Double
    Public GOE_DATAFROMGOE_ChargersName As String
    Public GOE_DATAFROMGOE_AMPERE As Integer
    ''' <summary>
    ''' Starts at -1 instead of the Integer default of 0, so the initial state is distinguishable
    ''' from a stored 0.
    ''' </summary>
    Public GOE_DATAFROMGOE_CAR As Integer = -1
    Public GOE_DATAFROMGOE_FRC As Integer
    Public GOE_DATAFROMGOE_ERR As String
    Public GOE_DATAFROMGOE_modelStatus As Integer
    Public GOE_DATAFROMGOE_PSM As Integer
    Public GOE_DATAFROMGOE_CHARGINGPOWER As Double
    Public goeMessage As String
    Public GoeCounter As Integer
    Public GOECommErrors As Integer
    Public WallboxSchaltCounter As Integer = 0

    'Daten welche in den Goe-Charger eingetragen werden
    Public GOE_DATAVONBOPV_CHARGINGPOWER As Double
    Public GOE_DATAVONBOPV_CAR As Integer
    Public GOE_SWITCHSTATUS As Integer

    Public WebserverMessage As String = ""
    Public Pullcounter As Integer
    Public Zehnertimer As Integer


    Public FroniusCommErrors As Integer

    Public StopModbus As Boolean = False
    Public ModbusCounter As Long
    Public ModbusSekundenGesamt As Double
    Public Modbus_TagUndTotalZaehler As Integer
    Public IstInModbusSchleife As Boolean
    Public ModbusProgressInProzent As Integer = 0
    Public ModbusCommErrors As Integer = 0

    Public ModbusBatteryWorkingMode As Integer
    ''' <summary>
    ''' Holds the text "unknown" until code assigns a mode string.
    ''' </summary>
    Public ModbusBatteryWorkingModeString As String = "unknown"
    ''' <summary>
    ''' Upper bound 11 gives twelve strings, indices 0 to 11.
    ''' </summary>
    Public BATTWORKINGMODE(11) As String
    Public GlobalBatStand As Integer = 0


    ''' <summary>
    ''' A single WebClientWithTimeout instance created at module initialization and shared by every
    ''' caller of NWC.
    ''' </summary>
    Public NWC As New WebClientWithTimeout

    Public FroniusActiveSignal As Boolean
    Public DeviceListWorkers As New List(Of BackgroundWorker)
    ''' <summary>
    ''' Upper bound 256 gives 257 slots, indices 0 to 256.
    ''' </summary>
    Public IPDeviceList(256) As IPListStructure
    Public DeviceIPCounter As Integer
    Public threeblocks As String = ""
    Public GlobalDeepSearch As Boolean
    Public Globaltempcount As Integer

    ''' <summary>
    ''' Every worker from here to BGW_BOPVAPP is created with progress reporting and cancellation
    ''' enabled, so ReportProgress and CancelAsync are allowed; with either flag off, the matching
    ''' call throws InvalidOperationException. WithEvents lets procedures attach to their DoWork,
    ''' ProgressChanged and RunWorkerCompleted events through Handles clauses.
    ''' </summary>
    Public WithEvents BGW_P1 As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Webserver As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Balcony As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_HuaweiModbus As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_SMAModbus As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_SMAMulticast As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_UniversalModbus As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Fronius As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Mini As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_GOE As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Sureplus As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Beep As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Logging As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_Video As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_EPEX As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
    Public WithEvents BGW_BOPVAPP As New BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}

    ''' <summary>
    ''' Upper bound 9000 gives 9001 entries, indices 0 to 9000.
    ''' </summary>
    Public EPEX(9000) As EPEXStruct
    Public UniversalInverterModbus(4) As UniversalInverterModbusStructure
    Public SmartHomeButtons(35) As SmartHomeButtonsStruct
    Public Sureplus(6) As SurePlusStruct
    Public FroniusBackupMode As Boolean


    ''' <summary>
    ''' Must stay declared above the logging arrays: initializers run in declaration order, so the
    ''' arrays below read 1440 here; if it came after them, they would be sized with 0 and get a
    ''' single element. Changing the value later does not resize the arrays.
    ''' </summary>
    Public MinuteneinesTages As Integer = 1440
    ''' <summary>
    ''' Upper bound 1440 gives 1441 entries, indices 0 to 1440. The same holds for the other arrays
    ''' sized by MinuteneinesTages.
    ''' </summary>
    Public LoggingDaten(MinuteneinesTages) As LogStructure
    Public LoggingDatenAnsicht(MinuteneinesTages) As LogStructure
    ''' <summary>
    ''' Upper bound 366 gives 367 entries, indices 0 to 366.
    ''' </summary>
    Public JahresDatenAnsicht(366) As LogStructure
    Public SPLoggingDaten(MinuteneinesTages) As SPLogStructure
    Public SPLoggingDatenAnsicht(MinuteneinesTages) As SPLogStructure
    Public Auswertungsdatum As Date = Now

    Public oImg(36) As Image

    Public AktivesVideo As Integer

    ''' <summary>
    ''' One shared StringFormat that centers text on both axes. It is reused by reference rather
    ''' than created per draw, so changing its properties affects every user.
    ''' </summary>
    Public _SF As New StringFormat With {
      .Alignment = StringAlignment.Center, 'This centers the the buttons text horizontally...
      .LineAlignment = StringAlignment.Center
    }


    ''' <summary>
    ''' Like _SF horizontally, but LineAlignment Far places the text against the far edge, the
    ''' bottom of the layout rectangle for horizontal text.
    ''' </summary>
    Public _SF1 As New StringFormat With {
    .Alignment = StringAlignment.Center, 'This centers the the buttons text horizontally...
    .LineAlignment = StringAlignment.Far
    }

    Public SommerZeitPlus As Integer

    ''' <summary>
    ''' Calls the DWM API. cbAttribute must be the byte size of RECT. The return value is an
    ''' HRESULT, where 0 means success and pvAttribute was filled.
    ''' </summary>
    <DllImport("dwmapi.dll", EntryPoint:="DwmGetWindowAttribute")>
    Public Function DwmGetWindowAttribute(hwnd As IntPtr, dwAttribute As DWMWINDOWATTRIBUTE, <Out> ByRef pvAttribute As RECT, cbAttribute As UInt32) As UInt32
    End Function

    ''' <summary>
    ''' Calls the Win32 Beep function, with the frequency in hertz and the duration in milliseconds.
    ''' The call blocks the calling thread until the tone ends and returns nonzero on success.
    ''' </summary>
    Public Declare Function Beep Lib "kernel32.dll" (dwFreq As Integer, dwDuration As Integer) As Integer

    ''' <summary>
    ''' Private, so only code inside this module can call it. The structure is passed ByRef so the
    ''' native call can fill it in place.
    ''' </summary>
    Private Declare Function GetSystemPowerStatus Lib "kernel32" (ByRef lpSystemPowerStatus As SYSTEM_POWER_STATUS) As Long

End Module
