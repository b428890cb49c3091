Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Automatische My.Settings-Speicherfunktion"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ButtonVerhalten_DCPower() As Integer
            Get
                Return CType(Me("ButtonVerhalten_DCPower"),Integer)
            End Get
            Set
                Me("ButtonVerhalten_DCPower") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ButtonVerhalten_BATT() As Integer
            Get
                Return CType(Me("ButtonVerhalten_BATT"),Integer)
            End Get
            Set
                Me("ButtonVerhalten_BATT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property AkkuGroesseInKWH() As Double
            Get
                Return CType(Me("AkkuGroesseInKWH"),Double)
            End Get
            Set
                Me("AkkuGroesseInKWH") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ButtonVerhalten_YIELDS() As Integer
            Get
                Return CType(Me("ButtonVerhalten_YIELDS"),Integer)
            End Get
            Set
                Me("ButtonVerhalten_YIELDS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("2")>  _
        Public Property InfosMitteRechts() As Integer
            Get
                Return CType(Me("InfosMitteRechts"),Integer)
            End Get
            Set
                Me("InfosMitteRechts") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Datenquelle() As Integer
            Get
                Return CType(Me("Datenquelle"),Integer)
            End Get
            Set
                Me("Datenquelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property InverterIP1() As String
            Get
                Return CType(Me("InverterIP1"),String)
            End Get
            Set
                Me("InverterIP1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property InverterIP2() As String
            Get
                Return CType(Me("InverterIP2"),String)
            End Get
            Set
                Me("InverterIP2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property InverterIP3() As String
            Get
                Return CType(Me("InverterIP3"),String)
            End Get
            Set
                Me("InverterIP3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ModbusID1() As Integer
            Get
                Return CType(Me("ModbusID1"),Integer)
            End Get
            Set
                Me("ModbusID1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ModbusID2() As Integer
            Get
                Return CType(Me("ModbusID2"),Integer)
            End Get
            Set
                Me("ModbusID2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ModbusID3() As Integer
            Get
                Return CType(Me("ModbusID3"),Integer)
            End Get
            Set
                Me("ModbusID3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ModbusIDBattSM() As Integer
            Get
                Return CType(Me("ModbusIDBattSM"),Integer)
            End Get
            Set
                Me("ModbusIDBattSM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Strings1() As Integer
            Get
                Return CType(Me("Strings1"),Integer)
            End Get
            Set
                Me("Strings1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Strings2() As Integer
            Get
                Return CType(Me("Strings2"),Integer)
            End Get
            Set
                Me("Strings2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Strings3() As Integer
            Get
                Return CType(Me("Strings3"),Integer)
            End Get
            Set
                Me("Strings3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Inverter 1")>  _
        Public Property InverterName1() As String
            Get
                Return CType(Me("InverterName1"),String)
            End Get
            Set
                Me("InverterName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Inverter 2")>  _
        Public Property InverterName2() As String
            Get
                Return CType(Me("InverterName2"),String)
            End Get
            Set
                Me("InverterName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Inverter 3")>  _
        Public Property InverterName3() As String
            Get
                Return CType(Me("InverterName3"),String)
            End Get
            Set
                Me("InverterName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property BatteryAvailable() As Boolean
            Get
                Return CType(Me("BatteryAvailable"),Boolean)
            End Get
            Set
                Me("BatteryAvailable") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SmartmeterAvailable() As Boolean
            Get
                Return CType(Me("SmartmeterAvailable"),Boolean)
            End Get
            Set
                Me("SmartmeterAvailable") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("GARBENIX.uno - your photovoltaic center")>  _
        Public Property GARBENIXTitle() As String
            Get
                Return CType(Me("GARBENIXTitle"),String)
            End Get
            Set
                Me("GARBENIXTitle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BalconiIP1() As String
            Get
                Return CType(Me("BalconiIP1"),String)
            End Get
            Set
                Me("BalconiIP1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BalconiIP2() As String
            Get
                Return CType(Me("BalconiIP2"),String)
            End Get
            Set
                Me("BalconiIP2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property BalconyDevice1() As Integer
            Get
                Return CType(Me("BalconyDevice1"),Integer)
            End Get
            Set
                Me("BalconyDevice1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property BalconyDevice2() As Integer
            Get
                Return CType(Me("BalconyDevice2"),Integer)
            End Get
            Set
                Me("BalconyDevice2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Balcony 1")>  _
        Public Property BalconyName1() As String
            Get
                Return CType(Me("BalconyName1"),String)
            End Get
            Set
                Me("BalconyName1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Balcony 2")>  _
        Public Property BalconyName2() As String
            Get
                Return CType(Me("BalconyName2"),String)
            End Get
            Set
                Me("BalconyName2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property RecordStringData() As Boolean
            Get
                Return CType(Me("RecordStringData"),Boolean)
            End Get
            Set
                Me("RecordStringData") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ButtonVerhalten_YIELDS2() As Integer
            Get
                Return CType(Me("ButtonVerhalten_YIELDS2"),Integer)
            End Get
            Set
                Me("ButtonVerhalten_YIELDS2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property GOE_Ampere() As Integer
            Get
                Return CType(Me("GOE_Ampere"),Integer)
            End Get
            Set
                Me("GOE_Ampere") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property GOE_Phases() As Integer
            Get
                Return CType(Me("GOE_Phases"),Integer)
            End Get
            Set
                Me("GOE_Phases") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GOE_FRC() As Boolean
            Get
                Return CType(Me("GOE_FRC"),Boolean)
            End Get
            Set
                Me("GOE_FRC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property GOE_MANUAL_SWITCH_OVERRIDE() As Integer
            Get
                Return CType(Me("GOE_MANUAL_SWITCH_OVERRIDE"),Integer)
            End Get
            Set
                Me("GOE_MANUAL_SWITCH_OVERRIDE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("16")>  _
        Public Property GOE_MAXAMPERE() As Integer
            Get
                Return CType(Me("GOE_MAXAMPERE"),Integer)
            End Get
            Set
                Me("GOE_MAXAMPERE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property GOE_DATASOURCE() As Integer
            Get
                Return CType(Me("GOE_DATASOURCE"),Integer)
            End Get
            Set
                Me("GOE_DATASOURCE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property GOE_IP() As String
            Get
                Return CType(Me("GOE_IP"),String)
            End Get
            Set
                Me("GOE_IP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("00:00")>  _
        Public Property GOE_TIMEFROM() As String
            Get
                Return CType(Me("GOE_TIMEFROM"),String)
            End Get
            Set
                Me("GOE_TIMEFROM") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("23:59")>  _
        Public Property GOE_TIMETO() As String
            Get
                Return CType(Me("GOE_TIMETO"),String)
            End Get
            Set
                Me("GOE_TIMETO") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property GOE_FROMSOC() As Integer
            Get
                Return CType(Me("GOE_FROMSOC"),Integer)
            End Get
            Set
                Me("GOE_FROMSOC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property GOE_TOSOC() As Integer
            Get
                Return CType(Me("GOE_TOSOC"),Integer)
            End Get
            Set
                Me("GOE_TOSOC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property GOE_LIMITTO1Phase() As Boolean
            Get
                Return CType(Me("GOE_LIMITTO1Phase"),Boolean)
            End Get
            Set
                Me("GOE_LIMITTO1Phase") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0.5")>  _
        Public Property GOE_HAUSRESERVE() As Double
            Get
                Return CType(Me("GOE_HAUSRESERVE"),Double)
            End Get
            Set
                Me("GOE_HAUSRESERVE") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property APPActive() As Boolean
            Get
                Return CType(Me("APPActive"),Boolean)
            End Get
            Set
                Me("APPActive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property APPUsername() As String
            Get
                Return CType(Me("APPUsername"),String)
            End Get
            Set
                Me("APPUsername") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property APPPassword() As String
            Get
                Return CType(Me("APPPassword"),String)
            End Get
            Set
                Me("APPPassword") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Language() As Integer
            Get
                Return CType(Me("Language"),Integer)
            End Get
            Set
                Me("Language") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("502")>  _
        Public Property ModbusPort() As Integer
            Get
                Return CType(Me("ModbusPort"),Integer)
            End Get
            Set
                Me("ModbusPort") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property KioskShowBattery() As Boolean
            Get
                Return CType(Me("KioskShowBattery"),Boolean)
            End Get
            Set
                Me("KioskShowBattery") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ZeigeHausVerbrauchKreis() As Boolean
            Get
                Return CType(Me("ZeigeHausVerbrauchKreis"),Boolean)
            End Get
            Set
                Me("ZeigeHausVerbrauchKreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ZeigeHausVerbrauchBalken() As Boolean
            Get
                Return CType(Me("ZeigeHausVerbrauchBalken"),Boolean)
            End Get
            Set
                Me("ZeigeHausVerbrauchBalken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DeepSkyBlue")>  _
        Public Property KioskFarbschema() As String
            Get
                Return CType(Me("KioskFarbschema"),String)
            End Get
            Set
                Me("KioskFarbschema") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property MaxDCPower() As Double
            Get
                Return CType(Me("MaxDCPower"),Double)
            End Get
            Set
                Me("MaxDCPower") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property HoechstWertAm() As String
            Get
                Return CType(Me("HoechstWertAm"),String)
            End Get
            Set
                Me("HoechstWertAm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property SleeptimeNoDC() As Boolean
            Get
                Return CType(Me("SleeptimeNoDC"),Boolean)
            End Get
            Set
                Me("SleeptimeNoDC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property MaxLCDBrightness() As Integer
            Get
                Return CType(Me("MaxLCDBrightness"),Integer)
            End Get
            Set
                Me("MaxLCDBrightness") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Daikin_Power() As Integer
            Get
                Return CType(Me("Daikin_Power"),Integer)
            End Get
            Set
                Me("Daikin_Power") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Daikin_Mode() As Integer
            Get
                Return CType(Me("Daikin_Mode"),Integer)
            End Get
            Set
                Me("Daikin_Mode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Daikin_SwingMode() As Integer
            Get
                Return CType(Me("Daikin_SwingMode"),Integer)
            End Get
            Set
                Me("Daikin_SwingMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Daikin_FanSpeed() As Integer
            Get
                Return CType(Me("Daikin_FanSpeed"),Integer)
            End Get
            Set
                Me("Daikin_FanSpeed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Daikin_Temp() As Integer
            Get
                Return CType(Me("Daikin_Temp"),Integer)
            End Get
            Set
                Me("Daikin_Temp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property License() As String
            Get
                Return CType(Me("License"),String)
            End Get
            Set
                Me("License") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ShowRealHouseLoad() As Boolean
            Get
                Return CType(Me("ShowRealHouseLoad"),Boolean)
            End Get
            Set
                Me("ShowRealHouseLoad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ShowReportValues() As Integer
            Get
                Return CType(Me("ShowReportValues"),Integer)
            End Get
            Set
                Me("ShowReportValues") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property NOBEEP() As Boolean
            Get
                Return CType(Me("NOBEEP"),Boolean)
            End Get
            Set
                Me("NOBEEP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property MaxLCDDARKNESS() As Integer
            Get
                Return CType(Me("MaxLCDDARKNESS"),Integer)
            End Get
            Set
                Me("MaxLCDDARKNESS") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ScreenShotEmail() As String
            Get
                Return CType(Me("ScreenShotEmail"),String)
            End Get
            Set
                Me("ScreenShotEmail") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property LogsGlaetten() As Integer
            Get
                Return CType(Me("LogsGlaetten"),Integer)
            End Get
            Set
                Me("LogsGlaetten") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SHTITLE1() As String
            Get
                Return CType(Me("SHTITLE1"),String)
            End Get
            Set
                Me("SHTITLE1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SHTITLE2() As String
            Get
                Return CType(Me("SHTITLE2"),String)
            End Get
            Set
                Me("SHTITLE2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SHTITLE3() As String
            Get
                Return CType(Me("SHTITLE3"),String)
            End Get
            Set
                Me("SHTITLE3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SHTITLE4() As String
            Get
                Return CType(Me("SHTITLE4"),String)
            End Get
            Set
                Me("SHTITLE4") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property SHTITLE5() As String
            Get
                Return CType(Me("SHTITLE5"),String)
            End Get
            Set
                Me("SHTITLE5") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FensterModus() As Boolean
            Get
                Return CType(Me("FensterModus"),Boolean)
            End Get
            Set
                Me("FensterModus") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FensterLeft() As Integer
            Get
                Return CType(Me("FensterLeft"),Integer)
            End Get
            Set
                Me("FensterLeft") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FensterTop() As Integer
            Get
                Return CType(Me("FensterTop"),Integer)
            End Get
            Set
                Me("FensterTop") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property LicenseActive() As Boolean
            Get
                Return CType(Me("LicenseActive"),Boolean)
            End Get
            Set
                Me("LicenseActive") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BalconyName3() As String
            Get
                Return CType(Me("BalconyName3"),String)
            End Get
            Set
                Me("BalconyName3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property BalconiIP3() As String
            Get
                Return CType(Me("BalconiIP3"),String)
            End Get
            Set
                Me("BalconiIP3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property BalconyDevice3() As Integer
            Get
                Return CType(Me("BalconyDevice3"),Integer)
            End Get
            Set
                Me("BalconyDevice3") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EPEXLand() As Integer
            Get
                Return CType(Me("EPEXLand"),Integer)
            End Get
            Set
                Me("EPEXLand") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EPEXBattery() As Boolean
            Get
                Return CType(Me("EPEXBattery"),Boolean)
            End Get
            Set
                Me("EPEXBattery") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property EPEXRankingBATTSchwelle() As Integer
            Get
                Return CType(Me("EPEXRankingBATTSchwelle"),Integer)
            End Get
            Set
                Me("EPEXRankingBATTSchwelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("3")>  _
        Public Property EPEXRankingGOESchwelle() As Integer
            Get
                Return CType(Me("EPEXRankingGOESchwelle"),Integer)
            End Get
            Set
                Me("EPEXRankingGOESchwelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80")>  _
        Public Property EPEXBatteryMaxSOC() As Integer
            Get
                Return CType(Me("EPEXBatteryMaxSOC"),Integer)
            End Get
            Set
                Me("EPEXBatteryMaxSOC") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property TibberToken() As String
            Get
                Return CType(Me("TibberToken"),String)
            End Get
            Set
                Me("TibberToken") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EPEXRankingGOEMinPrice() As Double
            Get
                Return CType(Me("EPEXRankingGOEMinPrice"),Double)
            End Get
            Set
                Me("EPEXRankingGOEMinPrice") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EPEXBatteryPreisSchwelle() As Double
            Get
                Return CType(Me("EPEXBatteryPreisSchwelle"),Double)
            End Get
            Set
                Me("EPEXBatteryPreisSchwelle") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DisableUpdate() As Integer
            Get
                Return CType(Me("DisableUpdate"),Integer)
            End Get
            Set
                Me("DisableUpdate") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property EPEXShowOneDay() As Boolean
            Get
                Return CType(Me("EPEXShowOneDay"),Boolean)
            End Get
            Set
                Me("EPEXShowOneDay") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property GOE_LOADIFBATTFULL() As Boolean
            Get
                Return CType(Me("GOE_LOADIFBATTFULL"),Boolean)
            End Get
            Set
                Me("GOE_LOADIFBATTFULL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property SHOWBALCONYFROMWATT() As Integer
            Get
                Return CType(Me("SHOWBALCONYFROMWATT"),Integer)
            End Get
            Set
                Me("SHOWBALCONYFROMWATT") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property FullChargeLater() As Boolean
            Get
                Return CType(Me("FullChargeLater"),Boolean)
            End Get
            Set
                Me("FullChargeLater") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("22")>  _
        Public Property dTemperature() As Integer
            Get
                Return CType(Me("dTemperature"),Integer)
            End Get
            Set
                Me("dTemperature") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property dFanSpeed() As Integer
            Get
                Return CType(Me("dFanSpeed"),Integer)
            End Get
            Set
                Me("dFanSpeed") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property dIP() As String
            Get
                Return CType(Me("dIP"),String)
            End Get
            Set
                Me("dIP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property dPower() As Integer
            Get
                Return CType(Me("dPower"),Integer)
            End Get
            Set
                Me("dPower") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property dOperatingMode() As Integer
            Get
                Return CType(Me("dOperatingMode"),Integer)
            End Get
            Set
                Me("dOperatingMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property dSwingMode() As Integer
            Get
                Return CType(Me("dSwingMode"),Integer)
            End Get
            Set
                Me("dSwingMode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("22")>  _
        Public Property RoomTemp() As Integer
            Get
                Return CType(Me("RoomTemp"),Integer)
            End Get
            Set
                Me("RoomTemp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10")>  _
        Public Property OutTemp() As Integer
            Get
                Return CType(Me("OutTemp"),Integer)
            End Get
            Set
                Me("OutTemp") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property P1IP() As String
            Get
                Return CType(Me("P1IP"),String)
            End Get
            Set
                Me("P1IP") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property P1Active() As Boolean
            Get
                Return CType(Me("P1Active"),Boolean)
            End Get
            Set
                Me("P1Active") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property DISABLESUREPLUSSOUTSIDETIMES() As Integer
            Get
                Return CType(Me("DISABLESUREPLUSSOUTSIDETIMES"),Integer)
            End Get
            Set
                Me("DISABLESUREPLUSSOUTSIDETIMES") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property FRONIUSLOAD() As Integer
            Get
                Return CType(Me("FRONIUSLOAD"),Integer)
            End Get
            Set
                Me("FRONIUSLOAD") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("6")>  _
        Public Property GOE_PriceAmpere() As Integer
            Get
                Return CType(Me("GOE_PriceAmpere"),Integer)
            End Get
            Set
                Me("GOE_PriceAmpere") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property ShowTempOnScreen() As Integer
            Get
                Return CType(Me("ShowTempOnScreen"),Integer)
            End Get
            Set
                Me("ShowTempOnScreen") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Einspeisepreis() As Double
            Get
                Return CType(Me("Einspeisepreis"),Double)
            End Get
            Set
                Me("Einspeisepreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property Bezugspreis() As Double
            Get
                Return CType(Me("Bezugspreis"),Double)
            End Get
            Set
                Me("Bezugspreis") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0")>  _
        Public Property EPEXRankingMinPriceSpan() As Double
            Get
                Return CType(Me("EPEXRankingMinPriceSpan"),Double)
            End Get
            Set
                Me("EPEXRankingMinPriceSpan") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.GARBENIX.uno.My.MySettings
            Get
                Return Global.GARBENIX.uno.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
