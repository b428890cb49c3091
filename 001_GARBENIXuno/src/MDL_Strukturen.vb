Imports System.Runtime.InteropServices

''' <summary>
''' Data structures of the program: price hours, Modbus presets, smart-home slots, surplus rules,
''' log rows, the device list and the Win32 types of the declarations in MDL_Hauptmodul.
''' </summary>
Partial Module MDL_Hauptmodul

    ''' <summary>
    ''' One hour of the day-ahead market, stored at index DayOfYear*24+Hour.
    ''' </summary>
    <Serializable()> Public Structure EPEXStruct
        Public start_timestamp As Date
        Public end_timestamp As Date
        Public marketprice As Double
        Public average_marketprice As Double
        Public ranking As Double
        Public HilfsWert As Double
        Public unit As String
    End Structure

    ''' <summary>
    ''' Register preset of a Universal Modbus inverter. FORMAT_: 0 signed 16, 1 unsigned 16,
    ''' 2 signed 32, 3 unsigned 32; MULTI_ is the divisor of the raw value.
    ''' </summary>
    <Serializable()> Public Structure UniversalInverterModbusStructure
        Public PauseZwischenIDAbfragen As Integer
        ''' <summary>
        ''' Each measured value uses four fields: a register, a format code, a divisor and an active
        ''' flag. For example, a raw 2345 with a divisor of 10 gives 234.5.
        ''' </summary>
        Public REG_BatterySOC As Integer
        Public FORMAT_BatterySOC As Integer
        Public MULTI_BatterySOC As Double
        Public ACTIV_BatterySOC As Boolean
        Public REG_SmartMeter As Integer
        Public FORMAT_SmartMeter As Integer
        Public MULTI_SmartMeter As Double
        Public ACTIV_SmartMeter As Boolean
        Public REG_DC As Integer
        Public FORMAT_DC As Integer
        Public MULTI_DC As Double
        Public ACTIV_DC As Boolean
        Public REG_AC As Integer
        Public FORMAT_AC As Integer
        Public MULTI_AC As Double
        Public ACTIV_AC As Boolean
        Public REG_TAG As Integer
        Public FORMAT_TAG As Integer
        Public MULTI_TAG As Double
        Public ACTIV_TAG As Boolean
        Public REG_TOTAL As Integer
        Public FORMAT_TOTAL As Integer
        Public MULTI_TOTAL As Double
        Public ACTIV_TOTAL As Boolean
    End Structure

    ''' <summary>
    ''' One smart-home slot. The logger reads Smartmeter, Temperatur, Temperatur1 and eingeschaltet
    ''' of slots 0 to 35 into one SPLogStructure row per minute.
    ''' </summary>
    <Serializable()> Public Structure SmartHomeButtonsStruct
        Public Name As String
        Public IP_HTTPURL As String
        Public buttontext As String
        Public buttonSubtext As String
        Public Buttonfarbe As String
        Public Buttonicon As String
        Public ReoLinkLogin As String
        Public ReoLinkPassword As String
        Public Kanal As Integer
        Public DeviceType As Integer
        Public ErrorCounter As Integer
        Public aktiv As Boolean
        Public eingeschaltet As Boolean
        Public SmartmeterAvailable As Boolean
        Public SmartmeterBig As Boolean
        Public TemperaturAvailable As Boolean
        Public TempperaturBig As Boolean
        Public SchaltenVerboten As Boolean
        ''' <summary>
        ''' These three measured values and the switch state are what the smart-home log keeps; the
        ''' other fields are not logged.
        ''' </summary>
        Public Smartmeter As Double
        Public Temperatur As Double
        Public Temperatur1 As Double
    End Structure

    ''' <summary>
    ''' The allowed times are kept as strings; no parsing of them is shown here.
    ''' </summary>
    <Serializable()> Public Structure SurePlusStruct
        Public Name As String
        Public IP As String
        Public AllowedFrom As String
        Public AllowedTo As String
        Public DeviceType As Integer
        Public Kanal As Integer
        Public SurePlusMode As Integer
        Public BattConditionOn As Integer
        Public BattConditionOff As Integer
        Public PriceRanking As Integer
        Public ConnectionErrors As Integer
        Public MinimumRuntime As Double
        Public EnergyRequiredDC As Double
        Public EnergyRequiredGrid As Double
        Public IstEingeschaltet As Boolean
        Public LastSwitchOnTime As Date
    End Structure

    ''' <summary>
    ''' One minute of the day log (or one day of the year view).
    ''' </summary>
    <Serializable()> Public Structure LogStructure
        Public Balcony As Double
        Public Balcony1 As Double
        Public Balcony2 As Double
        Public BatterySOC As Double
        Public DCGesamtLeistung As Double
        ''' <summary>
        ''' FromGrid is written as a value of at most 0 and ToGrid as a value of at least 0, so the
        ''' two are never non-zero in the same minute.
        ''' </summary>
        Public FromGrid As Double
        Public ToGrid As Double
        Public FroniusAutonomy As Double
        Public FroniusSelfConsumption As Double
        Public HouseLoad As Double
        Public InverterPower1 As Double
        Public InverterPower2 As Double
        Public InverterPower3 As Double
        ''' <summary>
        ''' The PV arrays stay Nothing unless string recording was on for that minute; when filled,
        ''' only indices 1 to 8 hold values.
        ''' </summary>
        Public PV1Volt() As Double
        Public PV2Volt() As Double
        Public PV3Volt() As Double
        Public PV1Ampere() As Double
        Public PV2Ampere() As Double
        Public PV3Ampere() As Double
        ''' <summary>
        ''' Nothing in the logging code sets this flag, so logged rows keep False.
        ''' </summary>
        Public Schonberechnet As Boolean
    End Structure

    ''' <summary>
    ''' One minute of the smart-home log, indexed by smart-home slot.
    ''' </summary>
    <Serializable()> Public Structure SPLogStructure
        ''' <summary>
        ''' Index i of each array belongs to smart-home slot i; rows of minutes that were never
        ''' logged can hold Nothing here until the view fills them with zero rows.
        ''' </summary>
        Public Watt() As Double
        Public Temperatur() As Double
        Public Temperatur1() As Double
        Public Eingeschaltet() As Boolean
    End Structure

    ''' <summary>
    ''' Unlike the structures above, this one is not marked Serializable.
    ''' </summary>
    Public Structure IPListStructure
        Public IP As String
        Public HostName As String
        Public MAC As String
        Public Response As String
    End Structure

    ''' <summary>
    ''' NotInUse is the only member, with the value 0.
    ''' </summary>
    Public Enum JsonDevices
        NotInUse = 0
    End Enum

    ''' <summary>
    ''' A sequential layout keeps the four integers in the order of the Win32 RECT, so the structure
    ''' can be passed to the native declarations.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Public Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    ''' <summary>
    ''' The underlying type is UInteger; the value 9 selects the extended frame bounds attribute of
    ''' the DWM API.
    ''' </summary>
    Public Enum DWMWINDOWATTRIBUTE As UInteger
        DWMWA_EXTENDED_FRAME_BOUNDS = 9
    End Enum

    ''' <summary>
    ''' Four bytes followed by two integers, in sequential order, match the native layout that the
    ''' power-status call fills.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> Public Structure SYSTEM_POWER_STATUS
        Public ACLineStatus As Byte
        Public BatteryFlag As Byte
        Public BatteryLifePercent As Byte
        Public SystemStatusFlag As Byte
        Public BatteryLifeTime As Integer
        Public BatteryFullLifeTime As Integer
    End Structure

End Module

''' <summary>
''' WebClient whose requests give up after Timeout milliseconds.
''' </summary>
Public Class WebClientWithTimeout
    Inherits Net.WebClient

    ''' <summary>
    ''' Given in milliseconds and read each time a request is created, so a change affects only
    ''' later requests.
    ''' </summary>
    Public Property Timeout As Integer = 5000

    ''' <summary>
    ''' Every request the client creates passes through here, so each request gets the current
    ''' Timeout; WebRequest.Timeout governs synchronous calls.
    ''' </summary>
    Protected Overrides Function GetWebRequest(address As Uri) As Net.WebRequest
        Dim request As Net.WebRequest = MyBase.GetWebRequest(address)
        request.Timeout = Timeout
        Return request
    End Function
End Class
