Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtPlainTextBeacon11Plaintext As TextBox
    Friend WithEvents Label72 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label49 As Label
    Friend WithEvents Label44 As Label
    Friend WithEvents Label43 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents ISMWebBrowserMenuItem As ToolStripMenuItem
    Friend WithEvents Label45 As Label
    Friend WithEvents TxtSMSTemplate As TextBox
    Friend WithEvents ChkDeviceIsEcoPlus As CheckBox
    Friend WithEvents GrpAlarmMuting As GroupBox
    Friend WithEvents ChkMuteGeofencingAlarm As CheckBox
    Friend WithEvents ChkMuteSOSAlarm As CheckBox
    Friend WithEvents ChkMuteTiltAlarm As CheckBox
    Friend WithEvents ChkMuteNonMotionAlarm As CheckBox
    Friend WithEvents ChkMuteTimeAlarm As CheckBox
    Friend WithEvents ChkMuteRedButtonAlarm As CheckBox
    Friend WithEvents ChkMuteLossAlarm As CheckBox
    Friend WithEvents ChkMuteCrashAlarm As CheckBox
    Friend WithEvents Label46 As Label
    Friend WithEvents UpDownAutomaticSelfSMSTimeSync As NumericUpDown
    Friend WithEvents TabAlarmRouting As TabPage
    Friend WithEvents FlowLayoutPanel33 As FlowLayoutPanel
    Friend WithEvents ChkRouteBat20Percent As CheckBox
    Friend WithEvents ChkRouteRedButtonAlarm As CheckBox
    Friend WithEvents ChkRouteTimeAlarm As CheckBox
    Friend WithEvents ChkRouteNoMotionAlarm As CheckBox
    Friend WithEvents ChkRouteTiltAlarm As CheckBox
    Friend WithEvents ChkRouteWatchmenMode As CheckBox
    Friend WithEvents ChkRouteSensorTestFailed As CheckBox
    Friend WithEvents ChkRouteDeviceOff As CheckBox
    Friend WithEvents ChkRouteDeviceOn As CheckBox
    Friend WithEvents ChkRouteLifecheck As CheckBox
    Friend WithEvents ChkRouteBeaconBatLow As CheckBox
    Friend WithEvents ChkRouteShaloshBatEmpty As CheckBox
    Friend WithEvents ChkRouteSOSDialed As CheckBox
    Friend WithEvents ChkRouteGeofencing As CheckBox
    Friend WithEvents ChkRouteCrashAlarm As CheckBox
End Class
