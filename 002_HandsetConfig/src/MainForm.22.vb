Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.FlowLayoutPanel9.SuspendLayout()
        CType(Me.UpDownPrioVoice9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel8.SuspendLayout()
        CType(Me.UpDownPrioVoice8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel7.SuspendLayout()
        CType(Me.UpDownPrioVoice7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel6.SuspendLayout()
        CType(Me.UpDownPrioVoice6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel5.SuspendLayout()
        CType(Me.UpDownPrioVoice5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel4.SuspendLayout()
        CType(Me.UpDownPrioVoice4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        CType(Me.UpDownPrioVoice3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel2.SuspendLayout()
        CType(Me.UpDownPrioVoice2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.UpDownPrioVoice1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPhoneBookSMS.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.FlowLayoutPanel32.SuspendLayout()
        CType(Me.UpDownPrioSMS16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel31.SuspendLayout()
        CType(Me.UpDownPrioSMS15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel30.SuspendLayout()
        CType(Me.UpDownPrioSMS14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel29.SuspendLayout()
        CType(Me.UpDownPrioSMS13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel28.SuspendLayout()
        CType(Me.UpDownPrioSMS12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel27.SuspendLayout()
        CType(Me.UpDownPrioSMS11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel26.SuspendLayout()
        CType(Me.UpDownPrioSMS10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel25.SuspendLayout()
        CType(Me.UpDownPrioSMS9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel24.SuspendLayout()
        CType(Me.UpDownPrioSMS8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel23.SuspendLayout()
        CType(Me.UpDownPrioSMS7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel22.SuspendLayout()
        CType(Me.UpDownPrioSMS6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel21.SuspendLayout()
        CType(Me.UpDownPrioSMS5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel20.SuspendLayout()
        CType(Me.UpDownPrioSMS4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel19.SuspendLayout()
        CType(Me.UpDownPrioSMS3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel18.SuspendLayout()
        CType(Me.UpDownPrioSMS2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel17.SuspendLayout()
        CType(Me.UpDownPrioSMS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPhonebookCommon.SuspendLayout()
        CType(Me.UpDownNumberOfRetries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownRetryDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPlaceholderR.SuspendLayout()
        CType(Me.UpDownSOSEscalate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownSOSPushDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownAutoHookUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownAlternativeCallDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownSMS4Call, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInternetISM.SuspendLayout()
        Me.GrpGPRSAPN.SuspendLayout()
        Me.GrpAutoAPN.SuspendLayout()
        Me.GrpManualAPN.SuspendLayout()
        Me.grpBoxAdvPhonebook1.SuspendLayout()
        CType(Me.UpDownTCPPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownISMGatewayPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownHTTPPrio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAlarmRouting.SuspendLayout()
        Me.FlowLayoutPanel33.SuspendLayout()
        Me.TabPhonebookVoiceBox.SuspendLayout()
        Me.GrpVoiceBoxDetection.SuspendLayout()
        CType(Me.UpDownDTMFTimeMachine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownDTMFTimeHuman, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel49.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel48.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel47.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel46.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel45.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel44.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel43.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel42.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel41.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel40.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel39.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel38.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel37.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel36.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel35.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel34.SuspendLayout()
        CType(Me.NumUpDownPhonebookVoiceboxNumber1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAutomaticAlarms.SuspendLayout()
        Me.GrpAlarmMuting.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        CType(Me.UpDownEscapePreAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownLossAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownEscapeInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownEscapeTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumUpDownIntervalSensortest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownResetAlarmBlackButtonPushTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownPosDownAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownMotionSensitivity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownPreAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownTimeAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownNoMotionAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownPosDownAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.NumUpDownRedButtonPushDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownTimeLimitNoService, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLifecheck.SuspendLayout()
        CType(Me.UpDownLifecheckPrealarm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownLifeCheckInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLocation.SuspendLayout()
        Me.GrpPanicButton.SuspendLayout()
        Me.grpboxEcoMode.SuspendLayout()
        CType(Me.NumUpDownEcoNetworkID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.UpDownFacilityID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.UpDownWatchmenIntervalTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownWatchmenDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpDownBeaconBlockFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabGeofencing.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.TabPlainTextBeacons.SuspendLayout()
        Me.grpBoxPlainTextBeacons.SuspendLayout()
        Me.TabAudio.SuspendLayout()
        CType(Me.VolumeBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabModem.SuspendLayout()
        Me.TabFreeSMS.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabISMConfig.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtTerminalbox
        '
        resources.ApplyResources(Me.txtTerminalbox, "txtTerminalbox")
        Me.txtTerminalbox.Name = "txtTerminalbox"
        Me.TT.SetToolTip(Me.txtTerminalbox, resources.GetString("txtTerminalbox.ToolTip"))
        '
        'BtnSendConfig
        '
        resources.ApplyResources(Me.BtnSendConfig, "BtnSendConfig")
        Me.BtnSendConfig.Name = "BtnSendConfig"
        Me.TT.SetToolTip(Me.BtnSendConfig, resources.GetString("BtnSendConfig.ToolTip"))
        Me.BtnSendConfig.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabGeneral)
        Me.TabControl1.Controls.Add(Me.TabPhoneBookVoice)
        Me.TabControl1.Controls.Add(Me.TabPhoneBookSMS)
        Me.TabControl1.Controls.Add(Me.TabPhonebookCommon)
        Me.TabControl1.Controls.Add(Me.TabInternetISM)
        Me.TabControl1.Controls.Add(Me.TabAlarmRouting)
        Me.TabControl1.Controls.Add(Me.TabPhonebookVoiceBox)
        Me.TabControl1.Controls.Add(Me.TabAutomaticAlarms)
        Me.TabControl1.Controls.Add(Me.TabLifecheck)
        Me.TabControl1.Controls.Add(Me.TabLocation)
        Me.TabControl1.Controls.Add(Me.TabGeofencing)
        Me.TabControl1.Controls.Add(Me.TabPlainTextBeacons)
        Me.TabControl1.Controls.Add(Me.TabAudio)
        Me.TabControl1.Controls.Add(Me.TabModem)
        Me.TabControl1.Controls.Add(Me.TabFreeSMS)
        Me.TabControl1.Controls.Add(Me.tabISMConfig)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TT.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'TabGeneral
        '
        resources.ApplyResources(Me.TabGeneral, "TabGeneral")
        Me.TabGeneral.Controls.Add(Me.GroupBox4)
        Me.TabGeneral.Controls.Add(Me.GroupBox23)
        Me.TabGeneral.Controls.Add(Me.GroupBox22)
        Me.TabGeneral.Controls.Add(Me.GroupBox21)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TT.SetToolTip(Me.TabGeneral, resources.GetString("TabGeneral.ToolTip"))
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.TxtBGViolationHints)
        Me.GroupBox4.Controls.Add(Me.ChkBGRules)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        '
        'TxtBGViolationHints
        '
        resources.ApplyResources(Me.TxtBGViolationHints, "TxtBGViolationHints")
        Me.TxtBGViolationHints.Name = "TxtBGViolationHints"
        Me.TT.SetToolTip(Me.TxtBGViolationHints, resources.GetString("TxtBGViolationHints.ToolTip"))
        '
        'ChkBGRules
        '
        resources.ApplyResources(Me.ChkBGRules, "ChkBGRules")
        Me.ChkBGRules.Name = "ChkBGRules"
        Me.TT.SetToolTip(Me.ChkBGRules, resources.GetString("ChkBGRules.ToolTip"))
        Me.ChkBGRules.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        resources.ApplyResources(Me.GroupBox23, "GroupBox23")
        Me.GroupBox23.Controls.Add(Me.Label130)
        Me.GroupBox23.Controls.Add(Me.CbxSearchForHandsetViaISM)
        Me.GroupBox23.Controls.Add(Me.Label1)
        Me.GroupBox23.Controls.Add(Me.txtDeviceName)
        Me.GroupBox23.Controls.Add(Me.txtOwnDeviceNumber)
        Me.GroupBox23.Controls.Add(Me.ChkOverrideSMSC)
        Me.GroupBox23.Controls.Add(Me.txtNewPassword)
        Me.GroupBox23.Controls.Add(Me.TxtDeviceSerialNumber)
        Me.GroupBox23.Controls.Add(Me.TxtConfigDestinationNumber)
        Me.GroupBox23.Controls.Add(Me.Label23)
        Me.GroupBox23.Controls.Add(Me.chkUseSameNumber)
        Me.GroupBox23.Controls.Add(Me.Label36)
        Me.GroupBox23.Controls.Add(Me.Label2)
        Me.GroupBox23.Controls.Add(Me.TxtDeviceAccessPW)
        Me.GroupBox23.Controls.Add(Me.Label3)
        Me.GroupBox23.Controls.Add(Me.Label33)
        Me.GroupBox23.Controls.Add(Me.Label5)
        Me.GroupBox23.Controls.Add(Me.txtDeviceSMSC)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox23, resources.GetString("GroupBox23.ToolTip"))
        '
        'Label130
        '
        resources.ApplyResources(Me.Label130, "Label130")
        Me.Label130.Name = "Label130"
        Me.TT.SetToolTip(Me.Label130, resources.GetString("Label130.ToolTip"))
        '
        'CbxSearchForHandsetViaISM
        '
        resources.ApplyResources(Me.CbxSearchForHandsetViaISM, "CbxSearchForHandsetViaISM")
        Me.CbxSearchForHandsetViaISM.FormattingEnabled = True
        Me.CbxSearchForHandsetViaISM.Name = "CbxSearchForHandsetViaISM"
        Me.TT.SetToolTip(Me.CbxSearchForHandsetViaISM, resources.GetString("CbxSearchForHandsetViaISM.ToolTip"))
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.TT.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'txtDeviceName
        '
        resources.ApplyResources(Me.txtDeviceName, "txtDeviceName")
        Me.txtDeviceName.Name = "txtDeviceName"
        Me.TT.SetToolTip(Me.txtDeviceName, resources.GetString("txtDeviceName.ToolTip"))
        '
        'txtOwnDeviceNumber
        '
        resources.ApplyResources(Me.txtOwnDeviceNumber, "txtOwnDeviceNumber")
        Me.txtOwnDeviceNumber.Name = "txtOwnDeviceNumber"
        Me.TT.SetToolTip(Me.txtOwnDeviceNumber, resources.GetString("txtOwnDeviceNumber.ToolTip"))
        '
        'ChkOverrideSMSC
        '
        resources.ApplyResources(Me.ChkOverrideSMSC, "ChkOverrideSMSC")
        Me.ChkOverrideSMSC.Name = "ChkOverrideSMSC"
        Me.TT.SetToolTip(Me.ChkOverrideSMSC, resources.GetString("ChkOverrideSMSC.ToolTip"))
        Me.ChkOverrideSMSC.UseVisualStyleBackColor = True
        '
        'txtNewPassword
        '
        resources.ApplyResources(Me.txtNewPassword, "txtNewPassword")
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.TT.SetToolTip(Me.txtNewPassword, resources.GetString("txtNewPassword.ToolTip"))
        '
        'TxtDeviceSerialNumber
        '
        resources.ApplyResources(Me.TxtDeviceSerialNumber, "TxtDeviceSerialNumber")
        Me.TxtDeviceSerialNumber.Name = "TxtDeviceSerialNumber"
        Me.TT.SetToolTip(Me.TxtDeviceSerialNumber, resources.GetString("TxtDeviceSerialNumber.ToolTip"))
        '
        'TxtConfigDestinationNumber
        '
        resources.ApplyResources(Me.TxtConfigDestinationNumber, "TxtConfigDestinationNumber")
        Me.TxtConfigDestinationNumber.Name = "TxtConfigDestinationNumber"
        Me.TT.SetToolTip(Me.TxtConfigDestinationNumber, resources.GetString("TxtConfigDestinationNumber.ToolTip"))
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        Me.TT.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        '
        'chkUseSameNumber
        '
        resources.ApplyResources(Me.chkUseSameNumber, "chkUseSameNumber")
        Me.chkUseSameNumber.Checked = True
        Me.chkUseSameNumber.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseSameNumber.Name = "chkUseSameNumber"
        Me.TT.SetToolTip(Me.chkUseSameNumber, resources.GetString("chkUseSameNumber.ToolTip"))
        Me.chkUseSameNumber.UseVisualStyleBackColor = True
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        Me.TT.SetToolTip(Me.Label36, resources.GetString("Label36.ToolTip"))
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.TT.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'TxtDeviceAccessPW
        '
        resources.ApplyResources(Me.TxtDeviceAccessPW, "TxtDeviceAccessPW")
        Me.TxtDeviceAccessPW.Name = "TxtDeviceAccessPW"
        Me.TT.SetToolTip(Me.TxtDeviceAccessPW, resources.GetString("TxtDeviceAccessPW.ToolTip"))
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.TT.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        Me.TT.SetToolTip(Me.Label33, resources.GetString("Label33.ToolTip"))
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        Me.TT.SetToolTip(Me.Label5, resources.GetString("Label5.ToolTip"))
        '
        'txtDeviceSMSC
        '
        resources.ApplyResources(Me.txtDeviceSMSC, "txtDeviceSMSC")
        Me.txtDeviceSMSC.Name = "txtDeviceSMSC"
        Me.TT.SetToolTip(Me.txtDeviceSMSC, resources.GetString("txtDeviceSMSC.ToolTip"))
        '
        'GroupBox22
        '
        resources.ApplyResources(Me.GroupBox22, "GroupBox22")
        Me.GroupBox22.Controls.Add(Me.TxtFWTelit)
        Me.GroupBox22.Controls.Add(Me.Label15)
        Me.GroupBox22.Controls.Add(Me.Label120)
        Me.GroupBox22.Controls.Add(Me.TxtFirmwareDate)
        Me.GroupBox22.Controls.Add(Me.Label74)
        Me.GroupBox22.Controls.Add(Me.TxtFirmwareHash)
        Me.GroupBox22.Controls.Add(Me.TxtPINinsideDevice)
        Me.GroupBox22.Controls.Add(Me.txtTimeStamp)
        Me.GroupBox22.Controls.Add(Me.Label89)
        Me.GroupBox22.Controls.Add(Me.Label77)
        Me.GroupBox22.Controls.Add(Me.txtNotes)
        Me.GroupBox22.Controls.Add(Me.Label78)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox22, resources.GetString("GroupBox22.ToolTip"))
        '
        'TxtFWTelit
        '
        resources.ApplyResources(Me.TxtFWTelit, "TxtFWTelit")
        Me.TxtFWTelit.Name = "TxtFWTelit"
        Me.TxtFWTelit.ReadOnly = True
        Me.TT.SetToolTip(Me.TxtFWTelit, resources.GetString("TxtFWTelit.ToolTip"))
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        Me.TT.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label120
        '
        resources.ApplyResources(Me.Label120, "Label120")
        Me.Label120.Name = "Label120"
        Me.TT.SetToolTip(Me.Label120, resources.GetString("Label120.ToolTip"))
        '
        'TxtFirmwareDate
        '
        resources.ApplyResources(Me.TxtFirmwareDate, "TxtFirmwareDate")
        Me.TxtFirmwareDate.Name = "TxtFirmwareDate"
        Me.TxtFirmwareDate.ReadOnly = True
        Me.TT.SetToolTip(Me.TxtFirmwareDate, resources.GetString("TxtFirmwareDate.ToolTip"))
        '
        'Label74
        '
        resources.ApplyResources(Me.Label74, "Label74")
        Me.Label74.Name = "Label74"
        Me.TT.SetToolTip(Me.Label74, resources.GetString("Label74.ToolTip"))
        '
        'TxtFirmwareHash
        '
        resources.ApplyResources(Me.TxtFirmwareHash, "TxtFirmwareHash")
        Me.TxtFirmwareHash.ForeColor = System.Drawing.Color.Black
        Me.TxtFirmwareHash.Name = "TxtFirmwareHash"
        Me.TxtFirmwareHash.ReadOnly = True
        Me.TT.SetToolTip(Me.TxtFirmwareHash, resources.GetString("TxtFirmwareHash.ToolTip"))
        '
        'TxtPINinsideDevice
        '
        resources.ApplyResources(Me.TxtPINinsideDevice, "TxtPINinsideDevice")
        Me.TxtPINinsideDevice.Name = "TxtPINinsideDevice"
        Me.TT.SetToolTip(Me.TxtPINinsideDevice, resources.GetString("TxtPINinsideDevice.ToolTip"))
        '
        'txtTimeStamp
        '
        resources.ApplyResources(Me.txtTimeStamp, "txtTimeStamp")
        Me.txtTimeStamp.Name = "txtTimeStamp"
        Me.txtTimeStamp.ReadOnly = True
        Me.TT.SetToolTip(Me.txtTimeStamp, resources.GetString("txtTimeStamp.ToolTip"))
        '
        'Label89
        '
        resources.ApplyResources(Me.Label89, "Label89")
        Me.Label89.Name = "Label89"
        Me.TT.SetToolTip(Me.Label89, resources.GetString("Label89.ToolTip"))
        '
        'Label77
        '
        resources.ApplyResources(Me.Label77, "Label77")
        Me.Label77.Name = "Label77"
        Me.TT.SetToolTip(Me.Label77, resources.GetString("Label77.ToolTip"))
        '
        'txtNotes
        '
        resources.ApplyResources(Me.txtNotes, "txtNotes")
        Me.txtNotes.Name = "txtNotes"
        Me.TT.SetToolTip(Me.txtNotes, resources.GetString("txtNotes.ToolTip"))
        '
        'Label78
        '
        resources.ApplyResources(Me.Label78, "Label78")
        Me.Label78.Name = "Label78"
        Me.TT.SetToolTip(Me.Label78, resources.GetString("Label78.ToolTip"))
        '
        'GroupBox21
        '
        resources.ApplyResources(Me.GroupBox21, "GroupBox21")
        Me.GroupBox21.Controls.Add(Me.ChkAllwaysHandsFree)
        Me.GroupBox21.Controls.Add(Me.Label65)
        Me.GroupBox21.Controls.Add(Me.NumUpDownAutomaticSwitchon)
        Me.GroupBox21.Controls.Add(Me.Label46)
        Me.GroupBox21.Controls.Add(Me.UpDownAutomaticSelfSMSTimeSync)
        Me.GroupBox21.Controls.Add(Me.Label6)
        Me.GroupBox21.Controls.Add(Me.cbxSpeechLang)
        Me.GroupBox21.Controls.Add(Me.cbxBehavCharger)
        Me.GroupBox21.Controls.Add(Me.Label39)
        Me.GroupBox21.Controls.Add(Me.CbxTimeZone)
        Me.GroupBox21.Controls.Add(Me.Label64)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox21, resources.GetString("GroupBox21.ToolTip"))
        '
        'ChkAllwaysHandsFree
        '
        resources.ApplyResources(Me.ChkAllwaysHandsFree, "ChkAllwaysHandsFree")
        Me.ChkAllwaysHandsFree.Name = "ChkAllwaysHandsFree"
        Me.TT.SetToolTip(Me.ChkAllwaysHandsFree, resources.GetString("ChkAllwaysHandsFree.ToolTip"))
        Me.ChkAllwaysHandsFree.UseVisualStyleBackColor = True
        '
        'Label65
        '
        resources.ApplyResources(Me.Label65, "Label65")
        Me.Label65.Name = "Label65"
        Me.TT.SetToolTip(Me.Label65, resources.GetString("Label65.ToolTip"))
        '
        'NumUpDownAutomaticSwitchon
        '
        resources.ApplyResources(Me.NumUpDownAutomaticSwitchon, "NumUpDownAutomaticSwitchon")
        Me.NumUpDownAutomaticSwitchon.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumUpDownAutomaticSwitchon.Name = "NumUpDownAutomaticSwitchon"
        Me.TT.SetToolTip(Me.NumUpDownAutomaticSwitchon, resources.GetString("NumUpDownAutomaticSwitchon.ToolTip"))
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        Me.TT.SetToolTip(Me.Label46, resources.GetString("Label46.ToolTip"))
        '
        'UpDownAutomaticSelfSMSTimeSync
        '
        resources.ApplyResources(Me.UpDownAutomaticSelfSMSTimeSync, "UpDownAutomaticSelfSMSTimeSync")
        Me.UpDownAutomaticSelfSMSTimeSync.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UpDownAutomaticSelfSMSTimeSync.Name = "UpDownAutomaticSelfSMSTimeSync"
        Me.TT.SetToolTip(Me.UpDownAutomaticSelfSMSTimeSync, resources.GetString("UpDownAutomaticSelfSMSTimeSync.ToolTip"))
        Me.UpDownAutomaticSelfSMSTimeSync.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        Me.TT.SetToolTip(Me.Label6, resources.GetString("Label6.ToolTip"))
        '
        'cbxSpeechLang
        '
        resources.ApplyResources(Me.cbxSpeechLang, "cbxSpeechLang")
        Me.cbxSpeechLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxSpeechLang.FormattingEnabled = True
        Me.cbxSpeechLang.Name = "cbxSpeechLang"
        Me.TT.SetToolTip(Me.cbxSpeechLang, resources.GetString("cbxSpeechLang.ToolTip"))
        '
        'cbxBehavCharger
        '
        resources.ApplyResources(Me.cbxBehavCharger, "cbxBehavCharger")
        Me.cbxBehavCharger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBehavCharger.FormattingEnabled = True
        Me.cbxBehavCharger.Name = "cbxBehavCharger"
        Me.TT.SetToolTip(Me.cbxBehavCharger, resources.GetString("cbxBehavCharger.ToolTip"))
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        Me.TT.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'CbxTimeZone
        '
        resources.ApplyResources(Me.CbxTimeZone, "CbxTimeZone")
        Me.CbxTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxTimeZone.FormattingEnabled = True
        Me.CbxTimeZone.Items.AddRange(New Object() {resources.GetString("CbxTimeZone.Items"), resources.GetString("CbxTimeZone.Items1"), resources.GetString("CbxTimeZone.Items2"), resources.GetString("CbxTimeZone.Items3"), resources.GetString("CbxTimeZone.Items4"), resources.GetString("CbxTimeZone.Items5"), resources.GetString("CbxTimeZone.Items6")})
        Me.CbxTimeZone.Name = "CbxTimeZone"
        Me.TT.SetToolTip(Me.CbxTimeZone, resources.GetString("CbxTimeZone.ToolTip"))
        '
        'Label64
        '
        resources.ApplyResources(Me.Label64, "Label64")
        Me.Label64.Name = "Label64"
        Me.TT.SetToolTip(Me.Label64, resources.GetString("Label64.ToolTip"))
        '
        'TabPhoneBookVoice
        '
        resources.ApplyResources(Me.TabPhoneBookVoice, "TabPhoneBookVoice")
        Me.TabPhoneBookVoice.BackColor = System.Drawing.SystemColors.Control
        Me.TabPhoneBookVoice.Controls.Add(Me.GroupBox24)
        Me.TabPhoneBookVoice.Name = "TabPhoneBookVoice"
        Me.TT.SetToolTip(Me.TabPhoneBookVoice, resources.GetString("TabPhoneBookVoice.ToolTip"))
        '
        'GroupBox24
        '
        resources.ApplyResources(Me.GroupBox24, "GroupBox24")
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel16)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel15)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel14)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel13)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel12)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel11)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel10)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel9)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel8)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel7)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel6)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel5)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel4)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel3)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel2)
        Me.GroupBox24.Controls.Add(Me.FlowLayoutPanel1)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox24, resources.GetString("GroupBox24.ToolTip"))
        '
        'FlowLayoutPanel16
        '
        resources.ApplyResources(Me.FlowLayoutPanel16, "FlowLayoutPanel16")
        Me.FlowLayoutPanel16.Controls.Add(Me.TXTPhonebookVoiceSlot16)
        Me.FlowLayoutPanel16.Controls.Add(Me.ChkAutoanswer16)
        Me.FlowLayoutPanel16.Controls.Add(Me.ChkCenter16)
        Me.FlowLayoutPanel16.Controls.Add(Me.UpDownPrioVoice16)
        Me.FlowLayoutPanel16.Controls.Add(Me.ChkGreenButton16)
        Me.FlowLayoutPanel16.Controls.Add(Me.ChkBlackButton16)
        Me.FlowLayoutPanel16.Controls.Add(Me.ChkSOS16)
        Me.FlowLayoutPanel16.Controls.Add(Me.ChkLifecheck16)
        Me.FlowLayoutPanel16.Name = "FlowLayoutPanel16"
        Me.TT.SetToolTip(Me.FlowLayoutPanel16, resources.GetString("FlowLayoutPanel16.ToolTip"))
        '
        'TXTPhonebookVoiceSlot16
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot16, "TXTPhonebookVoiceSlot16")
        Me.TXTPhonebookVoiceSlot16.Name = "TXTPhonebookVoiceSlot16"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot16, resources.GetString("TXTPhonebookVoiceSlot16.ToolTip"))
        '
        'ChkAutoanswer16
        '
        resources.ApplyResources(Me.ChkAutoanswer16, "ChkAutoanswer16")
        Me.ChkAutoanswer16.Name = "ChkAutoanswer16"
        Me.TT.SetToolTip(Me.ChkAutoanswer16, resources.GetString("ChkAutoanswer16.ToolTip"))
        Me.ChkAutoanswer16.UseVisualStyleBackColor = True
        '
        'ChkCenter16
        '
        resources.ApplyResources(Me.ChkCenter16, "ChkCenter16")
        Me.ChkCenter16.Name = "ChkCenter16"
        Me.TT.SetToolTip(Me.ChkCenter16, resources.GetString("ChkCenter16.ToolTip"))
        Me.ChkCenter16.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice16
        '
        resources.ApplyResources(Me.UpDownPrioVoice16, "UpDownPrioVoice16")
        Me.UpDownPrioVoice16.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice16.Name = "UpDownPrioVoice16"
        Me.TT.SetToolTip(Me.UpDownPrioVoice16, resources.GetString("UpDownPrioVoice16.ToolTip"))
        '
        'ChkGreenButton16
        '
        resources.ApplyResources(Me.ChkGreenButton16, "ChkGreenButton16")
        Me.ChkGreenButton16.Name = "ChkGreenButton16"
        Me.TT.SetToolTip(Me.ChkGreenButton16, resources.GetString("ChkGreenButton16.ToolTip"))
        Me.ChkGreenButton16.UseVisualStyleBackColor = True
        '
        'ChkBlackButton16
        '
        resources.ApplyResources(Me.ChkBlackButton16, "ChkBlackButton16")
        Me.ChkBlackButton16.Name = "ChkBlackButton16"
        Me.TT.SetToolTip(Me.ChkBlackButton16, resources.GetString("ChkBlackButton16.ToolTip"))
        Me.ChkBlackButton16.UseVisualStyleBackColor = True
        '
        'ChkSOS16
        '
        resources.ApplyResources(Me.ChkSOS16, "ChkSOS16")
        Me.ChkSOS16.Name = "ChkSOS16"
        Me.TT.SetToolTip(Me.ChkSOS16, resources.GetString("ChkSOS16.ToolTip"))
        Me.ChkSOS16.UseVisualStyleBackColor = True
        '
        'ChkLifecheck16
        '
        resources.ApplyResources(Me.ChkLifecheck16, "ChkLifecheck16")
        Me.ChkLifecheck16.Name = "ChkLifecheck16"
        Me.TT.SetToolTip(Me.ChkLifecheck16, resources.GetString("ChkLifecheck16.ToolTip"))
        Me.ChkLifecheck16.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel15
        '
        resources.ApplyResources(Me.FlowLayoutPanel15, "FlowLayoutPanel15")
        Me.FlowLayoutPanel15.Controls.Add(Me.TXTPhonebookVoiceSlot15)
        Me.FlowLayoutPanel15.Controls.Add(Me.ChkAutoanswer15)
        Me.FlowLayoutPanel15.Controls.Add(Me.ChkCenter15)
        Me.FlowLayoutPanel15.Controls.Add(Me.UpDownPrioVoice15)
        Me.FlowLayoutPanel15.Controls.Add(Me.ChkGreenButton15)
        Me.FlowLayoutPanel15.Controls.Add(Me.ChkBlackButton15)
        Me.FlowLayoutPanel15.Controls.Add(Me.ChkSOS15)
        Me.FlowLayoutPanel15.Controls.Add(Me.ChkLifecheck15)
        Me.FlowLayoutPanel15.Name = "FlowLayoutPanel15"
        Me.TT.SetToolTip(Me.FlowLayoutPanel15, resources.GetString("FlowLayoutPanel15.ToolTip"))
        '
        'TXTPhonebookVoiceSlot15
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot15, "TXTPhonebookVoiceSlot15")
        Me.TXTPhonebookVoiceSlot15.Name = "TXTPhonebookVoiceSlot15"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot15, resources.GetString("TXTPhonebookVoiceSlot15.ToolTip"))
        '
        'ChkAutoanswer15
        '
        resources.ApplyResources(Me.ChkAutoanswer15, "ChkAutoanswer15")
        Me.ChkAutoanswer15.Name = "ChkAutoanswer15"
        Me.TT.SetToolTip(Me.ChkAutoanswer15, resources.GetString("ChkAutoanswer15.ToolTip"))
        Me.ChkAutoanswer15.UseVisualStyleBackColor = True
        '
        'ChkCenter15
        '
        resources.ApplyResources(Me.ChkCenter15, "ChkCenter15")
        Me.ChkCenter15.Name = "ChkCenter15"
        Me.TT.SetToolTip(Me.ChkCenter15, resources.GetString("ChkCenter15.ToolTip"))
        Me.ChkCenter15.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice15
        '
        resources.ApplyResources(Me.UpDownPrioVoice15, "UpDownPrioVoice15")
        Me.UpDownPrioVoice15.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice15.Name = "UpDownPrioVoice15"
        Me.TT.SetToolTip(Me.UpDownPrioVoice15, resources.GetString("UpDownPrioVoice15.ToolTip"))
        '
        'ChkGreenButton15
        '
        resources.ApplyResources(Me.ChkGreenButton15, "ChkGreenButton15")
        Me.ChkGreenButton15.Name = "ChkGreenButton15"
        Me.TT.SetToolTip(Me.ChkGreenButton15, resources.GetString("ChkGreenButton15.ToolTip"))
        Me.ChkGreenButton15.UseVisualStyleBackColor = True
        '
        'ChkBlackButton15
        '
        resources.ApplyResources(Me.ChkBlackButton15, "ChkBlackButton15")
        Me.ChkBlackButton15.Name = "ChkBlackButton15"
        Me.TT.SetToolTip(Me.ChkBlackButton15, resources.GetString("ChkBlackButton15.ToolTip"))
        Me.ChkBlackButton15.UseVisualStyleBackColor = True
        '
        'ChkSOS15
        '
        resources.ApplyResources(Me.ChkSOS15, "ChkSOS15")
        Me.ChkSOS15.Name = "ChkSOS15"
        Me.TT.SetToolTip(Me.ChkSOS15, resources.GetString("ChkSOS15.ToolTip"))
        Me.ChkSOS15.UseVisualStyleBackColor = True
        '
        'ChkLifecheck15
        '
        resources.ApplyResources(Me.ChkLifecheck15, "ChkLifecheck15")
        Me.ChkLifecheck15.Name = "ChkLifecheck15"
        Me.TT.SetToolTip(Me.ChkLifecheck15, resources.GetString("ChkLifecheck15.ToolTip"))
        Me.ChkLifecheck15.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel14
        '
        resources.ApplyResources(Me.FlowLayoutPanel14, "FlowLayoutPanel14")
        Me.FlowLayoutPanel14.Controls.Add(Me.TXTPhonebookVoiceSlot14)
        Me.FlowLayoutPanel14.Controls.Add(Me.ChkAutoanswer14)
        Me.FlowLayoutPanel14.Controls.Add(Me.ChkCenter14)
        Me.FlowLayoutPanel14.Controls.Add(Me.UpDownPrioVoice14)
        Me.FlowLayoutPanel14.Controls.Add(Me.ChkGreenButton14)
        Me.FlowLayoutPanel14.Controls.Add(Me.ChkBlackButton14)
        Me.FlowLayoutPanel14.Controls.Add(Me.ChkSOS14)
        Me.FlowLayoutPanel14.Controls.Add(Me.ChkLifecheck14)
        Me.FlowLayoutPanel14.Name = "FlowLayoutPanel14"
        Me.TT.SetToolTip(Me.FlowLayoutPanel14, resources.GetString("FlowLayoutPanel14.ToolTip"))
        '
        'TXTPhonebookVoiceSlot14
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot14, "TXTPhonebookVoiceSlot14")
        Me.TXTPhonebookVoiceSlot14.Name = "TXTPhonebookVoiceSlot14"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot14, resources.GetString("TXTPhonebookVoiceSlot14.ToolTip"))
        '
        'ChkAutoanswer14
        '
        resources.ApplyResources(Me.ChkAutoanswer14, "ChkAutoanswer14")
        Me.ChkAutoanswer14.Name = "ChkAutoanswer14"
        Me.TT.SetToolTip(Me.ChkAutoanswer14, resources.GetString("ChkAutoanswer14.ToolTip"))
        Me.ChkAutoanswer14.UseVisualStyleBackColor = True
        '
        'ChkCenter14
        '
        resources.ApplyResources(Me.ChkCenter14, "ChkCenter14")
        Me.ChkCenter14.Name = "ChkCenter14"
        Me.TT.SetToolTip(Me.ChkCenter14, resources.GetString("ChkCenter14.ToolTip"))
        Me.ChkCenter14.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice14
        '
        resources.ApplyResources(Me.UpDownPrioVoice14, "UpDownPrioVoice14")
        Me.UpDownPrioVoice14.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice14.Name = "UpDownPrioVoice14"
        Me.TT.SetToolTip(Me.UpDownPrioVoice14, resources.GetString("UpDownPrioVoice14.ToolTip"))
        '
        'ChkGreenButton14
        '
        resources.ApplyResources(Me.ChkGreenButton14, "ChkGreenButton14")
        Me.ChkGreenButton14.Name = "ChkGreenButton14"
        Me.TT.SetToolTip(Me.ChkGreenButton14, resources.GetString("ChkGreenButton14.ToolTip"))
        Me.ChkGreenButton14.UseVisualStyleBackColor = True
        '
        'ChkBlackButton14
        '
        resources.ApplyResources(Me.ChkBlackButton14, "ChkBlackButton14")
        Me.ChkBlackButton14.Name = "ChkBlackButton14"
        Me.TT.SetToolTip(Me.ChkBlackButton14, resources.GetString("ChkBlackButton14.ToolTip"))
        Me.ChkBlackButton14.UseVisualStyleBackColor = True
        '
        'ChkSOS14
        '
        resources.ApplyResources(Me.ChkSOS14, "ChkSOS14")
        Me.ChkSOS14.Name = "ChkSOS14"
        Me.TT.SetToolTip(Me.ChkSOS14, resources.GetString("ChkSOS14.ToolTip"))
        Me.ChkSOS14.UseVisualStyleBackColor = True
        '
        'ChkLifecheck14
        '
        resources.ApplyResources(Me.ChkLifecheck14, "ChkLifecheck14")
        Me.ChkLifecheck14.Name = "ChkLifecheck14"
        Me.TT.SetToolTip(Me.ChkLifecheck14, resources.GetString("ChkLifecheck14.ToolTip"))
        Me.ChkLifecheck14.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel13
        '
        resources.ApplyResources(Me.FlowLayoutPanel13, "FlowLayoutPanel13")
        Me.FlowLayoutPanel13.Controls.Add(Me.TXTPhonebookVoiceSlot13)
        Me.FlowLayoutPanel13.Controls.Add(Me.ChkAutoanswer13)
        Me.FlowLayoutPanel13.Controls.Add(Me.ChkCenter13)
        Me.FlowLayoutPanel13.Controls.Add(Me.UpDownPrioVoice13)
        Me.FlowLayoutPanel13.Controls.Add(Me.ChkGreenButton13)
        Me.FlowLayoutPanel13.Controls.Add(Me.ChkBlackButton13)
        Me.FlowLayoutPanel13.Controls.Add(Me.ChkSOS13)
        Me.FlowLayoutPanel13.Controls.Add(Me.ChkLifecheck13)
        Me.FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        Me.TT.SetToolTip(Me.FlowLayoutPanel13, resources.GetString("FlowLayoutPanel13.ToolTip"))
        '
        'TXTPhonebookVoiceSlot13
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot13, "TXTPhonebookVoiceSlot13")
        Me.TXTPhonebookVoiceSlot13.Name = "TXTPhonebookVoiceSlot13"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot13, resources.GetString("TXTPhonebookVoiceSlot13.ToolTip"))
        '
        'ChkAutoanswer13
        '
        resources.ApplyResources(Me.ChkAutoanswer13, "ChkAutoanswer13")
        Me.ChkAutoanswer13.Name = "ChkAutoanswer13"
        Me.TT.SetToolTip(Me.ChkAutoanswer13, resources.GetString("ChkAutoanswer13.ToolTip"))
        Me.ChkAutoanswer13.UseVisualStyleBackColor = True
        '
        'ChkCenter13
        '
        resources.ApplyResources(Me.ChkCenter13, "ChkCenter13")
        Me.ChkCenter13.Name = "ChkCenter13"
        Me.TT.SetToolTip(Me.ChkCenter13, resources.GetString("ChkCenter13.ToolTip"))
        Me.ChkCenter13.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice13
        '
        resources.ApplyResources(Me.UpDownPrioVoice13, "UpDownPrioVoice13")
        Me.UpDownPrioVoice13.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice13.Name = "UpDownPrioVoice13"
        Me.TT.SetToolTip(Me.UpDownPrioVoice13, resources.GetString("UpDownPrioVoice13.ToolTip"))
        '
        'ChkGreenButton13
        '
        resources.ApplyResources(Me.ChkGreenButton13, "ChkGreenButton13")
        Me.ChkGreenButton13.Name = "ChkGreenButton13"
        Me.TT.SetToolTip(Me.ChkGreenButton13, resources.GetString("ChkGreenButton13.ToolTip"))
        Me.ChkGreenButton13.UseVisualStyleBackColor = True
        '
        'ChkBlackButton13
        '
        resources.ApplyResources(Me.ChkBlackButton13, "ChkBlackButton13")
        Me.ChkBlackButton13.Name = "ChkBlackButton13"
        Me.TT.SetToolTip(Me.ChkBlackButton13, resources.GetString("ChkBlackButton13.ToolTip"))
        Me.ChkBlackButton13.UseVisualStyleBackColor = True
        '
        'ChkSOS13
        '
        resources.ApplyResources(Me.ChkSOS13, "ChkSOS13")
        Me.ChkSOS13.Name = "ChkSOS13"
        Me.TT.SetToolTip(Me.ChkSOS13, resources.GetString("ChkSOS13.ToolTip"))
        Me.ChkSOS13.UseVisualStyleBackColor = True
        '
        'ChkLifecheck13
        '
        resources.ApplyResources(Me.ChkLifecheck13, "ChkLifecheck13")
        Me.ChkLifecheck13.Name = "ChkLifecheck13"
        Me.TT.SetToolTip(Me.ChkLifecheck13, resources.GetString("ChkLifecheck13.ToolTip"))
        Me.ChkLifecheck13.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel12
        '
        resources.ApplyResources(Me.FlowLayoutPanel12, "FlowLayoutPanel12")
        Me.FlowLayoutPanel12.Controls.Add(Me.TXTPhonebookVoiceSlot12)
        Me.FlowLayoutPanel12.Controls.Add(Me.ChkAutoanswer12)
        Me.FlowLayoutPanel12.Controls.Add(Me.ChkCenter12)
        Me.FlowLayoutPanel12.Controls.Add(Me.UpDownPrioVoice12)
        Me.FlowLayoutPanel12.Controls.Add(Me.ChkGreenButton12)
        Me.FlowLayoutPanel12.Controls.Add(Me.ChkBlackButton12)
        Me.FlowLayoutPanel12.Controls.Add(Me.ChkSOS12)
        Me.FlowLayoutPanel12.Controls.Add(Me.ChkLifecheck12)
        Me.FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        Me.TT.SetToolTip(Me.FlowLayoutPanel12, resources.GetString("FlowLayoutPanel12.ToolTip"))
        '
        'TXTPhonebookVoiceSlot12
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot12, "TXTPhonebookVoiceSlot12")
        Me.TXTPhonebookVoiceSlot12.Name = "TXTPhonebookVoiceSlot12"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot12, resources.GetString("TXTPhonebookVoiceSlot12.ToolTip"))
        '
        'ChkAutoanswer12
        '
        resources.ApplyResources(Me.ChkAutoanswer12, "ChkAutoanswer12")
        Me.ChkAutoanswer12.Name = "ChkAutoanswer12"
        Me.TT.SetToolTip(Me.ChkAutoanswer12, resources.GetString("ChkAutoanswer12.ToolTip"))
        Me.ChkAutoanswer12.UseVisualStyleBackColor = True
        '
        'ChkCenter12
        '
        resources.ApplyResources(Me.ChkCenter12, "ChkCenter12")
        Me.ChkCenter12.Name = "ChkCenter12"
        Me.TT.SetToolTip(Me.ChkCenter12, resources.GetString("ChkCenter12.ToolTip"))
        Me.ChkCenter12.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice12
        '
        resources.ApplyResources(Me.UpDownPrioVoice12, "UpDownPrioVoice12")
        Me.UpDownPrioVoice12.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice12.Name = "UpDownPrioVoice12"
        Me.TT.SetToolTip(Me.UpDownPrioVoice12, resources.GetString("UpDownPrioVoice12.ToolTip"))
        '
        'ChkGreenButton12
        '
        resources.ApplyResources(Me.ChkGreenButton12, "ChkGreenButton12")
        Me.ChkGreenButton12.Name = "ChkGreenButton12"
        Me.TT.SetToolTip(Me.ChkGreenButton12, resources.GetString("ChkGreenButton12.ToolTip"))
        Me.ChkGreenButton12.UseVisualStyleBackColor = True
        '
        'ChkBlackButton12
        '
        resources.ApplyResources(Me.ChkBlackButton12, "ChkBlackButton12")
        Me.ChkBlackButton12.Name = "ChkBlackButton12"
        Me.TT.SetToolTip(Me.ChkBlackButton12, resources.GetString("ChkBlackButton12.ToolTip"))
        Me.ChkBlackButton12.UseVisualStyleBackColor = True
        '
        'ChkSOS12
        '
        resources.ApplyResources(Me.ChkSOS12, "ChkSOS12")
        Me.ChkSOS12.Name = "ChkSOS12"
        Me.TT.SetToolTip(Me.ChkSOS12, resources.GetString("ChkSOS12.ToolTip"))
        Me.ChkSOS12.UseVisualStyleBackColor = True
        '
        'ChkLifecheck12
        '
        resources.ApplyResources(Me.ChkLifecheck12, "ChkLifecheck12")
        Me.ChkLifecheck12.Name = "ChkLifecheck12"
        Me.TT.SetToolTip(Me.ChkLifecheck12, resources.GetString("ChkLifecheck12.ToolTip"))
        Me.ChkLifecheck12.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel11
        '
        resources.ApplyResources(Me.FlowLayoutPanel11, "FlowLayoutPanel11")
        Me.FlowLayoutPanel11.Controls.Add(Me.TXTPhonebookVoiceSlot11)
        Me.FlowLayoutPanel11.Controls.Add(Me.ChkAutoanswer11)
        Me.FlowLayoutPanel11.Controls.Add(Me.ChkCenter11)
        Me.FlowLayoutPanel11.Controls.Add(Me.UpDownPrioVoice11)
        Me.FlowLayoutPanel11.Controls.Add(Me.ChkGreenButton11)
        Me.FlowLayoutPanel11.Controls.Add(Me.ChkBlackButton11)
        Me.FlowLayoutPanel11.Controls.Add(Me.ChkSOS11)
        Me.FlowLayoutPanel11.Controls.Add(Me.ChkLifecheck11)
        Me.FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        Me.TT.SetToolTip(Me.FlowLayoutPanel11, resources.GetString("FlowLayoutPanel11.ToolTip"))
        '
        'TXTPhonebookVoiceSlot11
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot11, "TXTPhonebookVoiceSlot11")
        Me.TXTPhonebookVoiceSlot11.Name = "TXTPhonebookVoiceSlot11"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot11, resources.GetString("TXTPhonebookVoiceSlot11.ToolTip"))
        '
        'ChkAutoanswer11
        '
        resources.ApplyResources(Me.ChkAutoanswer11, "ChkAutoanswer11")
        Me.ChkAutoanswer11.Name = "ChkAutoanswer11"
        Me.TT.SetToolTip(Me.ChkAutoanswer11, resources.GetString("ChkAutoanswer11.ToolTip"))
        Me.ChkAutoanswer11.UseVisualStyleBackColor = True
        '
        'ChkCenter11
        '
        resources.ApplyResources(Me.ChkCenter11, "ChkCenter11")
        Me.ChkCenter11.Name = "ChkCenter11"
        Me.TT.SetToolTip(Me.ChkCenter11, resources.GetString("ChkCenter11.ToolTip"))
        Me.ChkCenter11.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice11
        '
        resources.ApplyResources(Me.UpDownPrioVoice11, "UpDownPrioVoice11")
        Me.UpDownPrioVoice11.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice11.Name = "UpDownPrioVoice11"
        Me.TT.SetToolTip(Me.UpDownPrioVoice11, resources.GetString("UpDownPrioVoice11.ToolTip"))
        '
        'ChkGreenButton11
        '
        resources.ApplyResources(Me.ChkGreenButton11, "ChkGreenButton11")
        Me.ChkGreenButton11.Name = "ChkGreenButton11"
        Me.TT.SetToolTip(Me.ChkGreenButton11, resources.GetString("ChkGreenButton11.ToolTip"))
        Me.ChkGreenButton11.UseVisualStyleBackColor = True
        '
        'ChkBlackButton11
        '
        resources.ApplyResources(Me.ChkBlackButton11, "ChkBlackButton11")
        Me.ChkBlackButton11.Name = "ChkBlackButton11"
        Me.TT.SetToolTip(Me.ChkBlackButton11, resources.GetString("ChkBlackButton11.ToolTip"))
        Me.ChkBlackButton11.UseVisualStyleBackColor = True
        '
        'ChkSOS11
        '
        resources.ApplyResources(Me.ChkSOS11, "ChkSOS11")
        Me.ChkSOS11.Name = "ChkSOS11"
        Me.TT.SetToolTip(Me.ChkSOS11, resources.GetString("ChkSOS11.ToolTip"))
        Me.ChkSOS11.UseVisualStyleBackColor = True
        '
        'ChkLifecheck11
        '
        resources.ApplyResources(Me.ChkLifecheck11, "ChkLifecheck11")
        Me.ChkLifecheck11.Name = "ChkLifecheck11"
        Me.TT.SetToolTip(Me.ChkLifecheck11, resources.GetString("ChkLifecheck11.ToolTip"))
        Me.ChkLifecheck11.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel10
        '
        resources.ApplyResources(Me.FlowLayoutPanel10, "FlowLayoutPanel10")
        Me.FlowLayoutPanel10.Controls.Add(Me.TXTPhonebookVoiceSlot10)
        Me.FlowLayoutPanel10.Controls.Add(Me.ChkAutoanswer10)
        Me.FlowLayoutPanel10.Controls.Add(Me.ChkCenter10)
        Me.FlowLayoutPanel10.Controls.Add(Me.UpDownPrioVoice10)
        Me.FlowLayoutPanel10.Controls.Add(Me.ChkGreenButton10)
        Me.FlowLayoutPanel10.Controls.Add(Me.ChkBlackButton10)
        Me.FlowLayoutPanel10.Controls.Add(Me.ChkSOS10)
        Me.FlowLayoutPanel10.Controls.Add(Me.ChkLifecheck10)
        Me.FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        Me.TT.SetToolTip(Me.FlowLayoutPanel10, resources.GetString("FlowLayoutPanel10.ToolTip"))
        '
        'TXTPhonebookVoiceSlot10
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot10, "TXTPhonebookVoiceSlot10")
        Me.TXTPhonebookVoiceSlot10.Name = "TXTPhonebookVoiceSlot10"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot10, resources.GetString("TXTPhonebookVoiceSlot10.ToolTip"))
        '
        'ChkAutoanswer10
        '
        resources.ApplyResources(Me.ChkAutoanswer10, "ChkAutoanswer10")
        Me.ChkAutoanswer10.Name = "ChkAutoanswer10"
        Me.TT.SetToolTip(Me.ChkAutoanswer10, resources.GetString("ChkAutoanswer10.ToolTip"))
        Me.ChkAutoanswer10.UseVisualStyleBackColor = True
        '
        'ChkCenter10
        '
        resources.ApplyResources(Me.ChkCenter10, "ChkCenter10")
        Me.ChkCenter10.Name = "ChkCenter10"
        Me.TT.SetToolTip(Me.ChkCenter10, resources.GetString("ChkCenter10.ToolTip"))
        Me.ChkCenter10.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice10
        '
        resources.ApplyResources(Me.UpDownPrioVoice10, "UpDownPrioVoice10")
        Me.UpDownPrioVoice10.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice10.Name = "UpDownPrioVoice10"
        Me.TT.SetToolTip(Me.UpDownPrioVoice10, resources.GetString("UpDownPrioVoice10.ToolTip"))
        '
        'ChkGreenButton10
        '
        resources.ApplyResources(Me.ChkGreenButton10, "ChkGreenButton10")
        Me.ChkGreenButton10.Name = "ChkGreenButton10"
        Me.TT.SetToolTip(Me.ChkGreenButton10, resources.GetString("ChkGreenButton10.ToolTip"))
        Me.ChkGreenButton10.UseVisualStyleBackColor = True
        '
        'ChkBlackButton10
        '
        resources.ApplyResources(Me.ChkBlackButton10, "ChkBlackButton10")
        Me.ChkBlackButton10.Name = "ChkBlackButton10"
        Me.TT.SetToolTip(Me.ChkBlackButton10, resources.GetString("ChkBlackButton10.ToolTip"))
        Me.ChkBlackButton10.UseVisualStyleBackColor = True
        '
        'ChkSOS10
        '
        resources.ApplyResources(Me.ChkSOS10, "ChkSOS10")
        Me.ChkSOS10.Name = "ChkSOS10"
        Me.TT.SetToolTip(Me.ChkSOS10, resources.GetString("ChkSOS10.ToolTip"))
        Me.ChkSOS10.UseVisualStyleBackColor = True
        '
        'ChkLifecheck10
        '
        resources.ApplyResources(Me.ChkLifecheck10, "ChkLifecheck10")
        Me.ChkLifecheck10.Name = "ChkLifecheck10"
        Me.TT.SetToolTip(Me.ChkLifecheck10, resources.GetString("ChkLifecheck10.ToolTip"))
        Me.ChkLifecheck10.UseVisualStyleBackColor = True
        '
        'FlowLayoutPanel9
        '
        resources.ApplyResources(Me.FlowLayoutPanel9, "FlowLayoutPanel9")
        Me.FlowLayoutPanel9.Controls.Add(Me.TXTPhonebookVoiceSlot9)
        Me.FlowLayoutPanel9.Controls.Add(Me.ChkAutoanswer9)
        Me.FlowLayoutPanel9.Controls.Add(Me.ChkCenter9)
        Me.FlowLayoutPanel9.Controls.Add(Me.UpDownPrioVoice9)
        Me.FlowLayoutPanel9.Controls.Add(Me.ChkGreenButton9)
        Me.FlowLayoutPanel9.Controls.Add(Me.ChkBlackButton9)
        Me.FlowLayoutPanel9.Controls.Add(Me.ChkSOS9)
        Me.FlowLayoutPanel9.Controls.Add(Me.ChkLifecheck9)
        Me.FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        Me.TT.SetToolTip(Me.FlowLayoutPanel9, resources.GetString("FlowLayoutPanel9.ToolTip"))
        '
        'TXTPhonebookVoiceSlot9
        '
        resources.ApplyResources(Me.TXTPhonebookVoiceSlot9, "TXTPhonebookVoiceSlot9")
        Me.TXTPhonebookVoiceSlot9.Name = "TXTPhonebookVoiceSlot9"
        Me.TT.SetToolTip(Me.TXTPhonebookVoiceSlot9, resources.GetString("TXTPhonebookVoiceSlot9.ToolTip"))
        '
        'ChkAutoanswer9
        '
        resources.ApplyResources(Me.ChkAutoanswer9, "ChkAutoanswer9")
        Me.ChkAutoanswer9.Name = "ChkAutoanswer9"
        Me.TT.SetToolTip(Me.ChkAutoanswer9, resources.GetString("ChkAutoanswer9.ToolTip"))
        Me.ChkAutoanswer9.UseVisualStyleBackColor = True
        '
        'ChkCenter9
        '
        resources.ApplyResources(Me.ChkCenter9, "ChkCenter9")
        Me.ChkCenter9.Name = "ChkCenter9"
        Me.TT.SetToolTip(Me.ChkCenter9, resources.GetString("ChkCenter9.ToolTip"))
        Me.ChkCenter9.UseVisualStyleBackColor = True
        '
        'UpDownPrioVoice9
        '
        resources.ApplyResources(Me.UpDownPrioVoice9, "UpDownPrioVoice9")
        Me.UpDownPrioVoice9.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownPrioVoice9.Name = "UpDownPrioVoice9"
        Me.TT.SetToolTip(Me.UpDownPrioVoice9, resources.GetString("UpDownPrioVoice9.ToolTip"))
    End Sub

End Class
