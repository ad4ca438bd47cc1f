Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.TT.SetToolTip(Me.txtPlainTextBeacon12ID, resources.GetString("txtPlainTextBeacon12ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon11ID, "txtPlainTextBeacon11ID")
        Me.txtPlainTextBeacon11ID.Name = "txtPlainTextBeacon11ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon11ID, resources.GetString("txtPlainTextBeacon11ID.ToolTip"))
        resources.ApplyResources(Me.Label63, "Label63")
        Me.Label63.Name = "Label63"
        Me.TT.SetToolTip(Me.Label63, resources.GetString("Label63.ToolTip"))
        resources.ApplyResources(Me.Label62, "Label62")
        Me.Label62.Name = "Label62"
        Me.TT.SetToolTip(Me.Label62, resources.GetString("Label62.ToolTip"))
        resources.ApplyResources(Me.Label61, "Label61")
        Me.Label61.Name = "Label61"
        Me.TT.SetToolTip(Me.Label61, resources.GetString("Label61.ToolTip"))
        resources.ApplyResources(Me.Label60, "Label60")
        Me.Label60.Name = "Label60"
        Me.TT.SetToolTip(Me.Label60, resources.GetString("Label60.ToolTip"))
        resources.ApplyResources(Me.Label59, "Label59")
        Me.Label59.Name = "Label59"
        Me.TT.SetToolTip(Me.Label59, resources.GetString("Label59.ToolTip"))
        resources.ApplyResources(Me.Label58, "Label58")
        Me.Label58.Name = "Label58"
        Me.TT.SetToolTip(Me.Label58, resources.GetString("Label58.ToolTip"))
        resources.ApplyResources(Me.Label57, "Label57")
        Me.Label57.Name = "Label57"
        Me.TT.SetToolTip(Me.Label57, resources.GetString("Label57.ToolTip"))
        resources.ApplyResources(Me.Label56, "Label56")
        Me.Label56.Name = "Label56"
        Me.TT.SetToolTip(Me.Label56, resources.GetString("Label56.ToolTip"))
        resources.ApplyResources(Me.Label55, "Label55")
        Me.Label55.Name = "Label55"
        Me.TT.SetToolTip(Me.Label55, resources.GetString("Label55.ToolTip"))
        resources.ApplyResources(Me.Label54, "Label54")
        Me.Label54.Name = "Label54"
        Me.TT.SetToolTip(Me.Label54, resources.GetString("Label54.ToolTip"))
        resources.ApplyResources(Me.Label53, "Label53")
        Me.Label53.Name = "Label53"
        Me.TT.SetToolTip(Me.Label53, resources.GetString("Label53.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon1ID, "txtPlainTextBeacon1ID")
        Me.txtPlainTextBeacon1ID.Name = "txtPlainTextBeacon1ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon1ID, resources.GetString("txtPlainTextBeacon1ID.ToolTip"))
        resources.ApplyResources(Me.Label52, "Label52")
        Me.Label52.Name = "Label52"
        Me.TT.SetToolTip(Me.Label52, resources.GetString("Label52.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon2ID, "txtPlainTextBeacon2ID")
        Me.txtPlainTextBeacon2ID.Name = "txtPlainTextBeacon2ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon2ID, resources.GetString("txtPlainTextBeacon2ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon10Plaintext, "txtPlainTextBeacon10Plaintext")
        Me.txtPlainTextBeacon10Plaintext.Name = "txtPlainTextBeacon10Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon10Plaintext, resources.GetString("txtPlainTextBeacon10Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon3ID, "txtPlainTextBeacon3ID")
        Me.txtPlainTextBeacon3ID.Name = "txtPlainTextBeacon3ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon3ID, resources.GetString("txtPlainTextBeacon3ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon9Plaintext, "txtPlainTextBeacon9Plaintext")
        Me.txtPlainTextBeacon9Plaintext.Name = "txtPlainTextBeacon9Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon9Plaintext, resources.GetString("txtPlainTextBeacon9Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon4ID, "txtPlainTextBeacon4ID")
        Me.txtPlainTextBeacon4ID.Name = "txtPlainTextBeacon4ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon4ID, resources.GetString("txtPlainTextBeacon4ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon8Plaintext, "txtPlainTextBeacon8Plaintext")
        Me.txtPlainTextBeacon8Plaintext.Name = "txtPlainTextBeacon8Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon8Plaintext, resources.GetString("txtPlainTextBeacon8Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon5ID, "txtPlainTextBeacon5ID")
        Me.txtPlainTextBeacon5ID.Name = "txtPlainTextBeacon5ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon5ID, resources.GetString("txtPlainTextBeacon5ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon7Plaintext, "txtPlainTextBeacon7Plaintext")
        Me.txtPlainTextBeacon7Plaintext.Name = "txtPlainTextBeacon7Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon7Plaintext, resources.GetString("txtPlainTextBeacon7Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon6ID, "txtPlainTextBeacon6ID")
        Me.txtPlainTextBeacon6ID.Name = "txtPlainTextBeacon6ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon6ID, resources.GetString("txtPlainTextBeacon6ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon6Plaintext, "txtPlainTextBeacon6Plaintext")
        Me.txtPlainTextBeacon6Plaintext.Name = "txtPlainTextBeacon6Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon6Plaintext, resources.GetString("txtPlainTextBeacon6Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon7ID, "txtPlainTextBeacon7ID")
        Me.txtPlainTextBeacon7ID.Name = "txtPlainTextBeacon7ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon7ID, resources.GetString("txtPlainTextBeacon7ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon5Plaintext, "txtPlainTextBeacon5Plaintext")
        Me.txtPlainTextBeacon5Plaintext.Name = "txtPlainTextBeacon5Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon5Plaintext, resources.GetString("txtPlainTextBeacon5Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon8ID, "txtPlainTextBeacon8ID")
        Me.txtPlainTextBeacon8ID.Name = "txtPlainTextBeacon8ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon8ID, resources.GetString("txtPlainTextBeacon8ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon4Plaintext, "txtPlainTextBeacon4Plaintext")
        Me.txtPlainTextBeacon4Plaintext.Name = "txtPlainTextBeacon4Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon4Plaintext, resources.GetString("txtPlainTextBeacon4Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon9ID, "txtPlainTextBeacon9ID")
        Me.txtPlainTextBeacon9ID.Name = "txtPlainTextBeacon9ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon9ID, resources.GetString("txtPlainTextBeacon9ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon3Plaintext, "txtPlainTextBeacon3Plaintext")
        Me.txtPlainTextBeacon3Plaintext.Name = "txtPlainTextBeacon3Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon3Plaintext, resources.GetString("txtPlainTextBeacon3Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon10ID, "txtPlainTextBeacon10ID")
        Me.txtPlainTextBeacon10ID.Name = "txtPlainTextBeacon10ID"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon10ID, resources.GetString("txtPlainTextBeacon10ID.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon2Plaintext, "txtPlainTextBeacon2Plaintext")
        Me.txtPlainTextBeacon2Plaintext.Name = "txtPlainTextBeacon2Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon2Plaintext, resources.GetString("txtPlainTextBeacon2Plaintext.ToolTip"))
        resources.ApplyResources(Me.txtPlainTextBeacon1Plaintext, "txtPlainTextBeacon1Plaintext")
        Me.txtPlainTextBeacon1Plaintext.Name = "txtPlainTextBeacon1Plaintext"
        Me.TT.SetToolTip(Me.txtPlainTextBeacon1Plaintext, resources.GetString("txtPlainTextBeacon1Plaintext.ToolTip"))
        resources.ApplyResources(Me.TabAudio, "TabAudio")
        Me.TabAudio.BackColor = System.Drawing.SystemColors.Control
        Me.TabAudio.Controls.Add(Me.Label69)
        Me.TabAudio.Controls.Add(Me.cbxAudioMuting)
        Me.TabAudio.Controls.Add(Me.chkVibAccousticalLocation)
        Me.TabAudio.Controls.Add(Me.Label32)
        Me.TabAudio.Controls.Add(Me.cbxVibratorMode)
        Me.TabAudio.Controls.Add(Me.Label31)
        Me.TabAudio.Controls.Add(Me.Label30)
        Me.TabAudio.Controls.Add(Me.lblDamping)
        Me.TabAudio.Controls.Add(Me.VolumeBar)
        Me.TabAudio.Name = "TabAudio"
        Me.TT.SetToolTip(Me.TabAudio, resources.GetString("TabAudio.ToolTip"))
        resources.ApplyResources(Me.Label69, "Label69")
        Me.Label69.Name = "Label69"
        Me.TT.SetToolTip(Me.Label69, resources.GetString("Label69.ToolTip"))
        resources.ApplyResources(Me.cbxAudioMuting, "cbxAudioMuting")
        Me.cbxAudioMuting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxAudioMuting.FormattingEnabled = True
        Me.cbxAudioMuting.Name = "cbxAudioMuting"
        Me.TT.SetToolTip(Me.cbxAudioMuting, resources.GetString("cbxAudioMuting.ToolTip"))
        resources.ApplyResources(Me.chkVibAccousticalLocation, "chkVibAccousticalLocation")
        Me.chkVibAccousticalLocation.Name = "chkVibAccousticalLocation"
        Me.TT.SetToolTip(Me.chkVibAccousticalLocation, resources.GetString("chkVibAccousticalLocation.ToolTip"))
        Me.chkVibAccousticalLocation.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        Me.TT.SetToolTip(Me.Label32, resources.GetString("Label32.ToolTip"))
        resources.ApplyResources(Me.cbxVibratorMode, "cbxVibratorMode")
        Me.cbxVibratorMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxVibratorMode.FormattingEnabled = True
        Me.cbxVibratorMode.Name = "cbxVibratorMode"
        Me.TT.SetToolTip(Me.cbxVibratorMode, resources.GetString("cbxVibratorMode.ToolTip"))
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        Me.TT.SetToolTip(Me.Label31, resources.GetString("Label31.ToolTip"))
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        Me.TT.SetToolTip(Me.Label30, resources.GetString("Label30.ToolTip"))
        resources.ApplyResources(Me.lblDamping, "lblDamping")
        Me.lblDamping.Name = "lblDamping"
        Me.TT.SetToolTip(Me.lblDamping, resources.GetString("lblDamping.ToolTip"))
        resources.ApplyResources(Me.VolumeBar, "VolumeBar")
        Me.VolumeBar.Maximum = 20
        Me.VolumeBar.Name = "VolumeBar"
        Me.VolumeBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TT.SetToolTip(Me.VolumeBar, resources.GetString("VolumeBar.ToolTip"))
        resources.ApplyResources(Me.TabModem, "TabModem")
        Me.TabModem.Controls.Add(Me.CbxModemType)
        Me.TabModem.Controls.Add(Me.Label116)
        Me.TabModem.Controls.Add(Me.chkStopScrolling)
        Me.TabModem.Controls.Add(Me.Label21)
        Me.TabModem.Controls.Add(Me.txtPINModem)
        Me.TabModem.Controls.Add(Me.BtnInitModem)
        Me.TabModem.Controls.Add(Me.txtTerminalbox)
        Me.TabModem.Controls.Add(Me.Label20)
        Me.TabModem.Controls.Add(Me.cbxComPorts)
        Me.TabModem.Name = "TabModem"
        Me.TT.SetToolTip(Me.TabModem, resources.GetString("TabModem.ToolTip"))
        resources.ApplyResources(Me.CbxModemType, "CbxModemType")
        Me.CbxModemType.FormattingEnabled = True
        Me.CbxModemType.Items.AddRange(New Object() {resources.GetString("CbxModemType.Items"), resources.GetString("CbxModemType.Items1"), resources.GetString("CbxModemType.Items2")})
        Me.CbxModemType.Name = "CbxModemType"
        Me.TT.SetToolTip(Me.CbxModemType, resources.GetString("CbxModemType.ToolTip"))
        resources.ApplyResources(Me.Label116, "Label116")
        Me.Label116.Name = "Label116"
        Me.TT.SetToolTip(Me.Label116, resources.GetString("Label116.ToolTip"))
        resources.ApplyResources(Me.chkStopScrolling, "chkStopScrolling")
        Me.chkStopScrolling.Name = "chkStopScrolling"
        Me.TT.SetToolTip(Me.chkStopScrolling, resources.GetString("chkStopScrolling.ToolTip"))
        Me.chkStopScrolling.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        Me.TT.SetToolTip(Me.Label21, resources.GetString("Label21.ToolTip"))
        resources.ApplyResources(Me.txtPINModem, "txtPINModem")
        Me.txtPINModem.Name = "txtPINModem"
        Me.TT.SetToolTip(Me.txtPINModem, resources.GetString("txtPINModem.ToolTip"))
        resources.ApplyResources(Me.BtnInitModem, "BtnInitModem")
        Me.BtnInitModem.Name = "BtnInitModem"
        Me.TT.SetToolTip(Me.BtnInitModem, resources.GetString("BtnInitModem.ToolTip"))
        Me.BtnInitModem.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        Me.TT.SetToolTip(Me.Label20, resources.GetString("Label20.ToolTip"))
        resources.ApplyResources(Me.cbxComPorts, "cbxComPorts")
        Me.cbxComPorts.FormattingEnabled = True
        Me.cbxComPorts.Name = "cbxComPorts"
        Me.TT.SetToolTip(Me.cbxComPorts, resources.GetString("cbxComPorts.ToolTip"))
        resources.ApplyResources(Me.TabFreeSMS, "TabFreeSMS")
        Me.TabFreeSMS.BackColor = System.Drawing.SystemColors.Control
        Me.TabFreeSMS.Controls.Add(Me.GroupBox2)
        Me.TabFreeSMS.Controls.Add(Me.GroupBox1)
        Me.TabFreeSMS.Name = "TabFreeSMS"
        Me.TT.SetToolTip(Me.TabFreeSMS, resources.GetString("TabFreeSMS.ToolTip"))
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.lstbxSMSReceived)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        resources.ApplyResources(Me.lstbxSMSReceived, "lstbxSMSReceived")
        Me.lstbxSMSReceived.FormattingEnabled = True
        Me.lstbxSMSReceived.Name = "lstbxSMSReceived"
        Me.TT.SetToolTip(Me.lstbxSMSReceived, resources.GetString("lstbxSMSReceived.ToolTip"))
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.BtnSendFreeSMS)
        Me.GroupBox1.Controls.Add(Me.txtFreeSMSDestination)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.txtFreeSMSContent)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        Me.TT.SetToolTip(Me.Label34, resources.GetString("Label34.ToolTip"))
        resources.ApplyResources(Me.BtnSendFreeSMS, "BtnSendFreeSMS")
        Me.BtnSendFreeSMS.Name = "BtnSendFreeSMS"
        Me.TT.SetToolTip(Me.BtnSendFreeSMS, resources.GetString("BtnSendFreeSMS.ToolTip"))
        Me.BtnSendFreeSMS.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.txtFreeSMSDestination, "txtFreeSMSDestination")
        Me.txtFreeSMSDestination.Name = "txtFreeSMSDestination"
        Me.TT.SetToolTip(Me.txtFreeSMSDestination, resources.GetString("txtFreeSMSDestination.ToolTip"))
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        Me.TT.SetToolTip(Me.Label35, resources.GetString("Label35.ToolTip"))
        resources.ApplyResources(Me.txtFreeSMSContent, "txtFreeSMSContent")
        Me.txtFreeSMSContent.Name = "txtFreeSMSContent"
        Me.TT.SetToolTip(Me.txtFreeSMSContent, resources.GetString("txtFreeSMSContent.ToolTip"))
        resources.ApplyResources(Me.tabISMConfig, "tabISMConfig")
        Me.tabISMConfig.BackColor = System.Drawing.SystemColors.Control
        Me.tabISMConfig.Controls.Add(Me.GroupBox11)
        Me.tabISMConfig.Name = "tabISMConfig"
        Me.TT.SetToolTip(Me.tabISMConfig, resources.GetString("tabISMConfig.ToolTip"))
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Controls.Add(Me.GroupBox12)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox11, resources.GetString("GroupBox11.ToolTip"))
        resources.ApplyResources(Me.GroupBox12, "GroupBox12")
        Me.GroupBox12.Controls.Add(Me.GroupBox6)
        Me.GroupBox12.Controls.Add(Me.LblSelectedDeviceFirmwaredate)
        Me.GroupBox12.Controls.Add(Me.Label129)
        Me.GroupBox12.Controls.Add(Me.LblSelectedDeviceRSSI)
        Me.GroupBox12.Controls.Add(Me.Label128)
        Me.GroupBox12.Controls.Add(Me.LblSelectedDeviceHWRev)
        Me.GroupBox12.Controls.Add(Me.Label127)
        Me.GroupBox12.Controls.Add(Me.LblSelectedDeviceFirmwarehash)
        Me.GroupBox12.Controls.Add(Me.Label126)
        Me.GroupBox12.Controls.Add(Me.Label125)
        Me.GroupBox12.Controls.Add(Me.CbxSelectedISMHandset)
        Me.GroupBox12.Controls.Add(Me.TxtLogISM)
        Me.GroupBox12.Controls.Add(Me.Label91)
        Me.GroupBox12.Controls.Add(Me.TxtISMStickIP)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox12, resources.GetString("GroupBox12.ToolTip"))
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.Label131)
        Me.GroupBox6.Controls.Add(Me.TxtServiceStickDriverPort)
        Me.GroupBox6.Controls.Add(Me.TxtServiceStickDriverHostname)
        Me.GroupBox6.Controls.Add(Me.Label76)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox6, resources.GetString("GroupBox6.ToolTip"))
        resources.ApplyResources(Me.Label131, "Label131")
        Me.Label131.Name = "Label131"
        Me.TT.SetToolTip(Me.Label131, resources.GetString("Label131.ToolTip"))
        resources.ApplyResources(Me.TxtServiceStickDriverPort, "TxtServiceStickDriverPort")
        Me.TxtServiceStickDriverPort.Name = "TxtServiceStickDriverPort"
        Me.TT.SetToolTip(Me.TxtServiceStickDriverPort, resources.GetString("TxtServiceStickDriverPort.ToolTip"))
        resources.ApplyResources(Me.TxtServiceStickDriverHostname, "TxtServiceStickDriverHostname")
        Me.TxtServiceStickDriverHostname.Name = "TxtServiceStickDriverHostname"
        Me.TT.SetToolTip(Me.TxtServiceStickDriverHostname, resources.GetString("TxtServiceStickDriverHostname.ToolTip"))
        resources.ApplyResources(Me.Label76, "Label76")
        Me.Label76.Name = "Label76"
        Me.TT.SetToolTip(Me.Label76, resources.GetString("Label76.ToolTip"))
        resources.ApplyResources(Me.LblSelectedDeviceFirmwaredate, "LblSelectedDeviceFirmwaredate")
        Me.LblSelectedDeviceFirmwaredate.Name = "LblSelectedDeviceFirmwaredate"
        Me.TT.SetToolTip(Me.LblSelectedDeviceFirmwaredate, resources.GetString("LblSelectedDeviceFirmwaredate.ToolTip"))
        resources.ApplyResources(Me.Label129, "Label129")
        Me.Label129.Name = "Label129"
        Me.TT.SetToolTip(Me.Label129, resources.GetString("Label129.ToolTip"))
        resources.ApplyResources(Me.LblSelectedDeviceRSSI, "LblSelectedDeviceRSSI")
        Me.LblSelectedDeviceRSSI.Name = "LblSelectedDeviceRSSI"
        Me.TT.SetToolTip(Me.LblSelectedDeviceRSSI, resources.GetString("LblSelectedDeviceRSSI.ToolTip"))
        resources.ApplyResources(Me.Label128, "Label128")
        Me.Label128.Name = "Label128"
        Me.TT.SetToolTip(Me.Label128, resources.GetString("Label128.ToolTip"))
        resources.ApplyResources(Me.LblSelectedDeviceHWRev, "LblSelectedDeviceHWRev")
        Me.LblSelectedDeviceHWRev.Name = "LblSelectedDeviceHWRev"
        Me.TT.SetToolTip(Me.LblSelectedDeviceHWRev, resources.GetString("LblSelectedDeviceHWRev.ToolTip"))
        resources.ApplyResources(Me.Label127, "Label127")
        Me.Label127.Name = "Label127"
        Me.TT.SetToolTip(Me.Label127, resources.GetString("Label127.ToolTip"))
        resources.ApplyResources(Me.LblSelectedDeviceFirmwarehash, "LblSelectedDeviceFirmwarehash")
        Me.LblSelectedDeviceFirmwarehash.Name = "LblSelectedDeviceFirmwarehash"
        Me.TT.SetToolTip(Me.LblSelectedDeviceFirmwarehash, resources.GetString("LblSelectedDeviceFirmwarehash.ToolTip"))
        resources.ApplyResources(Me.Label126, "Label126")
        Me.Label126.Name = "Label126"
        Me.TT.SetToolTip(Me.Label126, resources.GetString("Label126.ToolTip"))
        resources.ApplyResources(Me.Label125, "Label125")
        Me.Label125.Name = "Label125"
        Me.TT.SetToolTip(Me.Label125, resources.GetString("Label125.ToolTip"))
        resources.ApplyResources(Me.CbxSelectedISMHandset, "CbxSelectedISMHandset")
        Me.CbxSelectedISMHandset.FormattingEnabled = True
        Me.CbxSelectedISMHandset.Name = "CbxSelectedISMHandset"
        Me.TT.SetToolTip(Me.CbxSelectedISMHandset, resources.GetString("CbxSelectedISMHandset.ToolTip"))
        resources.ApplyResources(Me.TxtLogISM, "TxtLogISM")
        Me.TxtLogISM.Name = "TxtLogISM"
        Me.TT.SetToolTip(Me.TxtLogISM, resources.GetString("TxtLogISM.ToolTip"))
        resources.ApplyResources(Me.Label91, "Label91")
        Me.Label91.Name = "Label91"
        Me.TT.SetToolTip(Me.Label91, resources.GetString("Label91.ToolTip"))
        resources.ApplyResources(Me.TxtISMStickIP, "TxtISMStickIP")
        Me.TxtISMStickIP.Name = "TxtISMStickIP"
        Me.TT.SetToolTip(Me.TxtISMStickIP, resources.GetString("TxtISMStickIP.ToolTip"))
        resources.ApplyResources(Me.BtnReadConfig, "BtnReadConfig")
        Me.BtnReadConfig.Name = "BtnReadConfig"
        Me.TT.SetToolTip(Me.BtnReadConfig, resources.GetString("BtnReadConfig.ToolTip"))
        Me.BtnReadConfig.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.BtnDeleteConfig, "BtnDeleteConfig")
        Me.BtnDeleteConfig.Name = "BtnDeleteConfig"
        Me.TT.SetToolTip(Me.BtnDeleteConfig, resources.GetString("BtnDeleteConfig.ToolTip"))
        Me.BtnDeleteConfig.UseVisualStyleBackColor = True
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel1, Me.stripModemBusy, Me.ToolStripStatusLabel2, Me.ISMToolStripProgressbar, Me.ISMToolStripLabel, Me.ISMToolStripStateLabel, Me.ToolStripClock})
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.TT.SetToolTip(Me.StatusStrip1, resources.GetString("StatusStrip1.ToolTip"))
        '
        'ToolStripProgressBar1
        '
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        Me.ToolStripProgressBar1.Maximum = 32
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Step = 1
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        '
        'stripModemBusy
        '
        resources.ApplyResources(Me.stripModemBusy, "stripModemBusy")
        Me.stripModemBusy.Name = "stripModemBusy"
        '
        'ToolStripStatusLabel2
        '
        resources.ApplyResources(Me.ToolStripStatusLabel2, "ToolStripStatusLabel2")
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        '
        'ISMToolStripProgressbar
        '
        resources.ApplyResources(Me.ISMToolStripProgressbar, "ISMToolStripProgressbar")
        Me.ISMToolStripProgressbar.Name = "ISMToolStripProgressbar"
        Me.ISMToolStripProgressbar.Step = 1
        '
        'ISMToolStripLabel
        '
        resources.ApplyResources(Me.ISMToolStripLabel, "ISMToolStripLabel")
        Me.ISMToolStripLabel.Name = "ISMToolStripLabel"
        '
        'ISMToolStripStateLabel
        '
        resources.ApplyResources(Me.ISMToolStripStateLabel, "ISMToolStripStateLabel")
        Me.ISMToolStripStateLabel.Name = "ISMToolStripStateLabel"
        Me.ISMToolStripStateLabel.Spring = True
        '
        'ToolStripClock
        '
        resources.ApplyResources(Me.ToolStripClock, "ToolStripClock")
        Me.ToolStripClock.Name = "ToolStripClock"
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadConfigToolStripMenuItem, Me.SaveConfigToolStripMenuItem, Me.TemplateToolStripMenuItem, Me.SavePDFToolStripMenuItem, Me.ServiceStickToolStripMenuItem, Me.ISMWebBrowserMenuItem, Me.UpdateToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.TT.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'LoadConfigToolStripMenuItem
        '
        resources.ApplyResources(Me.LoadConfigToolStripMenuItem, "LoadConfigToolStripMenuItem")
        Me.LoadConfigToolStripMenuItem.Image = My.Resources.Resources.Custom_Icon_Design_Pretty_Office_9_Open_file
        Me.LoadConfigToolStripMenuItem.Name = "LoadConfigToolStripMenuItem"
        '
        'SaveConfigToolStripMenuItem
        '
        resources.ApplyResources(Me.SaveConfigToolStripMenuItem, "SaveConfigToolStripMenuItem")
        Me.SaveConfigToolStripMenuItem.Image = My.Resources.Resources.Oxygen_Icons_org_Oxygen_Actions_document_save
        Me.SaveConfigToolStripMenuItem.Name = "SaveConfigToolStripMenuItem"
        '
        'TemplateToolStripMenuItem
        '
        resources.ApplyResources(Me.TemplateToolStripMenuItem, "TemplateToolStripMenuItem")
        Me.TemplateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SearchTemplateToolStripMenuItem, Me.LoadTemplateOnStartupToolStripMenuItem, Me.ResetAllValuesToTemplateToolStripMenuItem, Me.ResetAllToDefaultToolStripMenuItem})
        Me.TemplateToolStripMenuItem.Image = My.Resources.Resources.Apps_Icon_Template_File_B_icon
        Me.TemplateToolStripMenuItem.Name = "TemplateToolStripMenuItem"
        '
        'SearchTemplateToolStripMenuItem
        '
        resources.ApplyResources(Me.SearchTemplateToolStripMenuItem, "SearchTemplateToolStripMenuItem")
        Me.SearchTemplateToolStripMenuItem.Name = "SearchTemplateToolStripMenuItem"
        '
        'LoadTemplateOnStartupToolStripMenuItem
        '
        resources.ApplyResources(Me.LoadTemplateOnStartupToolStripMenuItem, "LoadTemplateOnStartupToolStripMenuItem")
        Me.LoadTemplateOnStartupToolStripMenuItem.CheckOnClick = True
        Me.LoadTemplateOnStartupToolStripMenuItem.Name = "LoadTemplateOnStartupToolStripMenuItem"
        '
        'ResetAllValuesToTemplateToolStripMenuItem
        '
        resources.ApplyResources(Me.ResetAllValuesToTemplateToolStripMenuItem, "ResetAllValuesToTemplateToolStripMenuItem")
        Me.ResetAllValuesToTemplateToolStripMenuItem.Name = "ResetAllValuesToTemplateToolStripMenuItem"
        '
        'ResetAllToDefaultToolStripMenuItem
        '
        resources.ApplyResources(Me.ResetAllToDefaultToolStripMenuItem, "ResetAllToDefaultToolStripMenuItem")
        Me.ResetAllToDefaultToolStripMenuItem.Name = "ResetAllToDefaultToolStripMenuItem"
        '
        'SavePDFToolStripMenuItem
        '
        resources.ApplyResources(Me.SavePDFToolStripMenuItem, "SavePDFToolStripMenuItem")
        Me.SavePDFToolStripMenuItem.Image = My.Resources.Resources.pdf
        Me.SavePDFToolStripMenuItem.Name = "SavePDFToolStripMenuItem"
        '
        'ServiceStickToolStripMenuItem
        '
        resources.ApplyResources(Me.ServiceStickToolStripMenuItem, "ServiceStickToolStripMenuItem")
        Me.ServiceStickToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartDriverToolStripMenuItem, Me.StopDriverToolStripMenuItem, Me.SearchDriverEXEToolStripMenuItem, Me.ToolStripSeparator1, Me.ReadConfigToolStripMenuItem, Me.WriteConfigToolStripMenuItem, Me.DeleteConfigToolStripMenuItem})
        Me.ServiceStickToolStripMenuItem.Image = My.Resources.Resources.Double_J_Design_Ravenna_3d_USB_Stick
        Me.ServiceStickToolStripMenuItem.Name = "ServiceStickToolStripMenuItem"
        '
        'StartDriverToolStripMenuItem
        '
        resources.ApplyResources(Me.StartDriverToolStripMenuItem, "StartDriverToolStripMenuItem")
        Me.StartDriverToolStripMenuItem.Name = "StartDriverToolStripMenuItem"
        '
        'StopDriverToolStripMenuItem
        '
        resources.ApplyResources(Me.StopDriverToolStripMenuItem, "StopDriverToolStripMenuItem")
        Me.StopDriverToolStripMenuItem.Name = "StopDriverToolStripMenuItem"
        '
        'SearchDriverEXEToolStripMenuItem
        '
        resources.ApplyResources(Me.SearchDriverEXEToolStripMenuItem, "SearchDriverEXEToolStripMenuItem")
        Me.SearchDriverEXEToolStripMenuItem.Name = "SearchDriverEXEToolStripMenuItem"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ReadConfigToolStripMenuItem
        '
        resources.ApplyResources(Me.ReadConfigToolStripMenuItem, "ReadConfigToolStripMenuItem")
        Me.ReadConfigToolStripMenuItem.Name = "ReadConfigToolStripMenuItem"
        '
        'WriteConfigToolStripMenuItem
        '
        resources.ApplyResources(Me.WriteConfigToolStripMenuItem, "WriteConfigToolStripMenuItem")
        Me.WriteConfigToolStripMenuItem.Name = "WriteConfigToolStripMenuItem"
        '
        'DeleteConfigToolStripMenuItem
        '
        resources.ApplyResources(Me.DeleteConfigToolStripMenuItem, "DeleteConfigToolStripMenuItem")
        Me.DeleteConfigToolStripMenuItem.Name = "DeleteConfigToolStripMenuItem"
        '
        'ISMWebBrowserMenuItem
        '
        resources.ApplyResources(Me.ISMWebBrowserMenuItem, "ISMWebBrowserMenuItem")
        Me.ISMWebBrowserMenuItem.Image = My.Resources.Resources.globe
        Me.ISMWebBrowserMenuItem.Name = "ISMWebBrowserMenuItem"
        '
        'UpdateToolStripMenuItem
        '
        resources.ApplyResources(Me.UpdateToolStripMenuItem, "UpdateToolStripMenuItem")
        Me.UpdateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CheckForUpdatesToolStripMenuItem, Me.FelsenmeerWikiToolStripMenuItem})
        Me.UpdateToolStripMenuItem.Image = My.Resources.Resources.Oxygen_Icons_org_Oxygen_Apps_system_software_update
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        '
        'CheckForUpdatesToolStripMenuItem
        '
        resources.ApplyResources(Me.CheckForUpdatesToolStripMenuItem, "CheckForUpdatesToolStripMenuItem")
        Me.CheckForUpdatesToolStripMenuItem.Image = My.Resources.Resources.Oxygen_Icons_org_Oxygen_Apps_system_software_update
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        '
        'FelsenmeerWikiToolStripMenuItem
        '
        resources.ApplyResources(Me.FelsenmeerWikiToolStripMenuItem, "FelsenmeerWikiToolStripMenuItem")
        Me.FelsenmeerWikiToolStripMenuItem.Image = My.Resources.Resources.globe
        Me.FelsenmeerWikiToolStripMenuItem.Name = "FelsenmeerWikiToolStripMenuItem"
        '
        'ClockTimer
        '
        Me.ClockTimer.Interval = 1000
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        Me.SaveFileDialog1.RestoreDirectory = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'BtnAbortConfig
        '
        resources.ApplyResources(Me.BtnAbortConfig, "BtnAbortConfig")
        Me.BtnAbortConfig.Name = "BtnAbortConfig"
        Me.TT.SetToolTip(Me.BtnAbortConfig, resources.GetString("BtnAbortConfig.ToolTip"))
        Me.BtnAbortConfig.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXA2)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXB)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXD)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXT)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXC2)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXC1)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXA1)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXG)
        Me.GroupBox3.Controls.Add(Me.ChkProgressGIT)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXVC)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXF)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXS)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXP13)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXP7)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKXP1)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX9)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX8)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX7)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX6)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX5)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX4)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX3)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX2)
        Me.GroupBox3.Controls.Add(Me.ChkProgressKX1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'ChkProgressKXA2
        '
        resources.ApplyResources(Me.ChkProgressKXA2, "ChkProgressKXA2")
        Me.ChkProgressKXA2.AutoCheck = False
        Me.ChkProgressKXA2.Name = "ChkProgressKXA2"
        Me.TT.SetToolTip(Me.ChkProgressKXA2, resources.GetString("ChkProgressKXA2.ToolTip"))
        Me.ChkProgressKXA2.UseVisualStyleBackColor = True
        '
        'ChkProgressKXB
        '
        resources.ApplyResources(Me.ChkProgressKXB, "ChkProgressKXB")
        Me.ChkProgressKXB.AutoCheck = False
        Me.ChkProgressKXB.Name = "ChkProgressKXB"
        Me.TT.SetToolTip(Me.ChkProgressKXB, resources.GetString("ChkProgressKXB.ToolTip"))
        Me.ChkProgressKXB.UseVisualStyleBackColor = True
        '
        'ChkProgressKXD
        '
        resources.ApplyResources(Me.ChkProgressKXD, "ChkProgressKXD")
        Me.ChkProgressKXD.AutoCheck = False
        Me.ChkProgressKXD.Name = "ChkProgressKXD"
        Me.TT.SetToolTip(Me.ChkProgressKXD, resources.GetString("ChkProgressKXD.ToolTip"))
        Me.ChkProgressKXD.UseVisualStyleBackColor = True
        '
        'ChkProgressKXT
        '
        resources.ApplyResources(Me.ChkProgressKXT, "ChkProgressKXT")
        Me.ChkProgressKXT.AutoCheck = False
        Me.ChkProgressKXT.Name = "ChkProgressKXT"
        Me.TT.SetToolTip(Me.ChkProgressKXT, resources.GetString("ChkProgressKXT.ToolTip"))
        Me.ChkProgressKXT.UseVisualStyleBackColor = True
        '
        'ChkProgressKXC2
        '
        resources.ApplyResources(Me.ChkProgressKXC2, "ChkProgressKXC2")
        Me.ChkProgressKXC2.AutoCheck = False
        Me.ChkProgressKXC2.Name = "ChkProgressKXC2"
        Me.TT.SetToolTip(Me.ChkProgressKXC2, resources.GetString("ChkProgressKXC2.ToolTip"))
        Me.ChkProgressKXC2.UseVisualStyleBackColor = True
        '
        'ChkProgressKXC1
        '
        resources.ApplyResources(Me.ChkProgressKXC1, "ChkProgressKXC1")
        Me.ChkProgressKXC1.AutoCheck = False
        Me.ChkProgressKXC1.Name = "ChkProgressKXC1"
        Me.TT.SetToolTip(Me.ChkProgressKXC1, resources.GetString("ChkProgressKXC1.ToolTip"))
        Me.ChkProgressKXC1.UseVisualStyleBackColor = True
        '
        'ChkProgressKXA1
        '
        resources.ApplyResources(Me.ChkProgressKXA1, "ChkProgressKXA1")
        Me.ChkProgressKXA1.AutoCheck = False
        Me.ChkProgressKXA1.Name = "ChkProgressKXA1"
        Me.TT.SetToolTip(Me.ChkProgressKXA1, resources.GetString("ChkProgressKXA1.ToolTip"))
        Me.ChkProgressKXA1.UseVisualStyleBackColor = True
        '
        'ChkProgressKXG
        '
        resources.ApplyResources(Me.ChkProgressKXG, "ChkProgressKXG")
        Me.ChkProgressKXG.AutoCheck = False
        Me.ChkProgressKXG.Name = "ChkProgressKXG"
        Me.TT.SetToolTip(Me.ChkProgressKXG, resources.GetString("ChkProgressKXG.ToolTip"))
        Me.ChkProgressKXG.UseVisualStyleBackColor = True
        '
        'ChkProgressGIT
        '
        resources.ApplyResources(Me.ChkProgressGIT, "ChkProgressGIT")
        Me.ChkProgressGIT.AutoCheck = False
        Me.ChkProgressGIT.Name = "ChkProgressGIT"
        Me.TT.SetToolTip(Me.ChkProgressGIT, resources.GetString("ChkProgressGIT.ToolTip"))
        Me.ChkProgressGIT.UseVisualStyleBackColor = True
        '
        'ChkProgressKXVC
        '
        resources.ApplyResources(Me.ChkProgressKXVC, "ChkProgressKXVC")
        Me.ChkProgressKXVC.AutoCheck = False
        Me.ChkProgressKXVC.Name = "ChkProgressKXVC"
        Me.TT.SetToolTip(Me.ChkProgressKXVC, resources.GetString("ChkProgressKXVC.ToolTip"))
        Me.ChkProgressKXVC.UseVisualStyleBackColor = True
        '
        'ChkProgressKXF
        '
        resources.ApplyResources(Me.ChkProgressKXF, "ChkProgressKXF")
        Me.ChkProgressKXF.AutoCheck = False
        Me.ChkProgressKXF.Name = "ChkProgressKXF"
        Me.TT.SetToolTip(Me.ChkProgressKXF, resources.GetString("ChkProgressKXF.ToolTip"))
        Me.ChkProgressKXF.UseVisualStyleBackColor = True
        '
        'ChkProgressKXS
        '
        resources.ApplyResources(Me.ChkProgressKXS, "ChkProgressKXS")
        Me.ChkProgressKXS.AutoCheck = False
        Me.ChkProgressKXS.Name = "ChkProgressKXS"
        Me.TT.SetToolTip(Me.ChkProgressKXS, resources.GetString("ChkProgressKXS.ToolTip"))
        Me.ChkProgressKXS.UseVisualStyleBackColor = True
        '
        'ChkProgressKXP13
        '
        resources.ApplyResources(Me.ChkProgressKXP13, "ChkProgressKXP13")
        Me.ChkProgressKXP13.AutoCheck = False
        Me.ChkProgressKXP13.Name = "ChkProgressKXP13"
        Me.TT.SetToolTip(Me.ChkProgressKXP13, resources.GetString("ChkProgressKXP13.ToolTip"))
        Me.ChkProgressKXP13.UseVisualStyleBackColor = True
        '
        'ChkProgressKXP7
        '
        resources.ApplyResources(Me.ChkProgressKXP7, "ChkProgressKXP7")
        Me.ChkProgressKXP7.AutoCheck = False
        Me.ChkProgressKXP7.Name = "ChkProgressKXP7"
        Me.TT.SetToolTip(Me.ChkProgressKXP7, resources.GetString("ChkProgressKXP7.ToolTip"))
        Me.ChkProgressKXP7.UseVisualStyleBackColor = True
        '
        'ChkProgressKXP1
        '
        resources.ApplyResources(Me.ChkProgressKXP1, "ChkProgressKXP1")
        Me.ChkProgressKXP1.AutoCheck = False
        Me.ChkProgressKXP1.Name = "ChkProgressKXP1"
        Me.TT.SetToolTip(Me.ChkProgressKXP1, resources.GetString("ChkProgressKXP1.ToolTip"))
        Me.ChkProgressKXP1.UseVisualStyleBackColor = True
        '
        'ChkProgressKX9
        '
        resources.ApplyResources(Me.ChkProgressKX9, "ChkProgressKX9")
        Me.ChkProgressKX9.AutoCheck = False
        Me.ChkProgressKX9.Name = "ChkProgressKX9"
        Me.TT.SetToolTip(Me.ChkProgressKX9, resources.GetString("ChkProgressKX9.ToolTip"))
        Me.ChkProgressKX9.UseVisualStyleBackColor = True
        '
        'ChkProgressKX8
        '
        resources.ApplyResources(Me.ChkProgressKX8, "ChkProgressKX8")
        Me.ChkProgressKX8.AutoCheck = False
        Me.ChkProgressKX8.Name = "ChkProgressKX8"
        Me.TT.SetToolTip(Me.ChkProgressKX8, resources.GetString("ChkProgressKX8.ToolTip"))
        Me.ChkProgressKX8.UseVisualStyleBackColor = True
        '
        'ChkProgressKX7
        '
        resources.ApplyResources(Me.ChkProgressKX7, "ChkProgressKX7")
        Me.ChkProgressKX7.AutoCheck = False
        Me.ChkProgressKX7.Name = "ChkProgressKX7"
        Me.TT.SetToolTip(Me.ChkProgressKX7, resources.GetString("ChkProgressKX7.ToolTip"))
        Me.ChkProgressKX7.UseVisualStyleBackColor = True
        '
        'ChkProgressKX6
        '
        resources.ApplyResources(Me.ChkProgressKX6, "ChkProgressKX6")
        Me.ChkProgressKX6.AutoCheck = False
        Me.ChkProgressKX6.Name = "ChkProgressKX6"
        Me.TT.SetToolTip(Me.ChkProgressKX6, resources.GetString("ChkProgressKX6.ToolTip"))
        Me.ChkProgressKX6.UseVisualStyleBackColor = True
        '
        'ChkProgressKX5
        '
        resources.ApplyResources(Me.ChkProgressKX5, "ChkProgressKX5")
        Me.ChkProgressKX5.AutoCheck = False
        Me.ChkProgressKX5.Name = "ChkProgressKX5"
        Me.TT.SetToolTip(Me.ChkProgressKX5, resources.GetString("ChkProgressKX5.ToolTip"))
        Me.ChkProgressKX5.UseVisualStyleBackColor = True
        '
        'ChkProgressKX4
        '
        resources.ApplyResources(Me.ChkProgressKX4, "ChkProgressKX4")
        Me.ChkProgressKX4.AutoCheck = False
        Me.ChkProgressKX4.Name = "ChkProgressKX4"
        Me.TT.SetToolTip(Me.ChkProgressKX4, resources.GetString("ChkProgressKX4.ToolTip"))
        Me.ChkProgressKX4.UseVisualStyleBackColor = True
        '
        'ChkProgressKX3
        '
        resources.ApplyResources(Me.ChkProgressKX3, "ChkProgressKX3")
        Me.ChkProgressKX3.AutoCheck = False
        Me.ChkProgressKX3.Name = "ChkProgressKX3"
        Me.TT.SetToolTip(Me.ChkProgressKX3, resources.GetString("ChkProgressKX3.ToolTip"))
        Me.ChkProgressKX3.UseVisualStyleBackColor = True
        '
        'ChkProgressKX2
        '
        resources.ApplyResources(Me.ChkProgressKX2, "ChkProgressKX2")
        Me.ChkProgressKX2.AutoCheck = False
        Me.ChkProgressKX2.Name = "ChkProgressKX2"
        Me.TT.SetToolTip(Me.ChkProgressKX2, resources.GetString("ChkProgressKX2.ToolTip"))
        Me.ChkProgressKX2.UseVisualStyleBackColor = True
        '
        'ChkProgressKX1
        '
        resources.ApplyResources(Me.ChkProgressKX1, "ChkProgressKX1")
        Me.ChkProgressKX1.AutoCheck = False
        Me.ChkProgressKX1.Name = "ChkProgressKX1"
        Me.TT.SetToolTip(Me.ChkProgressKX1, resources.GetString("ChkProgressKX1.ToolTip"))
        Me.ChkProgressKX1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.RadBtnUseISM)
        Me.GroupBox5.Controls.Add(Me.RadBtnUseSMS)
        Me.GroupBox5.Controls.Add(Me.BtnSendConfigAll)
        Me.GroupBox5.Controls.Add(Me.BtnDeleteConfig)
        Me.GroupBox5.Controls.Add(Me.BtnReadConfig)
        Me.GroupBox5.Controls.Add(Me.BtnSendConfig)
        Me.GroupBox5.Controls.Add(Me.BtnAbortConfig)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox5, resources.GetString("GroupBox5.ToolTip"))
        '
        'RadBtnUseISM
        '
        resources.ApplyResources(Me.RadBtnUseISM, "RadBtnUseISM")
        Me.RadBtnUseISM.Name = "RadBtnUseISM"
        Me.TT.SetToolTip(Me.RadBtnUseISM, resources.GetString("RadBtnUseISM.ToolTip"))
        Me.RadBtnUseISM.UseVisualStyleBackColor = True
        '
        'RadBtnUseSMS
        '
        resources.ApplyResources(Me.RadBtnUseSMS, "RadBtnUseSMS")
        Me.RadBtnUseSMS.Checked = True
        Me.RadBtnUseSMS.Name = "RadBtnUseSMS"
        Me.RadBtnUseSMS.TabStop = True
        Me.TT.SetToolTip(Me.RadBtnUseSMS, resources.GetString("RadBtnUseSMS.ToolTip"))
        Me.RadBtnUseSMS.UseVisualStyleBackColor = True
        '
        'BtnSendConfigAll
        '
        resources.ApplyResources(Me.BtnSendConfigAll, "BtnSendConfigAll")
        Me.BtnSendConfigAll.Name = "BtnSendConfigAll"
        Me.TT.SetToolTip(Me.BtnSendConfigAll, resources.GetString("BtnSendConfigAll.ToolTip"))
        Me.BtnSendConfigAll.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Controls.Add(Me.ChkDeviceIsEcoPlus)
        Me.GroupBox10.Controls.Add(Me.ChkDeviceIsEco)
        Me.GroupBox10.Controls.Add(Me.chkUsePlaintextBeacons)
        Me.GroupBox10.Controls.Add(Me.ChkUseAdvPhonebook)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        Me.TT.SetToolTip(Me.GroupBox10, resources.GetString("GroupBox10.ToolTip"))
        '
        'ChkDeviceIsEcoPlus
        '
        resources.ApplyResources(Me.ChkDeviceIsEcoPlus, "ChkDeviceIsEcoPlus")
        Me.ChkDeviceIsEcoPlus.Name = "ChkDeviceIsEcoPlus"
        Me.TT.SetToolTip(Me.ChkDeviceIsEcoPlus, resources.GetString("ChkDeviceIsEcoPlus.ToolTip"))
        Me.ChkDeviceIsEcoPlus.UseVisualStyleBackColor = True
        '
        'ChkDeviceIsEco
        '
        resources.ApplyResources(Me.ChkDeviceIsEco, "ChkDeviceIsEco")
        Me.ChkDeviceIsEco.Name = "ChkDeviceIsEco"
        Me.TT.SetToolTip(Me.ChkDeviceIsEco, resources.GetString("ChkDeviceIsEco.ToolTip"))
        Me.ChkDeviceIsEco.UseVisualStyleBackColor = True
        '
        'chkUsePlaintextBeacons
        '
        resources.ApplyResources(Me.chkUsePlaintextBeacons, "chkUsePlaintextBeacons")
        Me.chkUsePlaintextBeacons.Name = "chkUsePlaintextBeacons"
        Me.TT.SetToolTip(Me.chkUsePlaintextBeacons, resources.GetString("chkUsePlaintextBeacons.ToolTip"))
        Me.chkUsePlaintextBeacons.UseVisualStyleBackColor = True
        '
        'ChkUseAdvPhonebook
        '
        resources.ApplyResources(Me.ChkUseAdvPhonebook, "ChkUseAdvPhonebook")
        Me.ChkUseAdvPhonebook.Name = "ChkUseAdvPhonebook"
        Me.TT.SetToolTip(Me.ChkUseAdvPhonebook, resources.GetString("ChkUseAdvPhonebook.ToolTip"))
        Me.ChkUseAdvPhonebook.UseVisualStyleBackColor = True
        '
        'SaveFileDialogPDF
        '
        resources.ApplyResources(Me.SaveFileDialogPDF, "SaveFileDialogPDF")
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        resources.ApplyResources(Me.OpenFileDialog2, "OpenFileDialog2")
        Me.OpenFileDialog2.RestoreDirectory = True
        '
        'TT
        '
        Me.TT.AutoPopDelay = 30000
        Me.TT.InitialDelay = 500
        Me.TT.IsBalloon = True
        Me.TT.ReshowDelay = 100
        Me.TT.ShowAlways = True
        '
        'FolderBrowserDialog2
        '
        resources.ApplyResources(Me.FolderBrowserDialog2, "FolderBrowserDialog2")
        '
        'MainForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.TT.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TabControl1.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.NumUpDownAutomaticSwitchon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpDownAutomaticSelfSMSTimeSync, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPhoneBookVoice.ResumeLayout(False)
        Me.GroupBox24.ResumeLayout(False)
        Me.FlowLayoutPanel16.ResumeLayout(False)
        Me.FlowLayoutPanel16.PerformLayout()
        CType(Me.UpDownPrioVoice16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel15.ResumeLayout(False)
        Me.FlowLayoutPanel15.PerformLayout()
        CType(Me.UpDownPrioVoice15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel14.ResumeLayout(False)
        Me.FlowLayoutPanel14.PerformLayout()
        CType(Me.UpDownPrioVoice14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel13.ResumeLayout(False)
        Me.FlowLayoutPanel13.PerformLayout()
        CType(Me.UpDownPrioVoice13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel12.ResumeLayout(False)
        Me.FlowLayoutPanel12.PerformLayout()
        CType(Me.UpDownPrioVoice12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel11.ResumeLayout(False)
        Me.FlowLayoutPanel11.PerformLayout()
        CType(Me.UpDownPrioVoice11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel10.ResumeLayout(False)
        Me.FlowLayoutPanel10.PerformLayout()
        CType(Me.UpDownPrioVoice10, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
