' Holds the constants, private settings and control fields of the main window, as one part of a
' partial form class whose members can be used by its other parts. Version numbers, update file
' names and help addresses are compile-time constants, and the modem settings are plain strings
' that stay Nothing until assigned. Each control field is declared WithEvents, so handler methods
' elsewhere in the class that name one of these fields in a Handles clause are attached whenever
' that field is assigned a control.
Imports System.Threading
Imports Modem
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private Const GXQ As String = "GXQ"
    Private Const KX As String = "KX"
    ''' <summary>
    ''' The literal ends with the double slash, so a host name can be appended directly to form an
    ''' address.
    ''' </summary>
    Private Const httpprotocol As String = "http://"
    Private Const myAppname As String = "IxsavelHandsetConfig"

    ''' <summary>
    ''' The value is a String, while the update version below is an Integer. If it is ever ordered
    ''' as text, "9" sorts after "23", which is the reverse of numeric order.
    ''' </summary>
    Public Const ConfigDataSetVersion As String = "23"
    ''' <summary>
    ''' Public constants are copied into the code of any assembly that reads them, so changing one
    ''' requires rebuilding those callers before they see the new value.
    ''' </summary>
    Public Const AutoUpdateVersion As Integer = 98
    Public Const AutoUpdateWebAdress As String = "http://wiki.example/ShaloshConfig/"
    ''' <summary>
    ''' Only the file name is stored here, separately from the base address above.
    ''' </summary>
    Public Const AutoUpdateVersionCheckFile As String = "ShaloshConfigVersionInfo.txt"
    Public Const AutoUpdateDownloadFile As String = "ShaloshConfigInstall.exe"
    Public Const WikiPage As String = "https://wiki.example/"

    ''' <summary>
    ''' These three strings have no initializer, so each is Nothing until some code assigns it. Code
    ''' that reads them must handle that case.
    ''' </summary>
    Private SMSC As String
    Private ComportToUse As String
    Private PINModem As String
    ''' <summary>
    ''' The designer keeps a container of components here. It is Nothing until it is created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to any of these WithEvents fields moves its Handles-bound event
    ''' handlers from the old control to the new one. Setting the field to Nothing detaches them.
    ''' </summary>
    Friend WithEvents cbxPlainTextSMSLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents ChkPlaintextSMS As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cbxSpeechLang As System.Windows.Forms.ComboBox
    Friend WithEvents txtVoiceAlternativeNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' A NumericUpDown returns a Decimal value that stays between its Minimum and Maximum, so no
    ''' separate range check is needed on this control's input.
    ''' </summary>
    Friend WithEvents UpDownAlternativeCallDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbxSwitchGSF As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ToolStripClock As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ISMToolStripStateLabel As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' This is a Windows Forms timer, so its Tick event runs on the UI thread, and handlers can
    ''' update status labels such as the clock label without marshalling.
    ''' </summary>
    Friend WithEvents ClockTimer As System.Windows.Forms.Timer
    Friend WithEvents CbxCrashAlarm As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TabLifecheck As System.Windows.Forms.TabPage
    Friend WithEvents UpDownLifeCheckInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbxLifeCheckMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TabAudio As System.Windows.Forms.TabPage
    Friend WithEvents VolumeBar As System.Windows.Forms.TrackBar
    Friend WithEvents lblDamping As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkBeaconBatLowWarning As System.Windows.Forms.CheckBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cbxVibratorMode As System.Windows.Forms.ComboBox
    Friend WithEvents chkVibAccousticalLocation As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtDeviceSMSC As System.Windows.Forms.TextBox
    Friend WithEvents BtnAbortConfig As System.Windows.Forms.Button
    Friend WithEvents TabFreeSMS As System.Windows.Forms.TabPage
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtFreeSMSContent As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtFreeSMSDestination As System.Windows.Forms.TextBox
    Friend WithEvents BtnSendFreeSMS As System.Windows.Forms.Button
    ''' <summary>
    ''' This is a plain TextBox. It displays its text as typed unless a password character is set on
    ''' the control.
    ''' </summary>
    Friend WithEvents TxtDeviceAccessPW As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents CbxSensorTest As System.Windows.Forms.ComboBox
    Friend WithEvents LblSensorTest As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cbxBehavCharger As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lstbxSMSReceived As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents IxsavelWikiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblSelectedDeviceRSSI As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents LblSelectedDeviceHWRev As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents LblSelectedDeviceFirmwarehash As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents LblSelectedDeviceFirmwaredate As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents BtnAlarmRoutingMaximal As System.Windows.Forms.Button
    Friend WithEvents BtnAlarmRoutingMinimal As System.Windows.Forms.Button
    Friend WithEvents ServiceStickToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartDriverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopDriverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchDriverEXEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChkReppollinoLifecheck As System.Windows.Forms.CheckBox
    Friend WithEvents ChkStopOnFirstAck As System.Windows.Forms.CheckBox
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CbxSearchForHandsetViaISM As System.Windows.Forms.ComboBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBGRules As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    ''' <summary>
    ''' The port is held as free text. Nothing in the control's type limits it to digits, so any
    ''' numeric conversion must happen in the code that reads it.
    ''' </summary>
    Friend WithEvents TxtServiceStickDriverPort As System.Windows.Forms.TextBox
    Friend WithEvents TxtServiceStickDriverHostname As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WriteConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The retry count and the retry delay are bounded only by the Minimum and Maximum set on each
    ''' control.
    ''' </summary>
    Friend WithEvents UpDownNumberOfRetries As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDownRetryDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblAckRetries As System.Windows.Forms.Label
    Friend WithEvents LblAckDelay As System.Windows.Forms.Label
    Friend WithEvents TxtBGViolationHints As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on the declarations omit the System.Windows.Forms qualifier used above. They
    ''' therefore depend on how the project's imports resolve these names, since this file imports
    ''' only System.Threading and Modem.
    ''' </summary>
    Friend WithEvents UpDownEscapePreAlarm As NumericUpDown
    Friend WithEvents ChkAllwaysHandsFree As CheckBox
    Friend WithEvents TxtFWTelit As TextBox
    Friend WithEvents Label15 As Label

End Class
