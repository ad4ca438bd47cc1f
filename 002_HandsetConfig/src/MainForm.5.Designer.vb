Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ChkSwitchOnWithRedButton.Checked = True
        Me.ChkSwitchOnWithRedButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkSwitchOnWithRedButton.Name = "ChkSwitchOnWithRedButton"
        Me.TT.SetToolTip(Me.ChkSwitchOnWithRedButton, resources.GetString("ChkSwitchOnWithRedButton.ToolTip"))
        Me.ChkSwitchOnWithRedButton.UseVisualStyleBackColor = True
        '
        'Label109
        '
        resources.ApplyResources(Me.Label109, "Label109")
        Me.Label109.Name = "Label109"
        Me.TT.SetToolTip(Me.Label109, resources.GetString("Label109.ToolTip"))
        '
        'NumUpDownRedButtonPushDelay
        '
        resources.ApplyResources(Me.NumUpDownRedButtonPushDelay, "NumUpDownRedButtonPushDelay")
        Me.NumUpDownRedButtonPushDelay.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NumUpDownRedButtonPushDelay.Name = "NumUpDownRedButtonPushDelay"
        Me.TT.SetToolTip(Me.NumUpDownRedButtonPushDelay, resources.GetString("NumUpDownRedButtonPushDelay.ToolTip"))
        '
        'Label80
        '
        resources.ApplyResources(Me.Label80, "Label80")
        Me.Label80.Name = "Label80"
        Me.TT.SetToolTip(Me.Label80, resources.GetString("Label80.ToolTip"))
        '
        'UpDownTimeLimitNoService
        '
        resources.ApplyResources(Me.UpDownTimeLimitNoService, "UpDownTimeLimitNoService")
        Me.UpDownTimeLimitNoService.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.UpDownTimeLimitNoService.Name = "UpDownTimeLimitNoService"
        Me.TT.SetToolTip(Me.UpDownTimeLimitNoService, resources.GetString("UpDownTimeLimitNoService.ToolTip"))
        Me.UpDownTimeLimitNoService.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'TabLifecheck
        '
        resources.ApplyResources(Me.TabLifecheck, "TabLifecheck")
        Me.TabLifecheck.BackColor = System.Drawing.SystemColors.Control
        Me.TabLifecheck.Controls.Add(Me.LblAttentionLiveCheckVoice)
        Me.TabLifecheck.Controls.Add(Me.Label88)
        Me.TabLifecheck.Controls.Add(Me.Label87)
        Me.TabLifecheck.Controls.Add(Me.UpDownLifecheckPrealarm)
        Me.TabLifecheck.Controls.Add(Me.cbxManualLifecheck)
        Me.TabLifecheck.Controls.Add(Me.Label29)
        Me.TabLifecheck.Controls.Add(Me.Label28)
        Me.TabLifecheck.Controls.Add(Me.UpDownLifeCheckInterval)
        Me.TabLifecheck.Controls.Add(Me.cbxLifeCheckMode)
        Me.TabLifecheck.Name = "TabLifecheck"
        Me.TT.SetToolTip(Me.TabLifecheck, resources.GetString("TabLifecheck.ToolTip"))
        '
        'LblAttentionLiveCheckVoice
        '
        resources.ApplyResources(Me.LblAttentionLiveCheckVoice, "LblAttentionLiveCheckVoice")
        Me.LblAttentionLiveCheckVoice.Name = "LblAttentionLiveCheckVoice"
        Me.TT.SetToolTip(Me.LblAttentionLiveCheckVoice, resources.GetString("LblAttentionLiveCheckVoice.ToolTip"))
        '
        'Label88
        '
        resources.ApplyResources(Me.Label88, "Label88")
        Me.Label88.Name = "Label88"
        Me.TT.SetToolTip(Me.Label88, resources.GetString("Label88.ToolTip"))
        '
        'Label87
        '
        resources.ApplyResources(Me.Label87, "Label87")
        Me.Label87.Name = "Label87"
        Me.TT.SetToolTip(Me.Label87, resources.GetString("Label87.ToolTip"))
        '
        'UpDownLifecheckPrealarm
        '
        resources.ApplyResources(Me.UpDownLifecheckPrealarm, "UpDownLifecheckPrealarm")
        Me.UpDownLifecheckPrealarm.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.UpDownLifecheckPrealarm.Name = "UpDownLifecheckPrealarm"
        Me.TT.SetToolTip(Me.UpDownLifecheckPrealarm, resources.GetString("UpDownLifecheckPrealarm.ToolTip"))
        Me.UpDownLifecheckPrealarm.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'cbxManualLifecheck
        '
        resources.ApplyResources(Me.cbxManualLifecheck, "cbxManualLifecheck")
        Me.cbxManualLifecheck.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxManualLifecheck.FormattingEnabled = True
        Me.cbxManualLifecheck.Name = "cbxManualLifecheck"
        Me.TT.SetToolTip(Me.cbxManualLifecheck, resources.GetString("cbxManualLifecheck.ToolTip"))
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        Me.TT.SetToolTip(Me.Label29, resources.GetString("Label29.ToolTip"))
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        Me.TT.SetToolTip(Me.Label28, resources.GetString("Label28.ToolTip"))
        '
        'UpDownLifeCheckInterval
        '
        resources.ApplyResources(Me.UpDownLifeCheckInterval, "UpDownLifeCheckInterval")
        Me.UpDownLifeCheckInterval.Maximum = New Decimal(New Integer() {4032, 0, 0, 0})
        Me.UpDownLifeCheckInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownLifeCheckInterval.Name = "UpDownLifeCheckInterval"
        Me.TT.SetToolTip(Me.UpDownLifeCheckInterval, resources.GetString("UpDownLifeCheckInterval.ToolTip"))
        Me.UpDownLifeCheckInterval.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'cbxLifeCheckMode
        '
        resources.ApplyResources(Me.cbxLifeCheckMode, "cbxLifeCheckMode")
        Me.cbxLifeCheckMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxLifeCheckMode.FormattingEnabled = True
        Me.cbxLifeCheckMode.Name = "cbxLifeCheckMode"
        Me.TT.SetToolTip(Me.cbxLifeCheckMode, resources.GetString("cbxLifeCheckMode.ToolTip"))
        '
        'TabLocation
        '
        resources.ApplyResources(Me.TabLocation, "TabLocation")
        Me.TabLocation.BackColor = System.Drawing.SystemColors.Control
        Me.TabLocation.Controls.Add(Me.GrpPanicButton)
        Me.TabLocation.Controls.Add(Me.grpboxEcoMode)
        Me.TabLocation.Controls.Add(Me.GroupBox9)
        Me.TabLocation.Controls.Add(Me.GroupBox8)
        Me.TabLocation.Controls.Add(Me.GroupBox7)
        Me.TabLocation.Name = "TabLocation"
        Me.TT.SetToolTip(Me.TabLocation, resources.GetString("TabLocation.ToolTip"))
        '
        'GrpPanicButton
        '
        resources.ApplyResources(Me.GrpPanicButton, "GrpPanicButton")
        Me.GrpPanicButton.Controls.Add(Me.Label115)
        Me.GrpPanicButton.Controls.Add(Me.Label114)
        Me.GrpPanicButton.Controls.Add(Me.Label113)
        Me.GrpPanicButton.Controls.Add(Me.Label112)
        Me.GrpPanicButton.Controls.Add(Me.Label111)
        Me.GrpPanicButton.Controls.Add(Me.Label110)
        Me.GrpPanicButton.Controls.Add(Me.Label107)
        Me.GrpPanicButton.Controls.Add(Me.TxtPanicSerial5)
        Me.GrpPanicButton.Controls.Add(Me.TxtPanicSerial4)
        Me.GrpPanicButton.Controls.Add(Me.TxtPanicSerial3)
        Me.GrpPanicButton.Controls.Add(Me.TxtPanicSerial2)
        Me.GrpPanicButton.Controls.Add(Me.TxtPanicSerial1)
        Me.GrpPanicButton.Controls.Add(Me.ChkForwardPanicButtonBatteryEmpty)
        Me.GrpPanicButton.Controls.Add(Me.CbxHowToReactToPanicButtons)
        Me.GrpPanicButton.Controls.Add(Me.CbxReactToPanicButtons)
        Me.GrpPanicButton.Name = "GrpPanicButton"
        Me.GrpPanicButton.TabStop = False
        Me.TT.SetToolTip(Me.GrpPanicButton, resources.GetString("GrpPanicButton.ToolTip"))
        '
        'Label115
        '
        resources.ApplyResources(Me.Label115, "Label115")
        Me.Label115.Name = "Label115"
        Me.TT.SetToolTip(Me.Label115, resources.GetString("Label115.ToolTip"))
        '
        'Label114
        '
        resources.ApplyResources(Me.Label114, "Label114")
        Me.Label114.Name = "Label114"
        Me.TT.SetToolTip(Me.Label114, resources.GetString("Label114.ToolTip"))
        '
        'Label113
        '
        resources.ApplyResources(Me.Label113, "Label113")
        Me.Label113.Name = "Label113"
        Me.TT.SetToolTip(Me.Label113, resources.GetString("Label113.ToolTip"))
        '
        'Label112
        '
        resources.ApplyResources(Me.Label112, "Label112")
        Me.Label112.Name = "Label112"
        Me.TT.SetToolTip(Me.Label112, resources.GetString("Label112.ToolTip"))
        '
        'Label111
        '
        resources.ApplyResources(Me.Label111, "Label111")
        Me.Label111.Name = "Label111"
        Me.TT.SetToolTip(Me.Label111, resources.GetString("Label111.ToolTip"))
        '
        'Label110
        '
        resources.ApplyResources(Me.Label110, "Label110")
        Me.Label110.Name = "Label110"
        Me.TT.SetToolTip(Me.Label110, resources.GetString("Label110.ToolTip"))
        '
        'Label107
        '
        resources.ApplyResources(Me.Label107, "Label107")
        Me.Label107.Name = "Label107"
        Me.TT.SetToolTip(Me.Label107, resources.GetString("Label107.ToolTip"))
        '
        'TxtPanicSerial5
        '
        resources.ApplyResources(Me.TxtPanicSerial5, "TxtPanicSerial5")
        Me.TxtPanicSerial5.Name = "TxtPanicSerial5"
        Me.TT.SetToolTip(Me.TxtPanicSerial5, resources.GetString("TxtPanicSerial5.ToolTip"))
        '
        'TxtPanicSerial4
        '
        resources.ApplyResources(Me.TxtPanicSerial4, "TxtPanicSerial4")
        Me.TxtPanicSerial4.Name = "TxtPanicSerial4"
        Me.TT.SetToolTip(Me.TxtPanicSerial4, resources.GetString("TxtPanicSerial4.ToolTip"))
        '
        'TxtPanicSerial3
        '
        resources.ApplyResources(Me.TxtPanicSerial3, "TxtPanicSerial3")
        Me.TxtPanicSerial3.Name = "TxtPanicSerial3"
        Me.TT.SetToolTip(Me.TxtPanicSerial3, resources.GetString("TxtPanicSerial3.ToolTip"))
        '
        'TxtPanicSerial2
        '
        resources.ApplyResources(Me.TxtPanicSerial2, "TxtPanicSerial2")
        Me.TxtPanicSerial2.Name = "TxtPanicSerial2"
        Me.TT.SetToolTip(Me.TxtPanicSerial2, resources.GetString("TxtPanicSerial2.ToolTip"))
        '
        'TxtPanicSerial1
        '
        resources.ApplyResources(Me.TxtPanicSerial1, "TxtPanicSerial1")
        Me.TxtPanicSerial1.Name = "TxtPanicSerial1"
        Me.TT.SetToolTip(Me.TxtPanicSerial1, resources.GetString("TxtPanicSerial1.ToolTip"))
        '
        'ChkForwardPanicButtonBatteryEmpty
        '
        resources.ApplyResources(Me.ChkForwardPanicButtonBatteryEmpty, "ChkForwardPanicButtonBatteryEmpty")
        Me.ChkForwardPanicButtonBatteryEmpty.Name = "ChkForwardPanicButtonBatteryEmpty"
        Me.TT.SetToolTip(Me.ChkForwardPanicButtonBatteryEmpty, resources.GetString("ChkForwardPanicButtonBatteryEmpty.ToolTip"))
        Me.ChkForwardPanicButtonBatteryEmpty.UseVisualStyleBackColor = True
        '
        'CbxHowToReactToPanicButtons
        '
        resources.ApplyResources(Me.CbxHowToReactToPanicButtons, "CbxHowToReactToPanicButtons")
        Me.CbxHowToReactToPanicButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxHowToReactToPanicButtons.FormattingEnabled = True
        Me.CbxHowToReactToPanicButtons.Items.AddRange(New Object() {resources.GetString("CbxHowToReactToPanicButtons.Items"), resources.GetString("CbxHowToReactToPanicButtons.Items1")})
        Me.CbxHowToReactToPanicButtons.Name = "CbxHowToReactToPanicButtons"
        Me.TT.SetToolTip(Me.CbxHowToReactToPanicButtons, resources.GetString("CbxHowToReactToPanicButtons.ToolTip"))
        '
        'CbxReactToPanicButtons
        '
        resources.ApplyResources(Me.CbxReactToPanicButtons, "CbxReactToPanicButtons")
        Me.CbxReactToPanicButtons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxReactToPanicButtons.FormattingEnabled = True
        Me.CbxReactToPanicButtons.Items.AddRange(New Object() {resources.GetString("CbxReactToPanicButtons.Items"), resources.GetString("CbxReactToPanicButtons.Items1"), resources.GetString("CbxReactToPanicButtons.Items2")})
        Me.CbxReactToPanicButtons.Name = "CbxReactToPanicButtons"
        Me.TT.SetToolTip(Me.CbxReactToPanicButtons, resources.GetString("CbxReactToPanicButtons.ToolTip"))
        '
        'grpboxEcoMode
        '
        resources.ApplyResources(Me.grpboxEcoMode, "grpboxEcoMode")
        Me.grpboxEcoMode.Controls.Add(Me.ChkKeepISMOn)
        Me.grpboxEcoMode.Controls.Add(Me.Label86)
        Me.grpboxEcoMode.Controls.Add(Me.NumUpDownEcoNetworkID)
        Me.grpboxEcoMode.Controls.Add(Me.chkUseEcoMode)
        Me.grpboxEcoMode.Name = "grpboxEcoMode"
        Me.grpboxEcoMode.TabStop = False
        Me.TT.SetToolTip(Me.grpboxEcoMode, resources.GetString("grpboxEcoMode.ToolTip"))
        '
        'ChkKeepISMOn
        '
        resources.ApplyResources(Me.ChkKeepISMOn, "ChkKeepISMOn")
        Me.ChkKeepISMOn.Name = "ChkKeepISMOn"
        Me.TT.SetToolTip(Me.ChkKeepISMOn, resources.GetString("ChkKeepISMOn.ToolTip"))
        Me.ChkKeepISMOn.UseVisualStyleBackColor = True
        '
        'Label86
        '
        resources.ApplyResources(Me.Label86, "Label86")
        Me.Label86.Name = "Label86"
        Me.TT.SetToolTip(Me.Label86, resources.GetString("Label86.ToolTip"))
        '
        'NumUpDownEcoNetworkID
        '
        resources.ApplyResources(Me.NumUpDownEcoNetworkID, "NumUpDownEcoNetworkID")
        Me.NumUpDownEcoNetworkID.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumUpDownEcoNetworkID.Name = "NumUpDownEcoNetworkID"
        Me.TT.SetToolTip(Me.NumUpDownEcoNetworkID, resources.GetString("NumUpDownEcoNetworkID.ToolTip"))
        '
        'chkUseEcoMode
        '
        resources.ApplyResources(Me.chkUseEcoMode, "chkUseEcoMode")
        Me.chkUseEcoMode.Name = "chkUseEcoMode"
        Me.TT.SetToolTip(Me.chkUseEcoMode, resources.GetString("chkUseEcoMode.ToolTip"))
        Me.chkUseEcoMode.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Controls.Add(Me.Label26)
        Me.GroupBox9.Controls.Add(Me.CbxSwitchGSF)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox9, resources.GetString("GroupBox9.ToolTip"))
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        Me.TT.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        '
        'CbxSwitchGSF
        '
        resources.ApplyResources(Me.CbxSwitchGSF, "CbxSwitchGSF")
        Me.CbxSwitchGSF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSwitchGSF.FormattingEnabled = True
        Me.CbxSwitchGSF.Name = "CbxSwitchGSF"
        Me.TT.SetToolTip(Me.CbxSwitchGSF, resources.GetString("CbxSwitchGSF.ToolTip"))
        '
        'GroupBox8
        '
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Controls.Add(Me.txtSUPLPort)
        Me.GroupBox8.Controls.Add(Me.Label84)
        Me.GroupBox8.Controls.Add(Me.chkBeaconBatLowWarning)
        Me.GroupBox8.Controls.Add(Me.txtSUPLServer)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.cbxGPSMode)
        Me.GroupBox8.Controls.Add(Me.lblFacilityID)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.UpDownFacilityID)
        Me.GroupBox8.Controls.Add(Me.cbxBeaconMode)
        Me.GroupBox8.Controls.Add(Me.cbxBeaconFilter)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.Label18)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox8, resources.GetString("GroupBox8.ToolTip"))
        '
        'txtSUPLPort
        '
        resources.ApplyResources(Me.txtSUPLPort, "txtSUPLPort")
        Me.txtSUPLPort.Name = "txtSUPLPort"
        Me.TT.SetToolTip(Me.txtSUPLPort, resources.GetString("txtSUPLPort.ToolTip"))
        '
        'Label84
        '
        resources.ApplyResources(Me.Label84, "Label84")
        Me.Label84.Name = "Label84"
        Me.TT.SetToolTip(Me.Label84, resources.GetString("Label84.ToolTip"))
        '
        'chkBeaconBatLowWarning
        '
        resources.ApplyResources(Me.chkBeaconBatLowWarning, "chkBeaconBatLowWarning")
        Me.chkBeaconBatLowWarning.Name = "chkBeaconBatLowWarning"
        Me.TT.SetToolTip(Me.chkBeaconBatLowWarning, resources.GetString("chkBeaconBatLowWarning.ToolTip"))
        Me.chkBeaconBatLowWarning.UseVisualStyleBackColor = True
        '
        'txtSUPLServer
        '
        resources.ApplyResources(Me.txtSUPLServer, "txtSUPLServer")
        Me.txtSUPLServer.Name = "txtSUPLServer"
        Me.TT.SetToolTip(Me.txtSUPLServer, resources.GetString("txtSUPLServer.ToolTip"))
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        Me.TT.SetToolTip(Me.Label10, resources.GetString("Label10.ToolTip"))
        '
        'cbxGPSMode
        '
        resources.ApplyResources(Me.cbxGPSMode, "cbxGPSMode")
        Me.cbxGPSMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxGPSMode.FormattingEnabled = True
        Me.cbxGPSMode.Name = "cbxGPSMode"
        Me.TT.SetToolTip(Me.cbxGPSMode, resources.GetString("cbxGPSMode.ToolTip"))
        '
        'lblFacilityID
        '
        resources.ApplyResources(Me.lblFacilityID, "lblFacilityID")
        Me.lblFacilityID.Name = "lblFacilityID"
        Me.TT.SetToolTip(Me.lblFacilityID, resources.GetString("lblFacilityID.ToolTip"))
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        Me.TT.SetToolTip(Me.Label8, resources.GetString("Label8.ToolTip"))
        '
        'UpDownFacilityID
        '
        resources.ApplyResources(Me.UpDownFacilityID, "UpDownFacilityID")
        Me.UpDownFacilityID.Maximum = New Decimal(New Integer() {4295, 0, 0, 0})
        Me.UpDownFacilityID.Name = "UpDownFacilityID"
        Me.TT.SetToolTip(Me.UpDownFacilityID, resources.GetString("UpDownFacilityID.ToolTip"))
        '
        'cbxBeaconMode
        '
        resources.ApplyResources(Me.cbxBeaconMode, "cbxBeaconMode")
        Me.cbxBeaconMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBeaconMode.FormattingEnabled = True
        Me.cbxBeaconMode.Name = "cbxBeaconMode"
        Me.TT.SetToolTip(Me.cbxBeaconMode, resources.GetString("cbxBeaconMode.ToolTip"))
        '
        'cbxBeaconFilter
        '
        resources.ApplyResources(Me.cbxBeaconFilter, "cbxBeaconFilter")
        Me.cbxBeaconFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxBeaconFilter.FormattingEnabled = True
        Me.cbxBeaconFilter.Name = "cbxBeaconFilter"
        Me.TT.SetToolTip(Me.cbxBeaconFilter, resources.GetString("cbxBeaconFilter.ToolTip"))
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        Me.TT.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        Me.TT.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        '
        'GroupBox7
        '
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Controls.Add(Me.Label70)
        Me.GroupBox7.Controls.Add(Me.Label83)
        Me.GroupBox7.Controls.Add(Me.UpDownWatchmenIntervalTime)
        Me.GroupBox7.Controls.Add(Me.Label82)
        Me.GroupBox7.Controls.Add(Me.UpDownWatchmenDistance)
        Me.GroupBox7.Controls.Add(Me.UpDownBeaconBlockFilter)
        Me.GroupBox7.Controls.Add(Me.Label71)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox7, resources.GetString("GroupBox7.ToolTip"))
        '
        'Label70
        '
        resources.ApplyResources(Me.Label70, "Label70")
        Me.Label70.Name = "Label70"
        Me.TT.SetToolTip(Me.Label70, resources.GetString("Label70.ToolTip"))
        '
        'Label83
        '
        resources.ApplyResources(Me.Label83, "Label83")
        Me.Label83.Name = "Label83"
        Me.TT.SetToolTip(Me.Label83, resources.GetString("Label83.ToolTip"))
        '
        'UpDownWatchmenIntervalTime
        '
        resources.ApplyResources(Me.UpDownWatchmenIntervalTime, "UpDownWatchmenIntervalTime")
        Me.UpDownWatchmenIntervalTime.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.UpDownWatchmenIntervalTime.Name = "UpDownWatchmenIntervalTime"
        Me.TT.SetToolTip(Me.UpDownWatchmenIntervalTime, resources.GetString("UpDownWatchmenIntervalTime.ToolTip"))
        '
        'Label82
        '
        resources.ApplyResources(Me.Label82, "Label82")
        Me.Label82.Name = "Label82"
        Me.TT.SetToolTip(Me.Label82, resources.GetString("Label82.ToolTip"))
        '
        'UpDownWatchmenDistance
        '
        resources.ApplyResources(Me.UpDownWatchmenDistance, "UpDownWatchmenDistance")
        Me.UpDownWatchmenDistance.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownWatchmenDistance.Name = "UpDownWatchmenDistance"
        Me.TT.SetToolTip(Me.UpDownWatchmenDistance, resources.GetString("UpDownWatchmenDistance.ToolTip"))
        '
        'UpDownBeaconBlockFilter
        '
        resources.ApplyResources(Me.UpDownBeaconBlockFilter, "UpDownBeaconBlockFilter")
        Me.UpDownBeaconBlockFilter.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownBeaconBlockFilter.Name = "UpDownBeaconBlockFilter"
        Me.TT.SetToolTip(Me.UpDownBeaconBlockFilter, resources.GetString("UpDownBeaconBlockFilter.ToolTip"))
        Me.UpDownBeaconBlockFilter.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'Label71
        '
        resources.ApplyResources(Me.Label71, "Label71")
        Me.Label71.Name = "Label71"
        Me.TT.SetToolTip(Me.Label71, resources.GetString("Label71.ToolTip"))
        '
        'TabGeofencing
        '
        resources.ApplyResources(Me.TabGeofencing, "TabGeofencing")
        Me.TabGeofencing.BackColor = System.Drawing.SystemColors.Control
        Me.TabGeofencing.Controls.Add(Me.GroupBox13)
        Me.TabGeofencing.Name = "TabGeofencing"
        Me.TT.SetToolTip(Me.TabGeofencing, resources.GetString("TabGeofencing.ToolTip"))
        '
        'GroupBox13
        '
        resources.ApplyResources(Me.GroupBox13, "GroupBox13")
        Me.GroupBox13.Controls.Add(Me.GroupBox18)
        Me.GroupBox13.Controls.Add(Me.GroupBox17)
        Me.GroupBox13.Controls.Add(Me.GroupBox16)
        Me.GroupBox13.Controls.Add(Me.GroupBox15)
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox13, resources.GetString("GroupBox13.ToolTip"))
        '
        'GroupBox18
        '
        resources.ApplyResources(Me.GroupBox18, "GroupBox18")
        Me.GroupBox18.Controls.Add(Me.TxtGeoFencingRange5)
        Me.GroupBox18.Controls.Add(Me.LblGeoFencingRange5)
        Me.GroupBox18.Controls.Add(Me.TxtGeoFencingGPSLong5)
        Me.GroupBox18.Controls.Add(Me.LblGeoFencingLong5)
        Me.GroupBox18.Controls.Add(Me.TxtGeoFencingGPSLat5)
        Me.GroupBox18.Controls.Add(Me.LblGeoFencingLat5)
        Me.GroupBox18.Controls.Add(Me.TxtGeoFencingBeacon5)
        Me.GroupBox18.Controls.Add(Me.LblGeoFencingBeaconID5)
        Me.GroupBox18.Controls.Add(Me.CBXGeoFencingReason5)
        Me.GroupBox18.Controls.Add(Me.Label101)
        Me.GroupBox18.Controls.Add(Me.CBXGeoFencingTyp5)
        Me.GroupBox18.Controls.Add(Me.Label100)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox18, resources.GetString("GroupBox18.ToolTip"))
        '
        'TxtGeoFencingRange5
        '
        resources.ApplyResources(Me.TxtGeoFencingRange5, "TxtGeoFencingRange5")
        Me.TxtGeoFencingRange5.Name = "TxtGeoFencingRange5"
        Me.TT.SetToolTip(Me.TxtGeoFencingRange5, resources.GetString("TxtGeoFencingRange5.ToolTip"))
        '
        'LblGeoFencingRange5
        '
        resources.ApplyResources(Me.LblGeoFencingRange5, "LblGeoFencingRange5")
        Me.LblGeoFencingRange5.Name = "LblGeoFencingRange5"
        Me.TT.SetToolTip(Me.LblGeoFencingRange5, resources.GetString("LblGeoFencingRange5.ToolTip"))
        '
        'TxtGeoFencingGPSLong5
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLong5, "TxtGeoFencingGPSLong5")
        Me.TxtGeoFencingGPSLong5.Name = "TxtGeoFencingGPSLong5"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLong5, resources.GetString("TxtGeoFencingGPSLong5.ToolTip"))
        '
        'LblGeoFencingLong5
        '
        resources.ApplyResources(Me.LblGeoFencingLong5, "LblGeoFencingLong5")
        Me.LblGeoFencingLong5.Name = "LblGeoFencingLong5"
        Me.TT.SetToolTip(Me.LblGeoFencingLong5, resources.GetString("LblGeoFencingLong5.ToolTip"))
        '
        'TxtGeoFencingGPSLat5
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLat5, "TxtGeoFencingGPSLat5")
        Me.TxtGeoFencingGPSLat5.Name = "TxtGeoFencingGPSLat5"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLat5, resources.GetString("TxtGeoFencingGPSLat5.ToolTip"))
        '
        'LblGeoFencingLat5
        '
        resources.ApplyResources(Me.LblGeoFencingLat5, "LblGeoFencingLat5")
        Me.LblGeoFencingLat5.Name = "LblGeoFencingLat5"
        Me.TT.SetToolTip(Me.LblGeoFencingLat5, resources.GetString("LblGeoFencingLat5.ToolTip"))
        '
        'TxtGeoFencingBeacon5
        '
        resources.ApplyResources(Me.TxtGeoFencingBeacon5, "TxtGeoFencingBeacon5")
        Me.TxtGeoFencingBeacon5.Name = "TxtGeoFencingBeacon5"
        Me.TT.SetToolTip(Me.TxtGeoFencingBeacon5, resources.GetString("TxtGeoFencingBeacon5.ToolTip"))
        '
        'LblGeoFencingBeaconID5
        '
        resources.ApplyResources(Me.LblGeoFencingBeaconID5, "LblGeoFencingBeaconID5")
        Me.LblGeoFencingBeaconID5.Name = "LblGeoFencingBeaconID5"
        Me.TT.SetToolTip(Me.LblGeoFencingBeaconID5, resources.GetString("LblGeoFencingBeaconID5.ToolTip"))
        '
        'CBXGeoFencingReason5
        '
        resources.ApplyResources(Me.CBXGeoFencingReason5, "CBXGeoFencingReason5")
        Me.CBXGeoFencingReason5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingReason5.FormattingEnabled = True
        Me.CBXGeoFencingReason5.Name = "CBXGeoFencingReason5"
        Me.TT.SetToolTip(Me.CBXGeoFencingReason5, resources.GetString("CBXGeoFencingReason5.ToolTip"))
        '
        'Label101
        '
        resources.ApplyResources(Me.Label101, "Label101")
        Me.Label101.Name = "Label101"
        Me.TT.SetToolTip(Me.Label101, resources.GetString("Label101.ToolTip"))
        '
        'CBXGeoFencingTyp5
        '
        resources.ApplyResources(Me.CBXGeoFencingTyp5, "CBXGeoFencingTyp5")
        Me.CBXGeoFencingTyp5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingTyp5.FormattingEnabled = True
        Me.CBXGeoFencingTyp5.Name = "CBXGeoFencingTyp5"
        Me.TT.SetToolTip(Me.CBXGeoFencingTyp5, resources.GetString("CBXGeoFencingTyp5.ToolTip"))
        '
        'Label100
        '
        resources.ApplyResources(Me.Label100, "Label100")
        Me.Label100.Name = "Label100"
        Me.TT.SetToolTip(Me.Label100, resources.GetString("Label100.ToolTip"))
        '
        'GroupBox17
        '
        resources.ApplyResources(Me.GroupBox17, "GroupBox17")
        Me.GroupBox17.Controls.Add(Me.TxtGeoFencingRange4)
        Me.GroupBox17.Controls.Add(Me.LblGeoFencingRange4)
        Me.GroupBox17.Controls.Add(Me.TxtGeoFencingGPSLong4)
        Me.GroupBox17.Controls.Add(Me.LblGeoFencingLong4)
        Me.GroupBox17.Controls.Add(Me.TxtGeoFencingGPSLat4)
        Me.GroupBox17.Controls.Add(Me.LblGeoFencingLat4)
        Me.GroupBox17.Controls.Add(Me.TxtGeoFencingBeacon4)
        Me.GroupBox17.Controls.Add(Me.LblGeoFencingBeaconID4)
        Me.GroupBox17.Controls.Add(Me.CBXGeoFencingReason4)
        Me.GroupBox17.Controls.Add(Me.Label98)
        Me.GroupBox17.Controls.Add(Me.CBXGeoFencingTyp4)
        Me.GroupBox17.Controls.Add(Me.Label96)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox17, resources.GetString("GroupBox17.ToolTip"))
        '
        'TxtGeoFencingRange4
        '
        resources.ApplyResources(Me.TxtGeoFencingRange4, "TxtGeoFencingRange4")
        Me.TxtGeoFencingRange4.Name = "TxtGeoFencingRange4"
        Me.TT.SetToolTip(Me.TxtGeoFencingRange4, resources.GetString("TxtGeoFencingRange4.ToolTip"))
        '
        'LblGeoFencingRange4
        '
        resources.ApplyResources(Me.LblGeoFencingRange4, "LblGeoFencingRange4")
        Me.LblGeoFencingRange4.Name = "LblGeoFencingRange4"
        Me.TT.SetToolTip(Me.LblGeoFencingRange4, resources.GetString("LblGeoFencingRange4.ToolTip"))
        '
        'TxtGeoFencingGPSLong4
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLong4, "TxtGeoFencingGPSLong4")
        Me.TxtGeoFencingGPSLong4.Name = "TxtGeoFencingGPSLong4"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLong4, resources.GetString("TxtGeoFencingGPSLong4.ToolTip"))
        '
        'LblGeoFencingLong4
        '
        resources.ApplyResources(Me.LblGeoFencingLong4, "LblGeoFencingLong4")
        Me.LblGeoFencingLong4.Name = "LblGeoFencingLong4"
        Me.TT.SetToolTip(Me.LblGeoFencingLong4, resources.GetString("LblGeoFencingLong4.ToolTip"))
        '
        'TxtGeoFencingGPSLat4
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLat4, "TxtGeoFencingGPSLat4")
        Me.TxtGeoFencingGPSLat4.Name = "TxtGeoFencingGPSLat4"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLat4, resources.GetString("TxtGeoFencingGPSLat4.ToolTip"))
        '
        'LblGeoFencingLat4
        '
        resources.ApplyResources(Me.LblGeoFencingLat4, "LblGeoFencingLat4")
        Me.LblGeoFencingLat4.Name = "LblGeoFencingLat4"
        Me.TT.SetToolTip(Me.LblGeoFencingLat4, resources.GetString("LblGeoFencingLat4.ToolTip"))
        '
        'TxtGeoFencingBeacon4
        '
        resources.ApplyResources(Me.TxtGeoFencingBeacon4, "TxtGeoFencingBeacon4")
        Me.TxtGeoFencingBeacon4.Name = "TxtGeoFencingBeacon4"
        Me.TT.SetToolTip(Me.TxtGeoFencingBeacon4, resources.GetString("TxtGeoFencingBeacon4.ToolTip"))
        '
        'LblGeoFencingBeaconID4
        '
        resources.ApplyResources(Me.LblGeoFencingBeaconID4, "LblGeoFencingBeaconID4")
        Me.LblGeoFencingBeaconID4.Name = "LblGeoFencingBeaconID4"
        Me.TT.SetToolTip(Me.LblGeoFencingBeaconID4, resources.GetString("LblGeoFencingBeaconID4.ToolTip"))
        '
        'CBXGeoFencingReason4
        '
        resources.ApplyResources(Me.CBXGeoFencingReason4, "CBXGeoFencingReason4")
        Me.CBXGeoFencingReason4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingReason4.FormattingEnabled = True
        Me.CBXGeoFencingReason4.Name = "CBXGeoFencingReason4"
        Me.TT.SetToolTip(Me.CBXGeoFencingReason4, resources.GetString("CBXGeoFencingReason4.ToolTip"))
        '
        'Label98
        '
        resources.ApplyResources(Me.Label98, "Label98")
        Me.Label98.Name = "Label98"
        Me.TT.SetToolTip(Me.Label98, resources.GetString("Label98.ToolTip"))
        '
        'CBXGeoFencingTyp4
        '
        resources.ApplyResources(Me.CBXGeoFencingTyp4, "CBXGeoFencingTyp4")
        Me.CBXGeoFencingTyp4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingTyp4.FormattingEnabled = True
        Me.CBXGeoFencingTyp4.Name = "CBXGeoFencingTyp4"
        Me.TT.SetToolTip(Me.CBXGeoFencingTyp4, resources.GetString("CBXGeoFencingTyp4.ToolTip"))
        '
        'Label96
        '
        resources.ApplyResources(Me.Label96, "Label96")
        Me.Label96.Name = "Label96"
        Me.TT.SetToolTip(Me.Label96, resources.GetString("Label96.ToolTip"))
        '
        'GroupBox16
        '
        resources.ApplyResources(Me.GroupBox16, "GroupBox16")
        Me.GroupBox16.Controls.Add(Me.LblGeoFencingLong3)
        Me.GroupBox16.Controls.Add(Me.TxtGeoFencingRange3)
        Me.GroupBox16.Controls.Add(Me.TxtGeoFencingGPSLat3)
        Me.GroupBox16.Controls.Add(Me.LblGeoFencingRange3)
        Me.GroupBox16.Controls.Add(Me.TxtGeoFencingGPSLong3)
        Me.GroupBox16.Controls.Add(Me.CBXGeoFencingReason3)
        Me.GroupBox16.Controls.Add(Me.LblGeoFencingLat3)
        Me.GroupBox16.Controls.Add(Me.TxtGeoFencingBeacon3)
        Me.GroupBox16.Controls.Add(Me.LblGeoFencingBeaconID3)
        Me.GroupBox16.Controls.Add(Me.Label95)
        Me.GroupBox16.Controls.Add(Me.CBXGeoFencingTyp3)
        Me.GroupBox16.Controls.Add(Me.Label94)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox16, resources.GetString("GroupBox16.ToolTip"))
        '
        'LblGeoFencingLong3
        '
        resources.ApplyResources(Me.LblGeoFencingLong3, "LblGeoFencingLong3")
        Me.LblGeoFencingLong3.Name = "LblGeoFencingLong3"
        Me.TT.SetToolTip(Me.LblGeoFencingLong3, resources.GetString("LblGeoFencingLong3.ToolTip"))
        '
        'TxtGeoFencingRange3
        '
        resources.ApplyResources(Me.TxtGeoFencingRange3, "TxtGeoFencingRange3")
        Me.TxtGeoFencingRange3.Name = "TxtGeoFencingRange3"
        Me.TT.SetToolTip(Me.TxtGeoFencingRange3, resources.GetString("TxtGeoFencingRange3.ToolTip"))
        '
        'TxtGeoFencingGPSLat3
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLat3, "TxtGeoFencingGPSLat3")
        Me.TxtGeoFencingGPSLat3.Name = "TxtGeoFencingGPSLat3"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLat3, resources.GetString("TxtGeoFencingGPSLat3.ToolTip"))
        '
        'LblGeoFencingRange3
        '
        resources.ApplyResources(Me.LblGeoFencingRange3, "LblGeoFencingRange3")
        Me.LblGeoFencingRange3.Name = "LblGeoFencingRange3"
        Me.TT.SetToolTip(Me.LblGeoFencingRange3, resources.GetString("LblGeoFencingRange3.ToolTip"))
        '
        'TxtGeoFencingGPSLong3
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLong3, "TxtGeoFencingGPSLong3")
        Me.TxtGeoFencingGPSLong3.Name = "TxtGeoFencingGPSLong3"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLong3, resources.GetString("TxtGeoFencingGPSLong3.ToolTip"))
        '
        'CBXGeoFencingReason3
        '
        resources.ApplyResources(Me.CBXGeoFencingReason3, "CBXGeoFencingReason3")
        Me.CBXGeoFencingReason3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingReason3.FormattingEnabled = True
        Me.CBXGeoFencingReason3.Name = "CBXGeoFencingReason3"
        Me.TT.SetToolTip(Me.CBXGeoFencingReason3, resources.GetString("CBXGeoFencingReason3.ToolTip"))
        '
        'LblGeoFencingLat3
        '
        resources.ApplyResources(Me.LblGeoFencingLat3, "LblGeoFencingLat3")
        Me.LblGeoFencingLat3.Name = "LblGeoFencingLat3"
        Me.TT.SetToolTip(Me.LblGeoFencingLat3, resources.GetString("LblGeoFencingLat3.ToolTip"))
        '
        'TxtGeoFencingBeacon3
        '
        resources.ApplyResources(Me.TxtGeoFencingBeacon3, "TxtGeoFencingBeacon3")
        Me.TxtGeoFencingBeacon3.Name = "TxtGeoFencingBeacon3"
        Me.TT.SetToolTip(Me.TxtGeoFencingBeacon3, resources.GetString("TxtGeoFencingBeacon3.ToolTip"))
        '
        'LblGeoFencingBeaconID3
        '
        resources.ApplyResources(Me.LblGeoFencingBeaconID3, "LblGeoFencingBeaconID3")
        Me.LblGeoFencingBeaconID3.Name = "LblGeoFencingBeaconID3"
        Me.TT.SetToolTip(Me.LblGeoFencingBeaconID3, resources.GetString("LblGeoFencingBeaconID3.ToolTip"))
        '
        'Label95
        '
        resources.ApplyResources(Me.Label95, "Label95")
        Me.Label95.Name = "Label95"
        Me.TT.SetToolTip(Me.Label95, resources.GetString("Label95.ToolTip"))
        '
        'CBXGeoFencingTyp3
        '
        resources.ApplyResources(Me.CBXGeoFencingTyp3, "CBXGeoFencingTyp3")
        Me.CBXGeoFencingTyp3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingTyp3.FormattingEnabled = True
        Me.CBXGeoFencingTyp3.Name = "CBXGeoFencingTyp3"
        Me.TT.SetToolTip(Me.CBXGeoFencingTyp3, resources.GetString("CBXGeoFencingTyp3.ToolTip"))
        '
        'Label94
        '
        resources.ApplyResources(Me.Label94, "Label94")
        Me.Label94.Name = "Label94"
        Me.TT.SetToolTip(Me.Label94, resources.GetString("Label94.ToolTip"))
        '
        'GroupBox15
        '
        resources.ApplyResources(Me.GroupBox15, "GroupBox15")
        Me.GroupBox15.Controls.Add(Me.LblGeoFencingLong2)
        Me.GroupBox15.Controls.Add(Me.TxtGeoFencingRange2)
        Me.GroupBox15.Controls.Add(Me.TxtGeoFencingGPSLat2)
        Me.GroupBox15.Controls.Add(Me.LblGeoFencingRange2)
        Me.GroupBox15.Controls.Add(Me.CBXGeoFencingTyp2)
        Me.GroupBox15.Controls.Add(Me.TxtGeoFencingGPSLong2)
        Me.GroupBox15.Controls.Add(Me.CBXGeoFencingReason2)
        Me.GroupBox15.Controls.Add(Me.LblGeoFencingLat2)
        Me.GroupBox15.Controls.Add(Me.TxtGeoFencingBeacon2)
        Me.GroupBox15.Controls.Add(Me.Label97)
        Me.GroupBox15.Controls.Add(Me.LblGeoFencingBeaconID2)
        Me.GroupBox15.Controls.Add(Me.Label99)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox15, resources.GetString("GroupBox15.ToolTip"))
        '
        'LblGeoFencingLong2
        '
        resources.ApplyResources(Me.LblGeoFencingLong2, "LblGeoFencingLong2")
        Me.LblGeoFencingLong2.Name = "LblGeoFencingLong2"
        Me.TT.SetToolTip(Me.LblGeoFencingLong2, resources.GetString("LblGeoFencingLong2.ToolTip"))
        '
        'TxtGeoFencingRange2
        '
        resources.ApplyResources(Me.TxtGeoFencingRange2, "TxtGeoFencingRange2")
        Me.TxtGeoFencingRange2.Name = "TxtGeoFencingRange2"
        Me.TT.SetToolTip(Me.TxtGeoFencingRange2, resources.GetString("TxtGeoFencingRange2.ToolTip"))
        '
        'TxtGeoFencingGPSLat2
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLat2, "TxtGeoFencingGPSLat2")
        Me.TxtGeoFencingGPSLat2.Name = "TxtGeoFencingGPSLat2"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLat2, resources.GetString("TxtGeoFencingGPSLat2.ToolTip"))
        '
        'LblGeoFencingRange2
        '
        resources.ApplyResources(Me.LblGeoFencingRange2, "LblGeoFencingRange2")
        Me.LblGeoFencingRange2.Name = "LblGeoFencingRange2"
        Me.TT.SetToolTip(Me.LblGeoFencingRange2, resources.GetString("LblGeoFencingRange2.ToolTip"))
        '
        'CBXGeoFencingTyp2
        '
        resources.ApplyResources(Me.CBXGeoFencingTyp2, "CBXGeoFencingTyp2")
        Me.CBXGeoFencingTyp2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingTyp2.FormattingEnabled = True
        Me.CBXGeoFencingTyp2.Name = "CBXGeoFencingTyp2"
        Me.TT.SetToolTip(Me.CBXGeoFencingTyp2, resources.GetString("CBXGeoFencingTyp2.ToolTip"))
        '
        'TxtGeoFencingGPSLong2
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLong2, "TxtGeoFencingGPSLong2")
        Me.TxtGeoFencingGPSLong2.Name = "TxtGeoFencingGPSLong2"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLong2, resources.GetString("TxtGeoFencingGPSLong2.ToolTip"))
        '
        'CBXGeoFencingReason2
        '
        resources.ApplyResources(Me.CBXGeoFencingReason2, "CBXGeoFencingReason2")
        Me.CBXGeoFencingReason2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingReason2.FormattingEnabled = True
        Me.CBXGeoFencingReason2.Name = "CBXGeoFencingReason2"
        Me.TT.SetToolTip(Me.CBXGeoFencingReason2, resources.GetString("CBXGeoFencingReason2.ToolTip"))
        '
        'LblGeoFencingLat2
        '
        resources.ApplyResources(Me.LblGeoFencingLat2, "LblGeoFencingLat2")
        Me.LblGeoFencingLat2.Name = "LblGeoFencingLat2"
        Me.TT.SetToolTip(Me.LblGeoFencingLat2, resources.GetString("LblGeoFencingLat2.ToolTip"))
        '
        'TxtGeoFencingBeacon2
        '
        resources.ApplyResources(Me.TxtGeoFencingBeacon2, "TxtGeoFencingBeacon2")
        Me.TxtGeoFencingBeacon2.Name = "TxtGeoFencingBeacon2"
        Me.TT.SetToolTip(Me.TxtGeoFencingBeacon2, resources.GetString("TxtGeoFencingBeacon2.ToolTip"))
        '
        'Label97
        '
        resources.ApplyResources(Me.Label97, "Label97")
        Me.Label97.Name = "Label97"
        Me.TT.SetToolTip(Me.Label97, resources.GetString("Label97.ToolTip"))
        '
        'LblGeoFencingBeaconID2
        '
        resources.ApplyResources(Me.LblGeoFencingBeaconID2, "LblGeoFencingBeaconID2")
        Me.LblGeoFencingBeaconID2.Name = "LblGeoFencingBeaconID2"
        Me.TT.SetToolTip(Me.LblGeoFencingBeaconID2, resources.GetString("LblGeoFencingBeaconID2.ToolTip"))
        '
        'Label99
        '
        resources.ApplyResources(Me.Label99, "Label99")
        Me.Label99.Name = "Label99"
        Me.TT.SetToolTip(Me.Label99, resources.GetString("Label99.ToolTip"))
        '
        'GroupBox14
        '
        resources.ApplyResources(Me.GroupBox14, "GroupBox14")
        Me.GroupBox14.Controls.Add(Me.LblGeoFencingLong1)
        Me.GroupBox14.Controls.Add(Me.TxtGeoFencingRange1)
        Me.GroupBox14.Controls.Add(Me.TxtGeoFencingGPSLat1)
        Me.GroupBox14.Controls.Add(Me.LblGeoFencingRange1)
        Me.GroupBox14.Controls.Add(Me.CBXGeoFencingTyp1)
        Me.GroupBox14.Controls.Add(Me.TxtGeoFencingGPSLong1)
        Me.GroupBox14.Controls.Add(Me.CBXGeoFencingReason1)
        Me.GroupBox14.Controls.Add(Me.LblGeoFencingLat1)
        Me.GroupBox14.Controls.Add(Me.TxtGeoFencingBeacon1)
        Me.GroupBox14.Controls.Add(Me.Label92)
        Me.GroupBox14.Controls.Add(Me.LblGeoFencingBeaconID1)
        Me.GroupBox14.Controls.Add(Me.Label93)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox14, resources.GetString("GroupBox14.ToolTip"))
        '
        'LblGeoFencingLong1
        '
        resources.ApplyResources(Me.LblGeoFencingLong1, "LblGeoFencingLong1")
        Me.LblGeoFencingLong1.Name = "LblGeoFencingLong1"
        Me.TT.SetToolTip(Me.LblGeoFencingLong1, resources.GetString("LblGeoFencingLong1.ToolTip"))
        '
        'TxtGeoFencingRange1
        '
        resources.ApplyResources(Me.TxtGeoFencingRange1, "TxtGeoFencingRange1")
        Me.TxtGeoFencingRange1.Name = "TxtGeoFencingRange1"
        Me.TT.SetToolTip(Me.TxtGeoFencingRange1, resources.GetString("TxtGeoFencingRange1.ToolTip"))
        '
        'TxtGeoFencingGPSLat1
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLat1, "TxtGeoFencingGPSLat1")
        Me.TxtGeoFencingGPSLat1.Name = "TxtGeoFencingGPSLat1"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLat1, resources.GetString("TxtGeoFencingGPSLat1.ToolTip"))
        '
        'LblGeoFencingRange1
        '
        resources.ApplyResources(Me.LblGeoFencingRange1, "LblGeoFencingRange1")
        Me.LblGeoFencingRange1.Name = "LblGeoFencingRange1"
        Me.TT.SetToolTip(Me.LblGeoFencingRange1, resources.GetString("LblGeoFencingRange1.ToolTip"))
        '
        'CBXGeoFencingTyp1
        '
        resources.ApplyResources(Me.CBXGeoFencingTyp1, "CBXGeoFencingTyp1")
        Me.CBXGeoFencingTyp1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingTyp1.FormattingEnabled = True
        Me.CBXGeoFencingTyp1.Name = "CBXGeoFencingTyp1"
        Me.TT.SetToolTip(Me.CBXGeoFencingTyp1, resources.GetString("CBXGeoFencingTyp1.ToolTip"))
        '
        'TxtGeoFencingGPSLong1
        '
        resources.ApplyResources(Me.TxtGeoFencingGPSLong1, "TxtGeoFencingGPSLong1")
        Me.TxtGeoFencingGPSLong1.Name = "TxtGeoFencingGPSLong1"
        Me.TT.SetToolTip(Me.TxtGeoFencingGPSLong1, resources.GetString("TxtGeoFencingGPSLong1.ToolTip"))
        '
        'CBXGeoFencingReason1
        '
        resources.ApplyResources(Me.CBXGeoFencingReason1, "CBXGeoFencingReason1")
        Me.CBXGeoFencingReason1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBXGeoFencingReason1.FormattingEnabled = True
        Me.CBXGeoFencingReason1.Name = "CBXGeoFencingReason1"
        Me.TT.SetToolTip(Me.CBXGeoFencingReason1, resources.GetString("CBXGeoFencingReason1.ToolTip"))
        '
        'LblGeoFencingLat1
        '
        resources.ApplyResources(Me.LblGeoFencingLat1, "LblGeoFencingLat1")
        Me.LblGeoFencingLat1.Name = "LblGeoFencingLat1"
        Me.TT.SetToolTip(Me.LblGeoFencingLat1, resources.GetString("LblGeoFencingLat1.ToolTip"))
        '
        'TxtGeoFencingBeacon1
        '
        resources.ApplyResources(Me.TxtGeoFencingBeacon1, "TxtGeoFencingBeacon1")
        Me.TxtGeoFencingBeacon1.Name = "TxtGeoFencingBeacon1"
        Me.TT.SetToolTip(Me.TxtGeoFencingBeacon1, resources.GetString("TxtGeoFencingBeacon1.ToolTip"))
        '
        'Label92
        '
        resources.ApplyResources(Me.Label92, "Label92")
        Me.Label92.Name = "Label92"
        Me.TT.SetToolTip(Me.Label92, resources.GetString("Label92.ToolTip"))
        '
        'LblGeoFencingBeaconID1
        '
        resources.ApplyResources(Me.LblGeoFencingBeaconID1, "LblGeoFencingBeaconID1")
        Me.LblGeoFencingBeaconID1.Name = "LblGeoFencingBeaconID1"
        Me.TT.SetToolTip(Me.LblGeoFencingBeaconID1, resources.GetString("LblGeoFencingBeaconID1.ToolTip"))
        '
        'Label93
        '
        resources.ApplyResources(Me.Label93, "Label93")
        Me.Label93.Name = "Label93"
        Me.TT.SetToolTip(Me.Label93, resources.GetString("Label93.ToolTip"))
        '
        'TabPlainTextBeacons
        '
        resources.ApplyResources(Me.TabPlainTextBeacons, "TabPlainTextBeacons")
        Me.TabPlainTextBeacons.BackColor = System.Drawing.SystemColors.Control
        Me.TabPlainTextBeacons.Controls.Add(Me.grpBoxPlainTextBeacons)
        Me.TabPlainTextBeacons.Name = "TabPlainTextBeacons"
        Me.TT.SetToolTip(Me.TabPlainTextBeacons, resources.GetString("TabPlainTextBeacons.ToolTip"))
        '
        'grpBoxPlainTextBeacons
        '
        resources.ApplyResources(Me.grpBoxPlainTextBeacons, "grpBoxPlainTextBeacons")
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label72)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label50)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label49)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label44)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label43)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label42)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon16Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon15Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon14Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon13Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon12Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon11Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon16ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon15ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon14ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon13ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon12ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon11ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label63)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label62)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label61)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label60)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label59)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label58)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label57)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label56)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label55)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label54)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label53)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon1ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.Label52)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon2ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon10Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon3ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon9Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon4ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon8Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon5ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon7Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon6ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon6Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon7ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon5Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon8ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon4Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon9ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon3Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon10ID)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon2Plaintext)
        Me.grpBoxPlainTextBeacons.Controls.Add(Me.txtPlainTextBeacon1Plaintext)
        Me.grpBoxPlainTextBeacons.Name = "grpBoxPlainTextBeacons"
        Me.grpBoxPlainTextBeacons.TabStop = False
        Me.TT.SetToolTip(Me.grpBoxPlainTextBeacons, resources.GetString("grpBoxPlainTextBeacons.ToolTip"))
        '
        'Label72
        '
        resources.ApplyResources(Me.Label72, "Label72")
        Me.Label72.Name = "Label72"
        Me.TT.SetToolTip(Me.Label72, resources.GetString("Label72.ToolTip"))
        '
        'Label50
        '
        resources.ApplyResources(Me.Label50, "Label50")
        Me.Label50.Name = "Label50"
        Me.TT.SetToolTip(Me.Label50, resources.GetString("Label50.ToolTip"))
        '
        'Label49
        '
        resources.ApplyResources(Me.Label49, "Label49")
        Me.Label49.Name = "Label49"
        Me.TT.SetToolTip(Me.Label49, resources.GetString("Label49.ToolTip"))
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        Me.TT.SetToolTip(Me.Label44, resources.GetString("Label44.ToolTip"))
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        Me.TT.SetToolTip(Me.Label43, resources.GetString("Label43.ToolTip"))
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        Me.TT.SetToolTip(Me.Label42, resources.GetString("Label42.ToolTip"))
        '
        'txtPlainTextBeacon16Plaintext
        '
        resources.ApplyResources(Me.txtPlainTextBeacon16Plaintext, "txtPlainTextBeacon16Plaintext")
        Me.txtPlainTextBeacon16Plaintext.Name = "txtPlainTextBeacon16Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon16Plaintext, resources.GetString("txtPlainTextBeacon16Plaintext.ToolTip"))
        '
        'txtPlainTextBeacon15Plaintext
        '
        resources.ApplyResources(Me.txtPlainTextBeacon15Plaintext, "txtPlainTextBeacon15Plaintext")
        Me.txtPlainTextBeacon15Plaintext.Name = "txtPlainTextBeacon15Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon15Plaintext, resources.GetString("txtPlainTextBeacon15Plaintext.ToolTip"))
        '
        'txtPlainTextBeacon14Plaintext
        '
        resources.ApplyResources(Me.txtPlainTextBeacon14Plaintext, "txtPlainTextBeacon14Plaintext")
        Me.txtPlainTextBeacon14Plaintext.Name = "txtPlainTextBeacon14Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon14Plaintext, resources.GetString("txtPlainTextBeacon14Plaintext.ToolTip"))
        '
        'txtPlainTextBeacon13Plaintext
        '
        resources.ApplyResources(Me.txtPlainTextBeacon13Plaintext, "txtPlainTextBeacon13Plaintext")
        Me.txtPlainTextBeacon13Plaintext.Name = "txtPlainTextBeacon13Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon13Plaintext, resources.GetString("txtPlainTextBeacon13Plaintext.ToolTip"))
        '
        'txtPlainTextBeacon12Plaintext
        '
        resources.ApplyResources(Me.txtPlainTextBeacon12Plaintext, "txtPlainTextBeacon12Plaintext")
        Me.txtPlainTextBeacon12Plaintext.Name = "txtPlainTextBeacon12Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon12Plaintext, resources.GetString("txtPlainTextBeacon12Plaintext.ToolTip"))
        '
        'txtPlainTextBeacon11Plaintext
        '
        resources.ApplyResources(Me.txtPlainTextBeacon11Plaintext, "txtPlainTextBeacon11Plaintext")
        Me.txtPlainTextBeacon11Plaintext.Name = "txtPlainTextBeacon11Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon11Plaintext, resources.GetString("txtPlainTextBeacon11Plaintext.ToolTip"))
        '
        'txtPlainTextBeacon16ID
        '
        resources.ApplyResources(Me.txtPlainTextBeacon16ID, "txtPlainTextBeacon16ID")
        Me.txtPlainTextBeacon16ID.Name = "txtPlainTextBeacon16ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon16ID, resources.GetString("txtPlainTextBeacon16ID.ToolTip"))
        '
        'txtPlainTextBeacon15ID
        '
        resources.ApplyResources(Me.txtPlainTextBeacon15ID, "txtPlainTextBeacon15ID")
        Me.txtPlainTextBeacon15ID.Name = "txtPlainTextBeacon15ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon15ID, resources.GetString("txtPlainTextBeacon15ID.ToolTip"))
        '
        'txtPlainTextBeacon14ID
        '
        resources.ApplyResources(Me.txtPlainTextBeacon14ID, "txtPlainTextBeacon14ID")
        Me.txtPlainTextBeacon14ID.Name = "txtPlainTextBeacon14ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon14ID, resources.GetString("txtPlainTextBeacon14ID.ToolTip"))
        '
        'txtPlainTextBeacon13ID
        '
        resources.ApplyResources(Me.txtPlainTextBeacon13ID, "txtPlainTextBeacon13ID")
        Me.txtPlainTextBeacon13ID.Name = "txtPlainTextBeacon13ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon13ID, resources.GetString("txtPlainTextBeacon13ID.ToolTip"))
        '
        'txtPlainTextBeacon12ID
        '
        resources.ApplyResources(Me.txtPlainTextBeacon12ID, "txtPlainTextBeacon12ID")
        Me.txtPlainTextBeacon12ID.Name = "txtPlainTextBeacon12ID"
    End Sub

End Class
