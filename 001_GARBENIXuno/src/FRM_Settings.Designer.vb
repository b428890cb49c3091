<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRM_Settings
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label_Titel As Label
    Friend WithEvents PictureBox_Back As PictureBox
    Friend WithEvents ButtonTESTANDSAVE As Button
    Friend WithEvents Label_TestStatus As Label
    Friend WithEvents Label_Datasource As Label
    Friend WithEvents Label_TempText1 As Label
    Friend WithEvents ComboBoxDATASOURCE As ComboBox
    Friend WithEvents TextBoxINVIP1 As TextBox
    Friend WithEvents TextBoxINVIP2 As TextBox
    Friend WithEvents TextBoxINVIP3 As TextBox
    Friend WithEvents Label_TempText2 As Label
    Friend WithEvents Label_TempText3 As Label
    Friend WithEvents LabelMBID As Label
    Friend WithEvents NumericUpDownMB1 As NumericUpDown
    Friend WithEvents NumericUpDownMB2 As NumericUpDown
    Friend WithEvents NumericUpDownMB3 As NumericUpDown
    Friend WithEvents NumericUpDownString3 As NumericUpDown
    Friend WithEvents NumericUpDownString2 As NumericUpDown
    Friend WithEvents NumericUpDownString1 As NumericUpDown
    Friend WithEvents LabelStrings As Label
    Friend WithEvents TextBoxINVName3 As TextBox
    Friend WithEvents TextBoxINVName2 As TextBox
    Friend WithEvents TextBoxINVName1 As TextBox
    Friend WithEvents LabelName As Label
    Friend WithEvents LabelIPOFInverter As Label
    Friend WithEvents CheckBoxRECORDSTRINGDATA As CheckBox
    Friend WithEvents ButtonSUREPLUS As Button
    Friend WithEvents ButtonGOE As Button
    Friend WithEvents TextBoxTITLE As TextBox
    Friend WithEvents LabelTitle As Label
    Friend WithEvents LabelBasicSettings As Label
    Friend WithEvents NumericUpDownBATTCAPACITY As NumericUpDown
    Friend WithEvents LabelBattcap As Label
    Friend WithEvents CheckBoxBATTERYAVAILABLE As CheckBox
    Friend WithEvents CheckBoxSMARTMETERAVAILABLE As CheckBox
    Friend WithEvents NumericUpDownSMPLUSBATTModbusID As NumericUpDown
    Friend WithEvents LabelSMPLUSBATTModbusID As Label
    Friend WithEvents Label_samemodbusiddescription As Label
    Friend WithEvents LabelBalconyIP As Label
    Friend WithEvents LabelBalcony2 As Label
    Friend WithEvents TextBoxBALCONYIP2 As TextBox
    Friend WithEvents TextBoxBALCONYIP1 As TextBox
    Friend WithEvents LabelBalcony As Label
    Friend WithEvents LabelBalcony1 As Label
    Friend WithEvents ComboBoxBALCONYDevice1 As ComboBox
    Friend WithEvents ComboBoxBALCONYDevice2 As ComboBox
    Friend WithEvents LabelBalconyDevice As Label
    Friend WithEvents ButtonTESTBALCONY As Button
    Friend WithEvents ButtonTESTINVERTER As Button
    Friend WithEvents Label19 As Label
    Friend WithEvents TextBoxBALCONYNAME2 As TextBox
    Friend WithEvents TextBoxBALCONYNAME1 As TextBox
    Friend WithEvents Button_Use As Button
    Friend WithEvents Panel_Progress As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel_Back As Panel
    Friend WithEvents Label_ModbusPort As Label
    Friend WithEvents CheckBox_SleepTimeNoDC As CheckBox
    Friend WithEvents CheckBox_ShowRealHouseLoad As CheckBox
    Friend WithEvents ContextMenuStrip_Screenshots As ContextMenuStrip
    Friend WithEvents SendScreenshotToXxxyourmailcomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComboBox_Sprache As ComboBox
    Friend WithEvents Label_Language As Label
    Friend WithEvents PictureBox_UnoLogo As PictureBox
    Friend WithEvents TextBoxBALCONYNAME3 As TextBox
    Friend WithEvents ComboBoxBALCONYDevice3 As ComboBox
    Friend WithEvents LabelBalcony3 As Label
    Friend WithEvents TextBoxBALCONYIP3 As TextBox
    Friend WithEvents Button_ModbusConfig As Button
    Friend WithEvents Button_Awattar As Button
    Friend WithEvents Button_P1 As Button
    Friend WithEvents PanelP1 As Panel
    Friend WithEvents Button_P1Disable As Button
    Friend WithEvents Button_P1Enable As Button
    Friend WithEvents TextBox_P1IP As TextBox
    Friend WithEvents Label_P1IP As Label
    Friend WithEvents PictureBoxP1 As PictureBox
End Class
