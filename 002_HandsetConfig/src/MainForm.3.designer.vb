Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.   
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.CbxSMSLang6.Items.AddRange(New Object() {resources.GetString("CbxSMSLang6.Items"), resources.GetString("CbxSMSLang6.Items1"), resources.GetString("CbxSMSLang6.Items2"), resources.GetString("CbxSMSLang6.Items3"), resources.GetString("CbxSMSLang6.Items4"), resources.GetString("CbxSMSLang6.Items5"), resources.GetString("CbxSMSLang6.Items6"), resources.GetString("CbxSMSLang6.Items7")})
        Me.CbxSMSLang6.Name = "CbxSMSLang6"
        Me.TT.SetToolTip(Me.CbxSMSLang6, resources.GetString("CbxSMSLang6.ToolTip"))
        resources.ApplyResources(Me.FlowLayoutPanel21, "FlowLayoutPanel21")
        Me.FlowLayoutPanel21.Controls.Add(Me.TXTPhonebookSMSSlot5)
        Me.FlowLayoutPanel21.Controls.Add(Me.UpDownPrioSMS5)
        Me.FlowLayoutPanel21.Controls.Add(Me.CbxSMSType5)
        Me.FlowLayoutPanel21.Controls.Add(Me.CbxSMSLang5)
        Me.FlowLayoutPanel21.Name = "FlowLayoutPanel21"
        Me.TT.SetToolTip(Me.FlowLayoutPanel21, resources.GetString("FlowLayoutPanel21.ToolTip"))
        resources.ApplyResources(Me.TXTPhonebookSMSSlot5, "TXTPhonebookSMSSlot5")
        Me.TXTPhonebookSMSSlot5.Name = "TXTPhonebookSMSSlot5"
        Me.TXTPhonebookSMSSlot5.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot5, resources.GetString("TXTPhonebookSMSSlot5.ToolTip"))
        resources.ApplyResources(Me.UpDownPrioSMS5, "UpDownPrioSMS5")
        Me.UpDownPrioSMS5.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS5.Name = "UpDownPrioSMS5"
        Me.UpDownPrioSMS5.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS5, resources.GetString("UpDownPrioSMS5.ToolTip"))
        resources.ApplyResources(Me.CbxSMSType5, "CbxSMSType5")
        Me.CbxSMSType5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType5.FormattingEnabled = True
        Me.CbxSMSType5.Items.AddRange(New Object() {resources.GetString("CbxSMSType5.Items"), resources.GetString("CbxSMSType5.Items1"), resources.GetString("CbxSMSType5.Items2"), resources.GetString("CbxSMSType5.Items3")})
        Me.CbxSMSType5.Name = "CbxSMSType5"
        Me.TT.SetToolTip(Me.CbxSMSType5, resources.GetString("CbxSMSType5.ToolTip"))
        resources.ApplyResources(Me.CbxSMSLang5, "CbxSMSLang5")
        Me.CbxSMSLang5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang5.FormattingEnabled = True
        Me.CbxSMSLang5.Items.AddRange(New Object() {resources.GetString("CbxSMSLang5.Items"), resources.GetString("CbxSMSLang5.Items1"), resources.GetString("CbxSMSLang5.Items2"), resources.GetString("CbxSMSLang5.Items3"), resources.GetString("CbxSMSLang5.Items4"), resources.GetString("CbxSMSLang5.Items5"), resources.GetString("CbxSMSLang5.Items6"), resources.GetString("CbxSMSLang5.Items7")})
        Me.CbxSMSLang5.Name = "CbxSMSLang5"
        Me.TT.SetToolTip(Me.CbxSMSLang5, resources.GetString("CbxSMSLang5.ToolTip"))
        resources.ApplyResources(Me.FlowLayoutPanel20, "FlowLayoutPanel20")
        Me.FlowLayoutPanel20.Controls.Add(Me.TXTPhonebookSMSSlot4)
        Me.FlowLayoutPanel20.Controls.Add(Me.UpDownPrioSMS4)
        Me.FlowLayoutPanel20.Controls.Add(Me.CbxSMSType4)
        Me.FlowLayoutPanel20.Controls.Add(Me.CbxSMSLang4)
        Me.FlowLayoutPanel20.Name = "FlowLayoutPanel20"
        Me.TT.SetToolTip(Me.FlowLayoutPanel20, resources.GetString("FlowLayoutPanel20.ToolTip"))
        resources.ApplyResources(Me.TXTPhonebookSMSSlot4, "TXTPhonebookSMSSlot4")
        Me.TXTPhonebookSMSSlot4.Name = "TXTPhonebookSMSSlot4"
        Me.TXTPhonebookSMSSlot4.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot4, resources.GetString("TXTPhonebookSMSSlot4.ToolTip"))
        resources.ApplyResources(Me.UpDownPrioSMS4, "UpDownPrioSMS4")
        Me.UpDownPrioSMS4.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS4.Name = "UpDownPrioSMS4"
        Me.UpDownPrioSMS4.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS4, resources.GetString("UpDownPrioSMS4.ToolTip"))
        resources.ApplyResources(Me.CbxSMSType4, "CbxSMSType4")
        Me.CbxSMSType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType4.FormattingEnabled = True
        Me.CbxSMSType4.Items.AddRange(New Object() {resources.GetString("CbxSMSType4.Items"), resources.GetString("CbxSMSType4.Items1"), resources.GetString("CbxSMSType4.Items2"), resources.GetString("CbxSMSType4.Items3")})
        Me.CbxSMSType4.Name = "CbxSMSType4"
        Me.TT.SetToolTip(Me.CbxSMSType4, resources.GetString("CbxSMSType4.ToolTip"))
        resources.ApplyResources(Me.CbxSMSLang4, "CbxSMSLang4")
        Me.CbxSMSLang4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang4.FormattingEnabled = True
        Me.CbxSMSLang4.Items.AddRange(New Object() {resources.GetString("CbxSMSLang4.Items"), resources.GetString("CbxSMSLang4.Items1"), resources.GetString("CbxSMSLang4.Items2"), resources.GetString("CbxSMSLang4.Items3"), resources.GetString("CbxSMSLang4.Items4"), resources.GetString("CbxSMSLang4.Items5"), resources.GetString("CbxSMSLang4.Items6"), resources.GetString("CbxSMSLang4.Items7")})
        Me.CbxSMSLang4.Name = "CbxSMSLang4"
        Me.TT.SetToolTip(Me.CbxSMSLang4, resources.GetString("CbxSMSLang4.ToolTip"))
        resources.ApplyResources(Me.FlowLayoutPanel19, "FlowLayoutPanel19")
        Me.FlowLayoutPanel19.Controls.Add(Me.TXTPhonebookSMSSlot3)
        Me.FlowLayoutPanel19.Controls.Add(Me.UpDownPrioSMS3)
        Me.FlowLayoutPanel19.Controls.Add(Me.CbxSMSType3)
        Me.FlowLayoutPanel19.Controls.Add(Me.CbxSMSLang3)
        Me.FlowLayoutPanel19.Name = "FlowLayoutPanel19"
        Me.TT.SetToolTip(Me.FlowLayoutPanel19, resources.GetString("FlowLayoutPanel19.ToolTip"))
        resources.ApplyResources(Me.TXTPhonebookSMSSlot3, "TXTPhonebookSMSSlot3")
        Me.TXTPhonebookSMSSlot3.Name = "TXTPhonebookSMSSlot3"
        Me.TXTPhonebookSMSSlot3.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot3, resources.GetString("TXTPhonebookSMSSlot3.ToolTip"))
        resources.ApplyResources(Me.UpDownPrioSMS3, "UpDownPrioSMS3")
        Me.UpDownPrioSMS3.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS3.Name = "UpDownPrioSMS3"
        Me.UpDownPrioSMS3.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS3, resources.GetString("UpDownPrioSMS3.ToolTip"))
        resources.ApplyResources(Me.CbxSMSType3, "CbxSMSType3")
        Me.CbxSMSType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType3.FormattingEnabled = True
        Me.CbxSMSType3.Items.AddRange(New Object() {resources.GetString("CbxSMSType3.Items"), resources.GetString("CbxSMSType3.Items1"), resources.GetString("CbxSMSType3.Items2"), resources.GetString("CbxSMSType3.Items3")})
        Me.CbxSMSType3.Name = "CbxSMSType3"
        Me.TT.SetToolTip(Me.CbxSMSType3, resources.GetString("CbxSMSType3.ToolTip"))
        resources.ApplyResources(Me.CbxSMSLang3, "CbxSMSLang3")
        Me.CbxSMSLang3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang3.FormattingEnabled = True
        Me.CbxSMSLang3.Items.AddRange(New Object() {resources.GetString("CbxSMSLang3.Items"), resources.GetString("CbxSMSLang3.Items1"), resources.GetString("CbxSMSLang3.Items2"), resources.GetString("CbxSMSLang3.Items3"), resources.GetString("CbxSMSLang3.Items4"), resources.GetString("CbxSMSLang3.Items5"), resources.GetString("CbxSMSLang3.Items6"), resources.GetString("CbxSMSLang3.Items7")})
        Me.CbxSMSLang3.Name = "CbxSMSLang3"
        Me.TT.SetToolTip(Me.CbxSMSLang3, resources.GetString("CbxSMSLang3.ToolTip"))
        resources.ApplyResources(Me.FlowLayoutPanel18, "FlowLayoutPanel18")
        Me.FlowLayoutPanel18.Controls.Add(Me.TXTPhonebookSMSSlot2)
        Me.FlowLayoutPanel18.Controls.Add(Me.UpDownPrioSMS2)
        Me.FlowLayoutPanel18.Controls.Add(Me.CbxSMSType2)
        Me.FlowLayoutPanel18.Controls.Add(Me.CbxSMSLang2)
        Me.FlowLayoutPanel18.Name = "FlowLayoutPanel18"
        Me.TT.SetToolTip(Me.FlowLayoutPanel18, resources.GetString("FlowLayoutPanel18.ToolTip"))
        resources.ApplyResources(Me.TXTPhonebookSMSSlot2, "TXTPhonebookSMSSlot2")
        Me.TXTPhonebookSMSSlot2.Name = "TXTPhonebookSMSSlot2"
        Me.TXTPhonebookSMSSlot2.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot2, resources.GetString("TXTPhonebookSMSSlot2.ToolTip"))
        resources.ApplyResources(Me.UpDownPrioSMS2, "UpDownPrioSMS2")
        Me.UpDownPrioSMS2.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS2.Name = "UpDownPrioSMS2"
        Me.UpDownPrioSMS2.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS2, resources.GetString("UpDownPrioSMS2.ToolTip"))
        resources.ApplyResources(Me.CbxSMSType2, "CbxSMSType2")
        Me.CbxSMSType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType2.FormattingEnabled = True
        Me.CbxSMSType2.Items.AddRange(New Object() {resources.GetString("CbxSMSType2.Items"), resources.GetString("CbxSMSType2.Items1"), resources.GetString("CbxSMSType2.Items2"), resources.GetString("CbxSMSType2.Items3")})
        Me.CbxSMSType2.Name = "CbxSMSType2"
        Me.TT.SetToolTip(Me.CbxSMSType2, resources.GetString("CbxSMSType2.ToolTip"))
        resources.ApplyResources(Me.CbxSMSLang2, "CbxSMSLang2")
        Me.CbxSMSLang2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang2.FormattingEnabled = True
        Me.CbxSMSLang2.Items.AddRange(New Object() {resources.GetString("CbxSMSLang2.Items"), resources.GetString("CbxSMSLang2.Items1"), resources.GetString("CbxSMSLang2.Items2"), resources.GetString("CbxSMSLang2.Items3"), resources.GetString("CbxSMSLang2.Items4"), resources.GetString("CbxSMSLang2.Items5"), resources.GetString("CbxSMSLang2.Items6"), resources.GetString("CbxSMSLang2.Items7")})
        Me.CbxSMSLang2.Name = "CbxSMSLang2"
        Me.TT.SetToolTip(Me.CbxSMSLang2, resources.GetString("CbxSMSLang2.ToolTip"))
        resources.ApplyResources(Me.FlowLayoutPanel17, "FlowLayoutPanel17")
        Me.FlowLayoutPanel17.Controls.Add(Me.TXTPhonebookSMSSlot1)
        Me.FlowLayoutPanel17.Controls.Add(Me.UpDownPrioSMS1)
        Me.FlowLayoutPanel17.Controls.Add(Me.CbxSMSType1)
        Me.FlowLayoutPanel17.Controls.Add(Me.CbxSMSLang1)
        Me.FlowLayoutPanel17.Name = "FlowLayoutPanel17"
        Me.TT.SetToolTip(Me.FlowLayoutPanel17, resources.GetString("FlowLayoutPanel17.ToolTip"))
        resources.ApplyResources(Me.TXTPhonebookSMSSlot1, "TXTPhonebookSMSSlot1")
        Me.TXTPhonebookSMSSlot1.Name = "TXTPhonebookSMSSlot1"
        Me.TXTPhonebookSMSSlot1.ReadOnly = True
        Me.TT.SetToolTip(Me.TXTPhonebookSMSSlot1, resources.GetString("TXTPhonebookSMSSlot1.ToolTip"))
        resources.ApplyResources(Me.UpDownPrioSMS1, "UpDownPrioSMS1")
        Me.UpDownPrioSMS1.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownPrioSMS1.Name = "UpDownPrioSMS1"
        Me.UpDownPrioSMS1.Tag = ""
        Me.TT.SetToolTip(Me.UpDownPrioSMS1, resources.GetString("UpDownPrioSMS1.ToolTip"))
        resources.ApplyResources(Me.CbxSMSType1, "CbxSMSType1")
        Me.CbxSMSType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSType1.FormattingEnabled = True
        Me.CbxSMSType1.Items.AddRange(New Object() {resources.GetString("CbxSMSType1.Items"), resources.GetString("CbxSMSType1.Items1"), resources.GetString("CbxSMSType1.Items2"), resources.GetString("CbxSMSType1.Items3")})
        Me.CbxSMSType1.Name = "CbxSMSType1"
        Me.TT.SetToolTip(Me.CbxSMSType1, resources.GetString("CbxSMSType1.ToolTip"))
        resources.ApplyResources(Me.CbxSMSLang1, "CbxSMSLang1")
        Me.CbxSMSLang1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxSMSLang1.FormattingEnabled = True
        Me.CbxSMSLang1.Items.AddRange(New Object() {resources.GetString("CbxSMSLang1.Items"), resources.GetString("CbxSMSLang1.Items1"), resources.GetString("CbxSMSLang1.Items2"), resources.GetString("CbxSMSLang1.Items3"), resources.GetString("CbxSMSLang1.Items4"), resources.GetString("CbxSMSLang1.Items5"), resources.GetString("CbxSMSLang1.Items6"), resources.GetString("CbxSMSLang1.Items7")})
        Me.CbxSMSLang1.Name = "CbxSMSLang1"
        Me.TT.SetToolTip(Me.CbxSMSLang1, resources.GetString("CbxSMSLang1.ToolTip"))
        resources.ApplyResources(Me.TabPhonebookCommon, "TabPhonebookCommon")
        Me.TabPhonebookCommon.BackColor = System.Drawing.SystemColors.Control
        Me.TabPhonebookCommon.Controls.Add(Me.LblAckRetries)
        Me.TabPhonebookCommon.Controls.Add(Me.LblAckDelay)
        Me.TabPhonebookCommon.Controls.Add(Me.UpDownNumberOfRetries)
        Me.TabPhonebookCommon.Controls.Add(Me.UpDownRetryDelay)
        Me.TabPhonebookCommon.Controls.Add(Me.GrpPlaceholderR)
        Me.TabPhonebookCommon.Controls.Add(Me.CbxVoiceCallSpamFilter)
        Me.TabPhonebookCommon.Controls.Add(Me.Label47)
        Me.TabPhonebookCommon.Controls.Add(Me.Label45)
        Me.TabPhonebookCommon.Controls.Add(Me.TxtSMSTemplate)
        Me.TabPhonebookCommon.Controls.Add(Me.Label79)
        Me.TabPhonebookCommon.Controls.Add(Me.UpDownSOSEscalate)
        Me.TabPhonebookCommon.Controls.Add(Me.Label68)
        Me.TabPhonebookCommon.Controls.Add(Me.UpDownSOSPushDelay)
        Me.TabPhonebookCommon.Controls.Add(Me.chkStateSMSonSOSCall)
        Me.TabPhonebookCommon.Controls.Add(Me.txtSOSCall)
        Me.TabPhonebookCommon.Controls.Add(Me.Label66)
        Me.TabPhonebookCommon.Controls.Add(Me.UpDownAutoHookUp)
        Me.TabPhonebookCommon.Controls.Add(Me.Label51)
        Me.TabPhonebookCommon.Controls.Add(Me.Label25)
        Me.TabPhonebookCommon.Controls.Add(Me.UpDownAlternativeCallDelay)
        Me.TabPhonebookCommon.Controls.Add(Me.Label24)
        Me.TabPhonebookCommon.Controls.Add(Me.txtVoiceAlternativeNumber)
        Me.TabPhonebookCommon.Controls.Add(Me.Label22)
        Me.TabPhonebookCommon.Controls.Add(Me.ChkPlaintextSMS)
        Me.TabPhonebookCommon.Controls.Add(Me.cbxPlainTextSMSLanguage)
        Me.TabPhonebookCommon.Controls.Add(Me.Label13)
        Me.TabPhonebookCommon.Controls.Add(Me.txtRedbuttonVoicecall)
        Me.TabPhonebookCommon.Controls.Add(Me.Label12)
        Me.TabPhonebookCommon.Controls.Add(Me.Label11)
        Me.TabPhonebookCommon.Controls.Add(Me.txtGreenbuttonVoicecall)
        Me.TabPhonebookCommon.Controls.Add(Me.txtBlackbuttonVoicecall)
        Me.TabPhonebookCommon.Controls.Add(Me.Label7)
        Me.TabPhonebookCommon.Controls.Add(Me.NumUpDownSMS4Call)
        Me.TabPhonebookCommon.Controls.Add(Me.chkSwitchOffSMS)
        Me.TabPhonebookCommon.Controls.Add(Me.chkSwitchOnSMS)
        Me.TabPhonebookCommon.Controls.Add(Me.Label4)
        Me.TabPhonebookCommon.Controls.Add(Me.txtSMSDestination)
        Me.TabPhonebookCommon.Name = "TabPhonebookCommon"
        Me.TT.SetToolTip(Me.TabPhonebookCommon, resources.GetString("TabPhonebookCommon.ToolTip"))
        resources.ApplyResources(Me.LblAckRetries, "LblAckRetries")
        Me.LblAckRetries.Name = "LblAckRetries"
        Me.TT.SetToolTip(Me.LblAckRetries, resources.GetString("LblAckRetries.ToolTip"))
        resources.ApplyResources(Me.LblAckDelay, "LblAckDelay")
        Me.LblAckDelay.Name = "LblAckDelay"
        Me.TT.SetToolTip(Me.LblAckDelay, resources.GetString("LblAckDelay.ToolTip"))
        resources.ApplyResources(Me.UpDownNumberOfRetries, "UpDownNumberOfRetries")
        Me.UpDownNumberOfRetries.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.UpDownNumberOfRetries.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.UpDownNumberOfRetries.Name = "UpDownNumberOfRetries"
        Me.TT.SetToolTip(Me.UpDownNumberOfRetries, resources.GetString("UpDownNumberOfRetries.ToolTip"))
        Me.UpDownNumberOfRetries.Value = New Decimal(New Integer() {3, 0, 0, 0})
        resources.ApplyResources(Me.UpDownRetryDelay, "UpDownRetryDelay")
        Me.UpDownRetryDelay.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.UpDownRetryDelay.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownRetryDelay.Name = "UpDownRetryDelay"
        Me.TT.SetToolTip(Me.UpDownRetryDelay, resources.GetString("UpDownRetryDelay.ToolTip"))
        Me.UpDownRetryDelay.Value = New Decimal(New Integer() {120, 0, 0, 0})
        resources.ApplyResources(Me.GrpPlaceholderR, "GrpPlaceholderR")
        Me.GrpPlaceholderR.Controls.Add(Me.Label106)
        Me.GrpPlaceholderR.Controls.Add(Me.Label85)
        Me.GrpPlaceholderR.Controls.Add(Me.Label81)
        Me.GrpPlaceholderR.Controls.Add(Me.Label73)
        Me.GrpPlaceholderR.Controls.Add(Me.Label67)
        Me.GrpPlaceholderR.Controls.Add(Me.TxtClassAutomaticAlarmsHoldups)
        Me.GrpPlaceholderR.Controls.Add(Me.TxtClassWantedAlarmsHoldups)
        Me.GrpPlaceholderR.Controls.Add(Me.TxtClassInformation)
        Me.GrpPlaceholderR.Controls.Add(Me.TxtClassAutomaticAlarmsAccidents)
        Me.GrpPlaceholderR.Controls.Add(Me.TxtClassWantedAlarmsAccidents)
        Me.GrpPlaceholderR.Name = "GrpPlaceholderR"
        Me.GrpPlaceholderR.TabStop = False
        Me.TT.SetToolTip(Me.GrpPlaceholderR, resources.GetString("GrpPlaceholderR.ToolTip"))
        resources.ApplyResources(Me.Label106, "Label106")
        Me.Label106.Name = "Label106"
        Me.TT.SetToolTip(Me.Label106, resources.GetString("Label106.ToolTip"))
        resources.ApplyResources(Me.Label85, "Label85")
        Me.Label85.Name = "Label85"
        Me.TT.SetToolTip(Me.Label85, resources.GetString("Label85.ToolTip"))
        resources.ApplyResources(Me.Label81, "Label81")
        Me.Label81.Name = "Label81"
        Me.TT.SetToolTip(Me.Label81, resources.GetString("Label81.ToolTip"))
        resources.ApplyResources(Me.Label73, "Label73")
        Me.Label73.Name = "Label73"
        Me.TT.SetToolTip(Me.Label73, resources.GetString("Label73.ToolTip"))
        resources.ApplyResources(Me.Label67, "Label67")
        Me.Label67.Name = "Label67"
        Me.TT.SetToolTip(Me.Label67, resources.GetString("Label67.ToolTip"))
        resources.ApplyResources(Me.TxtClassAutomaticAlarmsHoldups, "TxtClassAutomaticAlarmsHoldups")
        Me.TxtClassAutomaticAlarmsHoldups.Name = "TxtClassAutomaticAlarmsHoldups"
        Me.TT.SetToolTip(Me.TxtClassAutomaticAlarmsHoldups, resources.GetString("TxtClassAutomaticAlarmsHoldups.ToolTip"))
        resources.ApplyResources(Me.TxtClassWantedAlarmsHoldups, "TxtClassWantedAlarmsHoldups")
        Me.TxtClassWantedAlarmsHoldups.Name = "TxtClassWantedAlarmsHoldups"
        Me.TT.SetToolTip(Me.TxtClassWantedAlarmsHoldups, resources.GetString("TxtClassWantedAlarmsHoldups.ToolTip"))
        resources.ApplyResources(Me.TxtClassInformation, "TxtClassInformation")
        Me.TxtClassInformation.Name = "TxtClassInformation"
        Me.TT.SetToolTip(Me.TxtClassInformation, resources.GetString("TxtClassInformation.ToolTip"))
        resources.ApplyResources(Me.TxtClassAutomaticAlarmsAccidents, "TxtClassAutomaticAlarmsAccidents")
        Me.TxtClassAutomaticAlarmsAccidents.Name = "TxtClassAutomaticAlarmsAccidents"
        Me.TT.SetToolTip(Me.TxtClassAutomaticAlarmsAccidents, resources.GetString("TxtClassAutomaticAlarmsAccidents.ToolTip"))
        resources.ApplyResources(Me.TxtClassWantedAlarmsAccidents, "TxtClassWantedAlarmsAccidents")
        Me.TxtClassWantedAlarmsAccidents.Name = "TxtClassWantedAlarmsAccidents"
        Me.TT.SetToolTip(Me.TxtClassWantedAlarmsAccidents, resources.GetString("TxtClassWantedAlarmsAccidents.ToolTip"))
        resources.ApplyResources(Me.CbxVoiceCallSpamFilter, "CbxVoiceCallSpamFilter")
        Me.CbxVoiceCallSpamFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbxVoiceCallSpamFilter.FormattingEnabled = True
        Me.CbxVoiceCallSpamFilter.Name = "CbxVoiceCallSpamFilter"
        Me.TT.SetToolTip(Me.CbxVoiceCallSpamFilter, resources.GetString("CbxVoiceCallSpamFilter.ToolTip"))
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        Me.TT.SetToolTip(Me.Label47, resources.GetString("Label47.ToolTip"))
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        Me.TT.SetToolTip(Me.Label45, resources.GetString("Label45.ToolTip"))
        resources.ApplyResources(Me.TxtSMSTemplate, "TxtSMSTemplate")
        Me.TxtSMSTemplate.Name = "TxtSMSTemplate"
        Me.TT.SetToolTip(Me.TxtSMSTemplate, resources.GetString("TxtSMSTemplate.ToolTip"))
        resources.ApplyResources(Me.Label79, "Label79")
        Me.Label79.Name = "Label79"
        Me.TT.SetToolTip(Me.Label79, resources.GetString("Label79.ToolTip"))
        resources.ApplyResources(Me.UpDownSOSEscalate, "UpDownSOSEscalate")
        Me.UpDownSOSEscalate.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.UpDownSOSEscalate.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownSOSEscalate.Name = "UpDownSOSEscalate"
        Me.TT.SetToolTip(Me.UpDownSOSEscalate, resources.GetString("UpDownSOSEscalate.ToolTip"))
        Me.UpDownSOSEscalate.Value = New Decimal(New Integer() {600, 0, 0, 0})
        resources.ApplyResources(Me.Label68, "Label68")
        Me.Label68.Name = "Label68"
        Me.TT.SetToolTip(Me.Label68, resources.GetString("Label68.ToolTip"))
        resources.ApplyResources(Me.UpDownSOSPushDelay, "UpDownSOSPushDelay")
        Me.UpDownSOSPushDelay.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDownSOSPushDelay.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UpDownSOSPushDelay.Name = "UpDownSOSPushDelay"
        Me.TT.SetToolTip(Me.UpDownSOSPushDelay, resources.GetString("UpDownSOSPushDelay.ToolTip"))
        Me.UpDownSOSPushDelay.Value = New Decimal(New Integer() {10, 0, 0, 0})
        resources.ApplyResources(Me.chkStateSMSonSOSCall, "chkStateSMSonSOSCall")
        Me.chkStateSMSonSOSCall.Name = "chkStateSMSonSOSCall"
        Me.TT.SetToolTip(Me.chkStateSMSonSOSCall, resources.GetString("chkStateSMSonSOSCall.ToolTip"))
        Me.chkStateSMSonSOSCall.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtSOSCall, "txtSOSCall")
        Me.txtSOSCall.Name = "txtSOSCall"
        Me.TT.SetToolTip(Me.txtSOSCall, resources.GetString("txtSOSCall.ToolTip"))
        resources.ApplyResources(Me.Label66, "Label66")
        Me.Label66.Name = "Label66"
        Me.TT.SetToolTip(Me.Label66, resources.GetString("Label66.ToolTip"))
        resources.ApplyResources(Me.UpDownAutoHookUp, "UpDownAutoHookUp")
        Me.UpDownAutoHookUp.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.UpDownAutoHookUp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDownAutoHookUp.Name = "UpDownAutoHookUp"
        Me.TT.SetToolTip(Me.UpDownAutoHookUp, resources.GetString("UpDownAutoHookUp.ToolTip"))
        Me.UpDownAutoHookUp.Value = New Decimal(New Integer() {4, 0, 0, 0})
        resources.ApplyResources(Me.Label51, "Label51")
        Me.Label51.Name = "Label51"
        Me.TT.SetToolTip(Me.Label51, resources.GetString("Label51.ToolTip"))
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        Me.TT.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        resources.ApplyResources(Me.UpDownAlternativeCallDelay, "UpDownAlternativeCallDelay")
        Me.UpDownAlternativeCallDelay.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.UpDownAlternativeCallDelay.Minimum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.UpDownAlternativeCallDelay.Name = "UpDownAlternativeCallDelay"
        Me.TT.SetToolTip(Me.UpDownAlternativeCallDelay, resources.GetString("UpDownAlternativeCallDelay.ToolTip"))
        Me.UpDownAlternativeCallDelay.Value = New Decimal(New Integer() {35, 0, 0, 0})
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        Me.TT.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        resources.ApplyResources(Me.txtVoiceAlternativeNumber, "txtVoiceAlternativeNumber")
        Me.txtVoiceAlternativeNumber.Name = "txtVoiceAlternativeNumber"
        Me.TT.SetToolTip(Me.txtVoiceAlternativeNumber, resources.GetString("txtVoiceAlternativeNumber.ToolTip"))
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        Me.TT.SetToolTip(Me.Label22, resources.GetString("Label22.ToolTip"))
        resources.ApplyResources(Me.ChkPlaintextSMS, "ChkPlaintextSMS")
        Me.ChkPlaintextSMS.Name = "ChkPlaintextSMS"
        Me.TT.SetToolTip(Me.ChkPlaintextSMS, resources.GetString("ChkPlaintextSMS.ToolTip"))
        Me.ChkPlaintextSMS.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.cbxPlainTextSMSLanguage, "cbxPlainTextSMSLanguage")
        Me.cbxPlainTextSMSLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPlainTextSMSLanguage.FormattingEnabled = True
        Me.cbxPlainTextSMSLanguage.Name = "cbxPlainTextSMSLanguage"
        Me.TT.SetToolTip(Me.cbxPlainTextSMSLanguage, resources.GetString("cbxPlainTextSMSLanguage.ToolTip"))
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        Me.TT.SetToolTip(Me.Label13, resources.GetString("Label13.ToolTip"))
        resources.ApplyResources(Me.txtRedbuttonVoicecall, "txtRedbuttonVoicecall")
        Me.txtRedbuttonVoicecall.Name = "txtRedbuttonVoicecall"
        Me.TT.SetToolTip(Me.txtRedbuttonVoicecall, resources.GetString("txtRedbuttonVoicecall.ToolTip"))
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        Me.TT.SetToolTip(Me.Label12, resources.GetString("Label12.ToolTip"))
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        Me.TT.SetToolTip(Me.Label11, resources.GetString("Label11.ToolTip"))
        resources.ApplyResources(Me.txtGreenbuttonVoicecall, "txtGreenbuttonVoicecall")
        Me.txtGreenbuttonVoicecall.Name = "txtGreenbuttonVoicecall"
        Me.TT.SetToolTip(Me.txtGreenbuttonVoicecall, resources.GetString("txtGreenbuttonVoicecall.ToolTip"))
        resources.ApplyResources(Me.txtBlackbuttonVoicecall, "txtBlackbuttonVoicecall")
        Me.txtBlackbuttonVoicecall.Name = "txtBlackbuttonVoicecall"
        Me.TT.SetToolTip(Me.txtBlackbuttonVoicecall, resources.GetString("txtBlackbuttonVoicecall.ToolTip"))
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        Me.TT.SetToolTip(Me.Label7, resources.GetString("Label7.ToolTip"))
        resources.ApplyResources(Me.NumUpDownSMS4Call, "NumUpDownSMS4Call")
        Me.NumUpDownSMS4Call.Maximum = New Decimal(New Integer() {45, 0, 0, 0})
        Me.NumUpDownSMS4Call.Name = "NumUpDownSMS4Call"
        Me.TT.SetToolTip(Me.NumUpDownSMS4Call, resources.GetString("NumUpDownSMS4Call.ToolTip"))
        resources.ApplyResources(Me.chkSwitchOffSMS, "chkSwitchOffSMS")
        Me.chkSwitchOffSMS.Name = "chkSwitchOffSMS"
        Me.TT.SetToolTip(Me.chkSwitchOffSMS, resources.GetString("chkSwitchOffSMS.ToolTip"))
        Me.chkSwitchOffSMS.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.chkSwitchOnSMS, "chkSwitchOnSMS")
        Me.chkSwitchOnSMS.Name = "chkSwitchOnSMS"
        Me.TT.SetToolTip(Me.chkSwitchOnSMS, resources.GetString("chkSwitchOnSMS.ToolTip"))
        Me.chkSwitchOnSMS.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.TT.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        resources.ApplyResources(Me.txtSMSDestination, "txtSMSDestination")
        Me.txtSMSDestination.Name = "txtSMSDestination"
        Me.TT.SetToolTip(Me.txtSMSDestination, resources.GetString("txtSMSDestination.ToolTip"))
        resources.ApplyResources(Me.TabInternetISM, "TabInternetISM")
        Me.TabInternetISM.BackColor = System.Drawing.SystemColors.Control
        Me.TabInternetISM.Controls.Add(Me.GrpGPRSAPN)
        Me.TabInternetISM.Controls.Add(Me.grpBoxAdvPhonebook1)
        Me.TabInternetISM.Name = "TabInternetISM"
        Me.TT.SetToolTip(Me.TabInternetISM, resources.GetString("TabInternetISM.ToolTip"))
        resources.ApplyResources(Me.GrpGPRSAPN, "GrpGPRSAPN")
        Me.GrpGPRSAPN.Controls.Add(Me.GrpAutoAPN)
        Me.GrpGPRSAPN.Controls.Add(Me.GrpManualAPN)
        Me.GrpGPRSAPN.Name = "GrpGPRSAPN"
        Me.GrpGPRSAPN.TabStop = False
        Me.TT.SetToolTip(Me.GrpGPRSAPN, resources.GetString("GrpGPRSAPN.ToolTip"))
        resources.ApplyResources(Me.GrpAutoAPN, "GrpAutoAPN")
        Me.GrpAutoAPN.Controls.Add(Me.Label124)
        Me.GrpAutoAPN.Controls.Add(Me.TxtAPNDBDate)
        Me.GrpAutoAPN.Controls.Add(Me.TxtAutoAPNConState)
        Me.GrpAutoAPN.Controls.Add(Me.TxtAutomaticAPN)
        Me.GrpAutoAPN.Controls.Add(Me.Label121)
        Me.GrpAutoAPN.Name = "GrpAutoAPN"
        Me.GrpAutoAPN.TabStop = False
        Me.TT.SetToolTip(Me.GrpAutoAPN, resources.GetString("GrpAutoAPN.ToolTip"))
        resources.ApplyResources(Me.Label124, "Label124")
        Me.Label124.Name = "Label124"
        Me.TT.SetToolTip(Me.Label124, resources.GetString("Label124.ToolTip"))
        resources.ApplyResources(Me.TxtAPNDBDate, "TxtAPNDBDate")
        Me.TxtAPNDBDate.Name = "TxtAPNDBDate"
        Me.TxtAPNDBDate.ReadOnly = True
        Me.TT.SetToolTip(Me.TxtAPNDBDate, resources.GetString("TxtAPNDBDate.ToolTip"))
        resources.ApplyResources(Me.TxtAutoAPNConState, "TxtAutoAPNConState")
        Me.TxtAutoAPNConState.Name = "TxtAutoAPNConState"
        Me.TxtAutoAPNConState.ReadOnly = True
        Me.TT.SetToolTip(Me.TxtAutoAPNConState, resources.GetString("TxtAutoAPNConState.ToolTip"))
        resources.ApplyResources(Me.TxtAutomaticAPN, "TxtAutomaticAPN")
        Me.TxtAutomaticAPN.Name = "TxtAutomaticAPN"
        Me.TT.SetToolTip(Me.TxtAutomaticAPN, resources.GetString("TxtAutomaticAPN.ToolTip"))
        resources.ApplyResources(Me.Label121, "Label121")
        Me.Label121.Name = "Label121"
        Me.TT.SetToolTip(Me.Label121, resources.GetString("Label121.ToolTip"))
        resources.ApplyResources(Me.GrpManualAPN, "GrpManualAPN")
        Me.GrpManualAPN.Controls.Add(Me.Label123)
        Me.GrpManualAPN.Controls.Add(Me.Label122)
        Me.GrpManualAPN.Controls.Add(Me.TxtManualAPNPassword)
        Me.GrpManualAPN.Controls.Add(Me.TxtManualAPNUsername)
        Me.GrpManualAPN.Controls.Add(Me.TxtManualAPNConState)
        Me.GrpManualAPN.Controls.Add(Me.ChkUseManualAPNOnly)
        Me.GrpManualAPN.Controls.Add(Me.txtGPRSAPN)
        Me.GrpManualAPN.Controls.Add(Me.Label9)
        Me.GrpManualAPN.Name = "GrpManualAPN"
        Me.GrpManualAPN.TabStop = False
        Me.TT.SetToolTip(Me.GrpManualAPN, resources.GetString("GrpManualAPN.ToolTip"))
        resources.ApplyResources(Me.Label123, "Label123")
        Me.Label123.Name = "Label123"
        Me.TT.SetToolTip(Me.Label123, resources.GetString("Label123.ToolTip"))
        resources.ApplyResources(Me.Label122, "Label122")
        Me.Label122.Name = "Label122"
        Me.TT.SetToolTip(Me.Label122, resources.GetString("Label122.ToolTip"))
        resources.ApplyResources(Me.TxtManualAPNPassword, "TxtManualAPNPassword")
        Me.TxtManualAPNPassword.Name = "TxtManualAPNPassword"
        Me.TT.SetToolTip(Me.TxtManualAPNPassword, resources.GetString("TxtManualAPNPassword.ToolTip"))
        resources.ApplyResources(Me.TxtManualAPNUsername, "TxtManualAPNUsername")
        Me.TxtManualAPNUsername.Name = "TxtManualAPNUsername"
        Me.TT.SetToolTip(Me.TxtManualAPNUsername, resources.GetString("TxtManualAPNUsername.ToolTip"))
        resources.ApplyResources(Me.TxtManualAPNConState, "TxtManualAPNConState")
        Me.TxtManualAPNConState.Name = "TxtManualAPNConState"
        Me.TxtManualAPNConState.ReadOnly = True
        Me.TT.SetToolTip(Me.TxtManualAPNConState, resources.GetString("TxtManualAPNConState.ToolTip"))
        resources.ApplyResources(Me.ChkUseManualAPNOnly, "ChkUseManualAPNOnly")
        Me.ChkUseManualAPNOnly.Checked = True
        Me.ChkUseManualAPNOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkUseManualAPNOnly.Name = "ChkUseManualAPNOnly"
        Me.TT.SetToolTip(Me.ChkUseManualAPNOnly, resources.GetString("ChkUseManualAPNOnly.ToolTip"))
        Me.ChkUseManualAPNOnly.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtGPRSAPN, "txtGPRSAPN")
        Me.txtGPRSAPN.Name = "txtGPRSAPN"
        Me.TT.SetToolTip(Me.txtGPRSAPN, resources.GetString("txtGPRSAPN.ToolTip"))
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        Me.TT.SetToolTip(Me.Label9, resources.GetString("Label9.ToolTip"))
        resources.ApplyResources(Me.grpBoxAdvPhonebook1, "grpBoxAdvPhonebook1")
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.Label119)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.cbxTCPLang)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.UpDownTCPPrio)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.cbxTCPType)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.txtAlarmTCP)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.LblAlarmViaISMNeedsEcoMode)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.txtAlarmHTTP)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.Label103)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.cbxISMGatewayLang)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.UpDownISMGatewayPrio)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.cbxISMGatewayType)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.cbxHTTPLang)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.UpDownHTTPPrio)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.cbxHTTPType)
        Me.grpBoxAdvPhonebook1.Controls.Add(Me.Label90)
        Me.grpBoxAdvPhonebook1.Name = "grpBoxAdvPhonebook1"
        Me.grpBoxAdvPhonebook1.TabStop = False
        Me.TT.SetToolTip(Me.grpBoxAdvPhonebook1, resources.GetString("grpBoxAdvPhonebook1.ToolTip"))
        resources.ApplyResources(Me.Label119, "Label119")
        Me.Label119.Name = "Label119"
        Me.TT.SetToolTip(Me.Label119, resources.GetString("Label119.ToolTip"))
        resources.ApplyResources(Me.cbxTCPLang, "cbxTCPLang")
        Me.cbxTCPLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTCPLang.FormattingEnabled = True
        Me.cbxTCPLang.Items.AddRange(New Object() {resources.GetString("cbxTCPLang.Items"), resources.GetString("cbxTCPLang.Items1"), resources.GetString("cbxTCPLang.Items2"), resources.GetString("cbxTCPLang.Items3"), resources.GetString("cbxTCPLang.Items4"), resources.GetString("cbxTCPLang.Items5"), resources.GetString("cbxTCPLang.Items6"), resources.GetString("cbxTCPLang.Items7")})
        Me.cbxTCPLang.Name = "cbxTCPLang"
        Me.TT.SetToolTip(Me.cbxTCPLang, resources.GetString("cbxTCPLang.ToolTip"))
        resources.ApplyResources(Me.UpDownTCPPrio, "UpDownTCPPrio")
        Me.UpDownTCPPrio.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownTCPPrio.Name = "UpDownTCPPrio"
        Me.TT.SetToolTip(Me.UpDownTCPPrio, resources.GetString("UpDownTCPPrio.ToolTip"))
        resources.ApplyResources(Me.cbxTCPType, "cbxTCPType")
        Me.cbxTCPType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTCPType.FormattingEnabled = True
        Me.cbxTCPType.Items.AddRange(New Object() {resources.GetString("cbxTCPType.Items"), resources.GetString("cbxTCPType.Items1"), resources.GetString("cbxTCPType.Items2"), resources.GetString("cbxTCPType.Items3")})
        Me.cbxTCPType.Name = "cbxTCPType"
        Me.TT.SetToolTip(Me.cbxTCPType, resources.GetString("cbxTCPType.ToolTip"))
        resources.ApplyResources(Me.txtAlarmTCP, "txtAlarmTCP")
        Me.txtAlarmTCP.Name = "txtAlarmTCP"
        Me.TT.SetToolTip(Me.txtAlarmTCP, resources.GetString("txtAlarmTCP.ToolTip"))
        resources.ApplyResources(Me.LblAlarmViaISMNeedsEcoMode, "LblAlarmViaISMNeedsEcoMode")
        Me.LblAlarmViaISMNeedsEcoMode.Name = "LblAlarmViaISMNeedsEcoMode"
        Me.TT.SetToolTip(Me.LblAlarmViaISMNeedsEcoMode, resources.GetString("LblAlarmViaISMNeedsEcoMode.ToolTip"))
        resources.ApplyResources(Me.txtAlarmHTTP, "txtAlarmHTTP")
        Me.txtAlarmHTTP.Name = "txtAlarmHTTP"
        Me.TT.SetToolTip(Me.txtAlarmHTTP, resources.GetString("txtAlarmHTTP.ToolTip"))
        resources.ApplyResources(Me.Label103, "Label103")
        Me.Label103.Name = "Label103"
        Me.TT.SetToolTip(Me.Label103, resources.GetString("Label103.ToolTip"))
        resources.ApplyResources(Me.cbxISMGatewayLang, "cbxISMGatewayLang")
        Me.cbxISMGatewayLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxISMGatewayLang.FormattingEnabled = True
        Me.cbxISMGatewayLang.Items.AddRange(New Object() {resources.GetString("cbxISMGatewayLang.Items"), resources.GetString("cbxISMGatewayLang.Items1"), resources.GetString("cbxISMGatewayLang.Items2"), resources.GetString("cbxISMGatewayLang.Items3"), resources.GetString("cbxISMGatewayLang.Items4"), resources.GetString("cbxISMGatewayLang.Items5"), resources.GetString("cbxISMGatewayLang.Items6"), resources.GetString("cbxISMGatewayLang.Items7")})
        Me.cbxISMGatewayLang.Name = "cbxISMGatewayLang"
        Me.TT.SetToolTip(Me.cbxISMGatewayLang, resources.GetString("cbxISMGatewayLang.ToolTip"))
        resources.ApplyResources(Me.UpDownISMGatewayPrio, "UpDownISMGatewayPrio")
        Me.UpDownISMGatewayPrio.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownISMGatewayPrio.Name = "UpDownISMGatewayPrio"
        Me.TT.SetToolTip(Me.UpDownISMGatewayPrio, resources.GetString("UpDownISMGatewayPrio.ToolTip"))
        resources.ApplyResources(Me.cbxISMGatewayType, "cbxISMGatewayType")
        Me.cbxISMGatewayType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxISMGatewayType.FormattingEnabled = True
        Me.cbxISMGatewayType.Items.AddRange(New Object() {resources.GetString("cbxISMGatewayType.Items"), resources.GetString("cbxISMGatewayType.Items1"), resources.GetString("cbxISMGatewayType.Items2"), resources.GetString("cbxISMGatewayType.Items3")})
        Me.cbxISMGatewayType.Name = "cbxISMGatewayType"
        Me.TT.SetToolTip(Me.cbxISMGatewayType, resources.GetString("cbxISMGatewayType.ToolTip"))
        resources.ApplyResources(Me.cbxHTTPLang, "cbxHTTPLang")
        Me.cbxHTTPLang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxHTTPLang.FormattingEnabled = True
        Me.cbxHTTPLang.Items.AddRange(New Object() {resources.GetString("cbxHTTPLang.Items"), resources.GetString("cbxHTTPLang.Items1"), resources.GetString("cbxHTTPLang.Items2"), resources.GetString("cbxHTTPLang.Items3"), resources.GetString("cbxHTTPLang.Items4"), resources.GetString("cbxHTTPLang.Items5"), resources.GetString("cbxHTTPLang.Items6"), resources.GetString("cbxHTTPLang.Items7")})
        Me.cbxHTTPLang.Name = "cbxHTTPLang"
        Me.TT.SetToolTip(Me.cbxHTTPLang, resources.GetString("cbxHTTPLang.ToolTip"))
        resources.ApplyResources(Me.UpDownHTTPPrio, "UpDownHTTPPrio")
        Me.UpDownHTTPPrio.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.UpDownHTTPPrio.Name = "UpDownHTTPPrio"
        Me.TT.SetToolTip(Me.UpDownHTTPPrio, resources.GetString("UpDownHTTPPrio.ToolTip"))
        resources.ApplyResources(Me.cbxHTTPType, "cbxHTTPType")
        Me.cbxHTTPType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxHTTPType.FormattingEnabled = True
        Me.cbxHTTPType.Items.AddRange(New Object() {resources.GetString("cbxHTTPType.Items"), resources.GetString("cbxHTTPType.Items1"), resources.GetString("cbxHTTPType.Items2"), resources.GetString("cbxHTTPType.Items3")})
        Me.cbxHTTPType.Name = "cbxHTTPType"
        Me.TT.SetToolTip(Me.cbxHTTPType, resources.GetString("cbxHTTPType.ToolTip"))
        resources.ApplyResources(Me.Label90, "Label90")
        Me.Label90.Name = "Label90"
        Me.TT.SetToolTip(Me.Label90, resources.GetString("Label90.ToolTip"))
        resources.ApplyResources(Me.TabAlarmRouting, "TabAlarmRouting")
        Me.TabAlarmRouting.BackColor = System.Drawing.SystemColors.Control
        Me.TabAlarmRouting.Controls.Add(Me.BtnAlarmRoutingMaximal)
        Me.TabAlarmRouting.Controls.Add(Me.BtnAlarmRoutingMinimal)
        Me.TabAlarmRouting.Controls.Add(Me.LblAttentionAlarmRouting)
        Me.TabAlarmRouting.Controls.Add(Me.ListBox1)
        Me.TabAlarmRouting.Controls.Add(Me.FlowLayoutPanel33)
        Me.TabAlarmRouting.Name = "TabAlarmRouting"
        Me.TT.SetToolTip(Me.TabAlarmRouting, resources.GetString("TabAlarmRouting.ToolTip"))
        resources.ApplyResources(Me.BtnAlarmRoutingMaximal, "BtnAlarmRoutingMaximal")
        Me.BtnAlarmRoutingMaximal.Name = "BtnAlarmRoutingMaximal"
        Me.TT.SetToolTip(Me.BtnAlarmRoutingMaximal, resources.GetString("BtnAlarmRoutingMaximal.ToolTip"))
        Me.BtnAlarmRoutingMaximal.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.BtnAlarmRoutingMinimal, "BtnAlarmRoutingMinimal")
        Me.BtnAlarmRoutingMinimal.Name = "BtnAlarmRoutingMinimal"
        Me.TT.SetToolTip(Me.BtnAlarmRoutingMinimal, resources.GetString("BtnAlarmRoutingMinimal.ToolTip"))
        Me.BtnAlarmRoutingMinimal.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.LblAttentionAlarmRouting, "LblAttentionAlarmRouting")
        Me.LblAttentionAlarmRouting.Name = "LblAttentionAlarmRouting"
        Me.TT.SetToolTip(Me.LblAttentionAlarmRouting, resources.GetString("LblAttentionAlarmRouting.ToolTip"))
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Name = "ListBox1"
        Me.TT.SetToolTip(Me.ListBox1, resources.GetString("ListBox1.ToolTip"))
        resources.ApplyResources(Me.FlowLayoutPanel33, "FlowLayoutPanel33")
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteBat20Percent)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteAlarmReset)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteRedButtonAlarm)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteGreenButton)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteBlackButton)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteTimeAlarm)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteNoMotionAlarm)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteTiltAlarm)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteWatchmenMode)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteBeaconBatLow)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteSensorTestFailed)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteDeviceOff)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteDeviceOn)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteDeviceOutOfCharger)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteDeviceInCharger)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteLifecheck)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteShaloshBatEmpty)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteSOSDialed)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteGeofencing)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteCrashAlarm)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteEscapeAlarm)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRouteDeviceLost)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkRoutePanicButton)
        Me.FlowLayoutPanel33.Controls.Add(Me.ChkReppollinoLifecheck)
        Me.FlowLayoutPanel33.Name = "FlowLayoutPanel33"
        Me.TT.SetToolTip(Me.FlowLayoutPanel33, resources.GetString("FlowLayoutPanel33.ToolTip"))
        resources.ApplyResources(Me.ChkRouteBat20Percent, "ChkRouteBat20Percent")
        Me.ChkRouteBat20Percent.Name = "ChkRouteBat20Percent"
        Me.TT.SetToolTip(Me.ChkRouteBat20Percent, resources.GetString("ChkRouteBat20Percent.ToolTip"))
        Me.ChkRouteBat20Percent.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteAlarmReset, "ChkRouteAlarmReset")
        Me.ChkRouteAlarmReset.Name = "ChkRouteAlarmReset"
        Me.TT.SetToolTip(Me.ChkRouteAlarmReset, resources.GetString("ChkRouteAlarmReset.ToolTip"))
        Me.ChkRouteAlarmReset.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteRedButtonAlarm, "ChkRouteRedButtonAlarm")
        Me.ChkRouteRedButtonAlarm.Name = "ChkRouteRedButtonAlarm"
        Me.TT.SetToolTip(Me.ChkRouteRedButtonAlarm, resources.GetString("ChkRouteRedButtonAlarm.ToolTip"))
        Me.ChkRouteRedButtonAlarm.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteGreenButton, "ChkRouteGreenButton")
        Me.ChkRouteGreenButton.Name = "ChkRouteGreenButton"
        Me.TT.SetToolTip(Me.ChkRouteGreenButton, resources.GetString("ChkRouteGreenButton.ToolTip"))
        Me.ChkRouteGreenButton.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteBlackButton, "ChkRouteBlackButton")
        Me.ChkRouteBlackButton.Name = "ChkRouteBlackButton"
        Me.TT.SetToolTip(Me.ChkRouteBlackButton, resources.GetString("ChkRouteBlackButton.ToolTip"))
        Me.ChkRouteBlackButton.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteTimeAlarm, "ChkRouteTimeAlarm")
        Me.ChkRouteTimeAlarm.Name = "ChkRouteTimeAlarm"
        Me.TT.SetToolTip(Me.ChkRouteTimeAlarm, resources.GetString("ChkRouteTimeAlarm.ToolTip"))
        Me.ChkRouteTimeAlarm.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteNoMotionAlarm, "ChkRouteNoMotionAlarm")
        Me.ChkRouteNoMotionAlarm.Name = "ChkRouteNoMotionAlarm"
        Me.TT.SetToolTip(Me.ChkRouteNoMotionAlarm, resources.GetString("ChkRouteNoMotionAlarm.ToolTip"))
        Me.ChkRouteNoMotionAlarm.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteTiltAlarm, "ChkRouteTiltAlarm")
        Me.ChkRouteTiltAlarm.Name = "ChkRouteTiltAlarm"
        Me.TT.SetToolTip(Me.ChkRouteTiltAlarm, resources.GetString("ChkRouteTiltAlarm.ToolTip"))
        Me.ChkRouteTiltAlarm.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteWatchmenMode, "ChkRouteWatchmenMode")
        Me.ChkRouteWatchmenMode.Name = "ChkRouteWatchmenMode"
        Me.TT.SetToolTip(Me.ChkRouteWatchmenMode, resources.GetString("ChkRouteWatchmenMode.ToolTip"))
        Me.ChkRouteWatchmenMode.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteBeaconBatLow, "ChkRouteBeaconBatLow")
        Me.ChkRouteBeaconBatLow.Name = "ChkRouteBeaconBatLow"
        Me.TT.SetToolTip(Me.ChkRouteBeaconBatLow, resources.GetString("ChkRouteBeaconBatLow.ToolTip"))
        Me.ChkRouteBeaconBatLow.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteSensorTestFailed, "ChkRouteSensorTestFailed")
        Me.ChkRouteSensorTestFailed.Name = "ChkRouteSensorTestFailed"
        Me.TT.SetToolTip(Me.ChkRouteSensorTestFailed, resources.GetString("ChkRouteSensorTestFailed.ToolTip"))
        Me.ChkRouteSensorTestFailed.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteDeviceOff, "ChkRouteDeviceOff")
        Me.ChkRouteDeviceOff.Name = "ChkRouteDeviceOff"
        Me.TT.SetToolTip(Me.ChkRouteDeviceOff, resources.GetString("ChkRouteDeviceOff.ToolTip"))
        Me.ChkRouteDeviceOff.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteDeviceOn, "ChkRouteDeviceOn")
        Me.ChkRouteDeviceOn.Name = "ChkRouteDeviceOn"
        Me.TT.SetToolTip(Me.ChkRouteDeviceOn, resources.GetString("ChkRouteDeviceOn.ToolTip"))
        Me.ChkRouteDeviceOn.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteDeviceOutOfCharger, "ChkRouteDeviceOutOfCharger")
        Me.ChkRouteDeviceOutOfCharger.Name = "ChkRouteDeviceOutOfCharger"
        Me.TT.SetToolTip(Me.ChkRouteDeviceOutOfCharger, resources.GetString("ChkRouteDeviceOutOfCharger.ToolTip"))
        Me.ChkRouteDeviceOutOfCharger.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteDeviceInCharger, "ChkRouteDeviceInCharger")
        Me.ChkRouteDeviceInCharger.Name = "ChkRouteDeviceInCharger"
        Me.TT.SetToolTip(Me.ChkRouteDeviceInCharger, resources.GetString("ChkRouteDeviceInCharger.ToolTip"))
        Me.ChkRouteDeviceInCharger.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteLifecheck, "ChkRouteLifecheck")
        Me.ChkRouteLifecheck.Name = "ChkRouteLifecheck"
        Me.TT.SetToolTip(Me.ChkRouteLifecheck, resources.GetString("ChkRouteLifecheck.ToolTip"))
        Me.ChkRouteLifecheck.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteShaloshBatEmpty, "ChkRouteShaloshBatEmpty")
        Me.ChkRouteShaloshBatEmpty.Name = "ChkRouteShaloshBatEmpty"
        Me.TT.SetToolTip(Me.ChkRouteShaloshBatEmpty, resources.GetString("ChkRouteShaloshBatEmpty.ToolTip"))
        Me.ChkRouteShaloshBatEmpty.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteSOSDialed, "ChkRouteSOSDialed")
        Me.ChkRouteSOSDialed.Name = "ChkRouteSOSDialed"
        Me.TT.SetToolTip(Me.ChkRouteSOSDialed, resources.GetString("ChkRouteSOSDialed.ToolTip"))
        Me.ChkRouteSOSDialed.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteGeofencing, "ChkRouteGeofencing")
        Me.ChkRouteGeofencing.Name = "ChkRouteGeofencing"
        Me.TT.SetToolTip(Me.ChkRouteGeofencing, resources.GetString("ChkRouteGeofencing.ToolTip"))
        Me.ChkRouteGeofencing.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteCrashAlarm, "ChkRouteCrashAlarm")
        Me.ChkRouteCrashAlarm.Name = "ChkRouteCrashAlarm"
        Me.TT.SetToolTip(Me.ChkRouteCrashAlarm, resources.GetString("ChkRouteCrashAlarm.ToolTip"))
        Me.ChkRouteCrashAlarm.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteEscapeAlarm, "ChkRouteEscapeAlarm")
        Me.ChkRouteEscapeAlarm.Name = "ChkRouteEscapeAlarm"
        Me.TT.SetToolTip(Me.ChkRouteEscapeAlarm, resources.GetString("ChkRouteEscapeAlarm.ToolTip"))
        Me.ChkRouteEscapeAlarm.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRouteDeviceLost, "ChkRouteDeviceLost")
        Me.ChkRouteDeviceLost.Name = "ChkRouteDeviceLost"
        Me.TT.SetToolTip(Me.ChkRouteDeviceLost, resources.GetString("ChkRouteDeviceLost.ToolTip"))
        Me.ChkRouteDeviceLost.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.ChkRoutePanicButton, "ChkRoutePanicButton")
        Me.ChkRoutePanicButton.Name = "ChkRoutePanicButton"
        Me.TT.SetToolTip(Me.ChkRoutePanicButton, resources.GetString("ChkRoutePanicButton.ToolTip"))
        Me.ChkRoutePanicButton.UseVisualStyleBackColor = True
    End Sub
End Class
