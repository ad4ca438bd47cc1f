Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TextBox
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports System.Management
Imports Modem.KXSMS
Imports Functions
Imports System.Net.Http



Partial Public Class MainForm
    Inherits Form

    Private Sub PhonebookSMSLanguageChanged(sender As Object, e As EventArgs) Handles CbxSMSLang1.SelectedIndexChanged, CbxSMSLang10.SelectedIndexChanged, CbxSMSLang11.SelectedIndexChanged, CbxSMSLang12.SelectedIndexChanged, CbxSMSLang13.SelectedIndexChanged, CbxSMSLang14.SelectedIndexChanged, CbxSMSLang15.SelectedIndexChanged, CbxSMSLang16.SelectedIndexChanged, CbxSMSLang2.SelectedIndexChanged, CbxSMSLang3.SelectedIndexChanged, CbxSMSLang4.SelectedIndexChanged, CbxSMSLang5.SelectedIndexChanged, CbxSMSLang6.SelectedIndexChanged, CbxSMSLang7.SelectedIndexChanged, CbxSMSLang8.SelectedIndexChanged, CbxSMSLang9.SelectedIndexChanged
        Dim ChangedCombobox As ComboBox = CType(sender, ComboBox)
        Dim ChangedValueAsString As String = CStr(ChangedCombobox.SelectedIndex)

        Select Case ChangedCombobox.Name
            Case "CbxSMSLang1"
                KXSOut.LangSMSPhone1 = ChangedValueAsString
            Case "CbxSMSLang2"
                KXSOut.LangSMSPhone2 = ChangedValueAsString
            Case "CbxSMSLang3"
                KXSOut.LangSMSPhone3 = ChangedValueAsString
            Case "CbxSMSLang4"
                KXSOut.LangSMSPhone4 = ChangedValueAsString
            Case "CbxSMSLang5"
                KXSOut.LangSMSPhone5 = ChangedValueAsString
            Case "CbxSMSLang6"
                KXSOut.LangSMSPhone6 = ChangedValueAsString
            Case "CbxSMSLang7"
                KXSOut.LangSMSPhone7 = ChangedValueAsString
            Case "CbxSMSLang8"
                KXSOut.LangSMSPhone8 = ChangedValueAsString
            Case "CbxSMSLang9"
                KXSOut.LangSMSPhone9 = ChangedValueAsString
            Case "CbxSMSLang10"
                KXSOut.LangSMSPhone10 = ChangedValueAsString
            Case "CbxSMSLang11"
                KXSOut.LangSMSPhone11 = ChangedValueAsString
            Case "CbxSMSLang12"
                KXSOut.LangSMSPhone12 = ChangedValueAsString
            Case "CbxSMSLang13"
                KXSOut.LangSMSPhone13 = ChangedValueAsString
            Case "CbxSMSLang14"
                KXSOut.LangSMSPhone14 = ChangedValueAsString
            Case "CbxSMSLang15"
                KXSOut.LangSMSPhone15 = ChangedValueAsString
            Case "CbxSMSLang16"
                KXSOut.LangSMSPhone16 = ChangedValueAsString
        End Select
        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub SetKXAckOrUnackInvoker(KXType As KXTypes, Checked As Boolean)
        Dim KXAck As KXAcknowledgement
        KXAck.KXType = KXType
        KXAck.Checked = Checked
        If ChkProgressKX1.InvokeRequired Then
            Dim d As New SetKXAckOrUnackDelegate(AddressOf SetKXAckOrUnack)
            Me.Invoke(d, New Object() {KXAck})
        Else
            SetKXAckOrUnack(KXAck)
        End If
    End Sub
    Private Sub SetKXAckOrUnack(KXAck As KXAcknowledgement)
        Select Case KXAck.KXType
            Case KXTypes.KX1
                KX1Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX1In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX1.Checked = KXAck.Checked
            Case KXTypes.KX2
                KX2Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX2In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX2.Checked = KXAck.Checked
            Case KXTypes.KX3
                KX3Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX3In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX3.Checked = KXAck.Checked
            Case KXTypes.KX4
                KX4Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX4In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX4.Checked = KXAck.Checked
            Case KXTypes.KX5
                KX5Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX5In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX5.Checked = KXAck.Checked
            Case KXTypes.KX6
                KX6Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX6In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX6.Checked = KXAck.Checked
            Case KXTypes.KX7
                KX7Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX7In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX7.Checked = KXAck.Checked
            Case KXTypes.KX8
                KX8Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX8In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX8.Checked = KXAck.Checked
            Case KXTypes.KX9
                KX9Out.IsAcknowledgedFromDevice = KXAck.Checked
                KX9In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKX9.Checked = KXAck.Checked

            Case KXTypes.GIT
                GITOut.IsAcknowledgedFromDevice = KXAck.Checked
                GITIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressGIT.Checked = KXAck.Checked

            Case KXTypes.KXS
                KXSOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXSIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXS.Checked = KXAck.Checked

            Case KXTypes.KXF
                KXFOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXFIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXF.Checked = KXAck.Checked

            Case KXTypes.KXD
                KXDOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXDIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXD.Checked = KXAck.Checked

            Case KXTypes.KXVC
                KXVCOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXVCIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXVC.Checked = KXAck.Checked

            Case KXTypes.KXP1
                KXP1Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXP1In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXP1.Checked = KXAck.Checked


            Case KXTypes.KXP7
                KXP7Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXP7In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXP7.Checked = KXAck.Checked


            Case KXTypes.KXP13
                KXP13Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXP13In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXP13.Checked = KXAck.Checked
            Case KXTypes.KXG
                KXGOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXGIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXG.Checked = KXAck.Checked

            Case KXTypes.KXA1
                KXA1Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXA1In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXA1.Checked = KXAck.Checked


            Case KXTypes.KXA2
                KXA2Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXA2In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXA2.Checked = KXAck.Checked

            Case KXTypes.KXB
                KXBOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXBIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXB.Checked = KXAck.Checked

            Case KXTypes.KXC1
                KXC1Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXC1In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXC1.Checked = KXAck.Checked

            Case KXTypes.KXC2
                KXC2Out.IsAcknowledgedFromDevice = KXAck.Checked
                KXC2In.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXC2.Checked = KXAck.Checked

            Case KXTypes.KXT
                KXTOut.IsAcknowledgedFromDevice = KXAck.Checked
                KXTIn.IsAcknowledgedFromDevice = KXAck.Checked
                ChkProgressKXT.Checked = KXAck.Checked

            Case KXTypes.MK0
                MK0Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK0In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK1
                MK1Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK1In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK2
                MK2Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK2In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK3
                MK3Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK3In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK4
                MK4Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK4In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK5
                MK5Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK5In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK6
                MK6Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK6In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK7
                MK7Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK7In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK8
                MK8Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK8In.IsAcknowledgedFromDevice = KXAck.Checked

            Case KXTypes.MK9
                MK9Out.IsAcknowledgedFromDevice = KXAck.Checked
                MK9In.IsAcknowledgedFromDevice = KXAck.Checked

        End Select
    End Sub


    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        AutoUpdate.DoCheckForUpdate(String.Format("{0}{1}", AutoUpdateWebAdress, AutoUpdateVersionCheckFile))
    End Sub

    Private Sub IxsavelWikiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IxsavelWikiToolStripMenuItem.Click
        Dim WikiLink As Process = New Process
        WikiLink.StartInfo.FileName = WikiPage
        WikiLink.Start()
    End Sub

    Private Sub OnAutoUpdateVersionStringReceivedFromWeb(Version As String) Handles AutoUpdate.VersionCheckFinished
        Dim MessageBoxText(15) As String
        MessageBoxText(0) = ""
        MessageBoxText(1) = ""
        MessageBoxText(2) = ""
        MessageBoxText(3) = ""
        MessageBoxText(4) = ""
        MessageBoxText(5) = ""
        MessageBoxText(6) = ""
        MessageBoxText(7) = ""
        MessageBoxText(8) = ""
        MessageBoxText(9) = ""
        MessageBoxText(10) = ""
        MessageBoxText(11) = ""
        MessageBoxText(12) = ""
        MessageBoxText(13) = ""
        MessageBoxText(14) = ""
        MessageBoxText(15) = ""
        Dim RemoteVersion As Integer = 0
        If Version.Contains(";") Then
            MessageBoxText = Split(Version, ";")
            Dim Text1 As String = MessageBoxText(1).Replace("Text1=", "")
            Dim Text2 As String = MessageBoxText(2).Replace("Text2=", "")
            Dim Text3 As String = MessageBoxText(3).Replace("Text3=", "")
            Dim Text4 As String = MessageBoxText(4).Replace("Text4=", "")
            Dim Text5 As String = MessageBoxText(5).Replace("Text5=", "")
            Try
                RemoteVersion = Convert.ToInt32(MessageBoxText(0).Replace("Version=", ""))
            Catch ex As Exception
                RemoteVersion = 0
            End Try
            If RemoteVersion > AutoUpdateVersion Then
                If MessageBox.Show(String.Format("{0}{1}{2}{3}{4}{5}{6}{7}{8}{9}{10}{11}", My.Resources.strUpdateAvailable, vbNewLine, Text1, vbNewLine, Text2, vbNewLine, Text3, vbNewLine, Text4, vbNewLine, Text5, vbNewLine), My.Resources.strDoYouWantToUpdate, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    AutoUpdate.DoUpdate(String.Format("{0}{1}", AutoUpdateWebAdress, AutoUpdateDownloadFile), String.Format("{0}{1}", AutoupdateTempPath, AutoUpdateDownloadFile))
                End If
            Else
                MessageBox.Show(My.Resources.strNoUpdateAvailable, My.Resources.strNoUpdateAvailable, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Private Sub OnAutoUpdateError(strError As String) Handles AutoUpdate.ErrorOnAutoUpdate
        MessageBox.Show(strError, "Error!", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub OnAutoUpdateDownloadSuccessful(Filename As String) Handles AutoUpdate.DownloadSuccessful
        Dim InstallationLink As Process = New Process
        InstallationLink.StartInfo.FileName = Filename
        InstallationLink.Start()
    End Sub

    Private Sub ISMConfig_ISMHandsetListReceived(ISMHandsetlistContainer As ISMHandsetListContainer) Handles ISMConfig.ISMHandsetListReceived
        LocalISMHandSetListContainer = ISMHandsetlistContainer
        CbxSelectedISMHandset.Items.Clear()
        For Each ISMHandset As ISMHandsets In ISMHandsetlistContainer.ISMHandsetList
            CbxSelectedISMHandset.Items.Add(ISMHandset.SerialID)
        Next
        CbxSearchForHandsetViaISM.Items.Clear()
        For Each ISMHandset As ISMHandsets In ISMHandsetlistContainer.ISMHandsetList
            CbxSearchForHandsetViaISM.Items.Add(ISMHandset.SerialID)
        Next
    End Sub

    Private Sub CbxSelectedISMHandset_DropDown(sender As Object, e As EventArgs) Handles CbxSelectedISMHandset.DropDown, CbxSearchForHandsetViaISM.DropDown
        ISMConfig.ReadHandsetList(Handsetupdateurl)
    End Sub

    Private Sub CbxSelectedISMHandset_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSelectedISMHandset.SelectedIndexChanged
        Try
            SelectedHandSetFromISMList = LocalISMHandSetListContainer.ISMHandsetList.Item(CbxSelectedISMHandset.SelectedIndex)
            TxtDeviceSerialNumber.Text = SelectedHandSetFromISMList.SerialID
            LblSelectedDeviceFirmwarehash.Text = SelectedHandSetFromISMList.Firmwarehash
            LblSelectedDeviceFirmwaredate.Text = UnixtimeToDate(SelectedHandSetFromISMList.Firmwaredate)
            LblSelectedDeviceHWRev.Text = SelectedHandSetFromISMList.HardwareRev
            LblSelectedDeviceRSSI.Text = SelectedHandSetFromISMList.RSSI
            TxtFirmwareHash.Text = SelectedHandSetFromISMList.Firmwarehash
            TxtFirmwareDate.Text = UnixtimeToDate(SelectedHandSetFromISMList.Firmwaredate)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CbxSearchForHandsetViaISM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSearchForHandsetViaISM.SelectedIndexChanged
        Try
            SelectedHandSetFromISMList = LocalISMHandSetListContainer.ISMHandsetList.Item(CbxSearchForHandsetViaISM.SelectedIndex)
            TxtDeviceSerialNumber.Text = SelectedHandSetFromISMList.SerialID
            LblSelectedDeviceFirmwarehash.Text = SelectedHandSetFromISMList.Firmwarehash
            LblSelectedDeviceFirmwaredate.Text = UnixtimeToDate(SelectedHandSetFromISMList.Firmwaredate)
            LblSelectedDeviceHWRev.Text = SelectedHandSetFromISMList.HardwareRev
            LblSelectedDeviceRSSI.Text = SelectedHandSetFromISMList.RSSI
            TxtFirmwareHash.Text = SelectedHandSetFromISMList.Firmwarehash
            TxtFirmwareDate.Text = UnixtimeToDate(SelectedHandSetFromISMList.Firmwaredate)
            If SelectedHandSetFromISMList.Firmwaredate < 1545212467 Then
                ChkDeviceIsEcoPlus.Checked = False
            Else
                ChkDeviceIsEcoPlus.Checked = True
            End If
            If SelectedHandSetFromISMList.Firmwaredate < 1556193397 Then
                SetAllKXCToMinimal()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SetAllKXCToMinimal()
        KXC1Out.AlarmReason1 = "11009794"
        KXC1Out.AlarmReason2 = "11009794"
        KXC1Out.AlarmReason3 = "11009794"
        KXC1Out.AlarmReason4 = "11009794"
        KXC1Out.AlarmReason5 = "11009794"
        KXC1Out.AlarmReason6 = "11009794"
        KXC1Out.AlarmReason7 = "11009794"
        KXC1Out.AlarmReason8 = "11009794"
        KXC1Out.AlarmReason9 = "11009794"
        KXC1Out.AlarmReason10 = "11009794"

        KXC2Out.AlarmReason11 = "11009794"
        KXC2Out.AlarmReason12 = "11009794"
        KXC2Out.AlarmReason13 = "11009794"
        KXC2Out.AlarmReason14 = "11009794"
        KXC2Out.AlarmReason15 = "11009794"
        KXC2Out.AlarmReason16 = "11009794"
        KXC2Out.AlarmReasonISM = "11009794"
        KXC2Out.AlarmReasonHTTP = "11009794"
        KXC2Out.AlarmReasonTCP = "11009794"
    End Sub

    Private Sub StartDriverToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartDriverToolStripMenuItem.Click
        ServiceStickComPort = DetectServiceStick()
        If ServiceStickComPort <> "" Then
            UpdateISMLog(String.Format("Service stick at {0} found. Using Hostname {1} Port {2}", ServiceStickComPort, ServiceStickHostName, ServiceStickTCPPort))
        End If
        If StartServiceStickExe() = False Then
            UpdateISMLog(String.Format("Service Stick driver did not start! ({0})", ServiceStickDriverPath & ServiceStickDriverExeName))
        Else
            UpdateISMLog(String.Format("Service Stick driver started successfully. ({0})", ServiceStickDriverPath & ServiceStickDriverExeName))
        End If
    End Sub

    Private Sub StopDriverToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopDriverToolStripMenuItem.Click
        KillServiceStickExe()
    End Sub

    Private Sub MainForm_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        KillServiceStickExe()
    End Sub

    Private Sub KillServiceStickExe()
        Dim strServiceStickDriverExeName As String = ServiceStickDriverExeName.Replace(".exe", "")
        UpdateISMLog("Service Stick driver stop")
        Try
            Process.GetProcessesByName(strServiceStickDriverExeName)(0).Kill()
        Catch ex As Exception

        End Try
    End Sub

    Private Function StartServiceStickExe() As Boolean
        Dim ServiceStickArgs As String

        If CheckIfServiceStickExeIsRunning() Then
            Return True
        Else


            Try
                Using ServiceStick As New Process
                    ServiceStick.StartInfo.FileName = ServiceStickDriverPath & ServiceStickDriverExeName
                    ServiceStick.StartInfo.WorkingDirectory = ServiceStickDriverPath
                    ServiceStick.StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                    If ServiceStickComPort.Contains("COM") Then
                        ServiceStickArgs = String.Format("-c {0} --host {1} --port {2}", ServiceStickComPort, ServiceStickHostName, ServiceStickTCPPort)
                        ServiceStick.StartInfo.Arguments = ServiceStickArgs
                    End If

                    If ServiceStick.Start() = False Then
                        Return False
                    End If

                End Using
            Catch ex As Exception
                Return False
            End Try
        End If
        Return True
    End Function

    Private Function CheckIfServiceStickExeIsRunning() As Boolean
        Dim strServiceStickDriverExeName As String = ServiceStickDriverExeName.Replace(".exe", "")
        Dim processes() As Process = Process.GetProcesses()
        For Each proc As Process In processes
            If proc.ProcessName = strServiceStickDriverExeName Then
                UpdateISMLog("Service Stick driver already running!")
                Return True
            End If
        Next
        Return False
    End Function

    Private Function DetectServiceStick() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * From Win32_PnPEntity")
        Dim start As String = "USB\VID_10C4&PID_FEA0"
        Try
        For Each mobject As ManagementBaseObject In searcher.Get()
            If mobject("DeviceID").ToString.Contains(start) Then
                If mobject("Caption").ToString.Contains("(COM") Then
                    Dim ComPort As String = mobject("Caption").ToString
                    Dim indexStart As Integer = ComPort.IndexOf("(") + 1
                    Dim indexEnd As Integer = ComPort.IndexOf(")")
                    Return ComPort.Substring(indexStart, indexEnd - indexStart)

                End If

            End If

        Next mobject
        Catch ex As NotImplementedException ' the WMI query cannot run here (Mono): no stick found
        End Try
        Return ("")
    End Function

    Private Sub SearchDriverEXEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchDriverEXEToolStripMenuItem.Click
        FolderBrowserDialog2.SelectedPath = ServiceStickDriverPath
        If FolderBrowserDialog2.ShowDialog() = DialogResult.OK Then
            ServiceStickDriverPath = String.Format("{0}{1}", FolderBrowserDialog2.SelectedPath, System.IO.Path.DirectorySeparatorChar)
            ServiceStickDriverExeName = "ServiceStick.exe"
            SaveSetting(myAppname, "Settings", "ServiceStickDriverPath", ServiceStickDriverPath)
            SaveSetting(myAppname, "Settings", "ServiceStickDriverExeName", ServiceStickDriverExeName)
            MessageBox.Show(My.Resources.strUseThisPath & vbNewLine & ServiceStickDriverPath & ServiceStickDriverExeName)
        End If
    End Sub

    Private Sub ChkBGRules_CheckedChanged(sender As Object, e As EventArgs) Handles ChkBGRules.CheckedChanged
        Dim BGViolationFound As Boolean = False
        Dim ViolationText As String = ""

        If ChkBGRules.Checked Then
            DoCheckBGRules(BGViolationFound, ViolationText)
        Else
            BGViolationFound = False
            BGRulesMakeAllWhite(BGViolationFound)
            TxtBGViolationHints.Text = ""
            BtnSendConfig.Enabled = True
        End If
    End Sub

    Private Sub DoCheckBGRules(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        BGCheck.CheckGeneralResetSettings(BGViolationFound, ViolationText)
        BGCheck.CheckAutomaticAlarms(BGViolationFound, ViolationText)
        BGCheck.CheckSwitchOnWithRedButton(BGViolationFound, ViolationText)
        BGCheck.CheckSelfCheckSettings(BGViolationFound, ViolationText)
        BGCheck.CheckAlarmResetSettings(BGViolationFound, ViolationText)
        BGCheck.CheckVoicePhoneBook(BGViolationFound, ViolationText)
        BGCheck.CheckVoicePhoneBookForCenterCall(BGViolationFound, ViolationText)
        BGCheck.CheckSMSPhoneBookPrios(BGViolationFound, ViolationText)
        BGCheck.CheckSMSPhoneBookForAckDestinations(BGViolationFound, ViolationText)
        BGCheck.CheckAlarmAckSettings(BGViolationFound, ViolationText)
        BGCheck.CheckLifecheckSettings(BGViolationFound, ViolationText)
        BGCheck.CheckSMSAlarmRouting(BGViolationFound, ViolationText)
        BGCheckForViolationAndLockSendButton(BGViolationFound, ViolationText)
    End Sub

    Private Sub BGCheckControlHandlerCheckGeneralAckSettings() Handles txtOwnDeviceNumber.TextChanged, TxtConfigDestinationNumber.TextChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If

    End Sub
    Private Sub BGCheckSwitchOnWithRedButton() Handles ChkSwitchOnWithRedButton.CheckedChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerCheckSMSAlarmRouting() Handles ChkRouteBat20Percent.CheckedChanged, ChkRouteRedButtonAlarm.CheckedChanged, ChkRouteTimeAlarm.CheckedChanged, ChkRouteNoMotionAlarm.CheckedChanged, ChkRouteTiltAlarm.CheckedChanged, ChkRouteWatchmenMode.CheckedChanged, ChkRouteSensorTestFailed.CheckedChanged, ChkRouteDeviceOff.CheckedChanged, ChkRouteDeviceOn.CheckedChanged, ChkRouteLifecheck.CheckedChanged, ChkRouteBeaconBatLow.CheckedChanged, ChkRouteShaloshBatEmpty.CheckedChanged, ChkRouteSOSDialed.CheckedChanged, ChkRouteGeofencing.CheckedChanged, ChkRouteCrashAlarm.CheckedChanged, ChkRouteDeviceLost.CheckedChanged, ChkRouteAlarmReset.CheckedChanged, ChkRoutePanicButton.CheckedChanged, ChkRouteGreenButton.CheckedChanged, ChkRouteBlackButton.CheckedChanged, ChkRouteDeviceOutOfCharger.CheckedChanged, ChkRouteDeviceInCharger.CheckedChanged, ChkRouteEscapeAlarm.CheckedChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerCheckAlarmAckSettings() Handles UpDownNumberOfRetries.ValueChanged, UpDownRetryDelay.ValueChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerAutomaticAlarms() Handles UpDownPreAlarm.ValueChanged, UpDownNoMotionAlarm.ValueChanged, UpDownTimeAlarm.ValueChanged, UpDownPosDownAlarm.ValueChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerLifecheckSettings() Handles UpDownLifeCheckInterval.ValueChanged, cbxLifeCheckMode.SelectedIndexChanged, chkSwitchOnSMS.CheckedChanged, chkSwitchOffSMS.CheckedChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerAlarmResetSettings() Handles cbxResetAlarm.SelectedIndexChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerSelfCheckSettings() Handles CbxSensorTest.SelectedIndexChanged, cbxGPSMode.SelectedIndexChanged, cbxBeaconMode.SelectedIndexChanged, chkBeaconBatLowWarning.CheckedChanged, NumUpDownIntervalSensortest.ValueChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerCheckVoicePhoneBook() Handles ChkAutoanswer1.CheckedChanged, ChkAutoanswer10.CheckedChanged, ChkAutoanswer11.CheckedChanged, ChkAutoanswer12.CheckedChanged, ChkAutoanswer13.CheckedChanged, ChkAutoanswer14.CheckedChanged, ChkAutoanswer15.CheckedChanged, ChkAutoanswer16.CheckedChanged, ChkAutoanswer2.CheckedChanged, ChkAutoanswer3.CheckedChanged, ChkAutoanswer4.CheckedChanged, ChkAutoanswer5.CheckedChanged, ChkAutoanswer6.CheckedChanged, ChkAutoanswer7.CheckedChanged, ChkAutoanswer8.CheckedChanged, ChkAutoanswer9.CheckedChanged, ChkCenter1.CheckedChanged, ChkCenter10.CheckedChanged, ChkCenter11.CheckedChanged, ChkCenter12.CheckedChanged, ChkCenter13.CheckedChanged, ChkCenter14.CheckedChanged, ChkCenter15.CheckedChanged, ChkCenter16.CheckedChanged, ChkCenter2.CheckedChanged, ChkCenter3.CheckedChanged, ChkCenter4.CheckedChanged, ChkCenter5.CheckedChanged, ChkCenter6.CheckedChanged, ChkCenter7.CheckedChanged, ChkCenter8.CheckedChanged, ChkCenter9.CheckedChanged, UpDownPrioVoice1.ValueChanged, UpDownPrioVoice10.ValueChanged, UpDownPrioVoice11.ValueChanged, UpDownPrioVoice12.ValueChanged, UpDownPrioVoice13.ValueChanged, UpDownPrioVoice14.ValueChanged, UpDownPrioVoice15.ValueChanged, UpDownPrioVoice16.ValueChanged, UpDownPrioVoice2.ValueChanged, UpDownPrioVoice3.ValueChanged, UpDownPrioVoice4.ValueChanged, UpDownPrioVoice5.ValueChanged, UpDownPrioVoice6.ValueChanged, UpDownPrioVoice7.ValueChanged, UpDownPrioVoice8.ValueChanged, UpDownPrioVoice9.ValueChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

    Private Sub BGCheckControlHandlerCheckSMSPhoneBook() Handles CbxSMSType1.SelectedIndexChanged, CbxSMSType10.SelectedIndexChanged, CbxSMSType11.SelectedIndexChanged, CbxSMSType12.SelectedIndexChanged, CbxSMSType13.SelectedIndexChanged, CbxSMSType14.SelectedIndexChanged, CbxSMSType15.SelectedIndexChanged, CbxSMSType16.SelectedIndexChanged, CbxSMSType2.SelectedIndexChanged, CbxSMSType3.SelectedIndexChanged, CbxSMSType4.SelectedIndexChanged, CbxSMSType5.SelectedIndexChanged, CbxSMSType6.SelectedIndexChanged, CbxSMSType7.SelectedIndexChanged, CbxSMSType8.SelectedIndexChanged, CbxSMSType9.SelectedIndexChanged, UpDownPrioSMS1.ValueChanged, UpDownPrioSMS10.ValueChanged, UpDownPrioSMS11.ValueChanged, UpDownPrioSMS12.ValueChanged, UpDownPrioSMS13.ValueChanged, UpDownPrioSMS14.ValueChanged, UpDownPrioSMS15.ValueChanged, UpDownPrioSMS16.ValueChanged, UpDownPrioSMS2.ValueChanged, UpDownPrioSMS3.ValueChanged, UpDownPrioSMS4.ValueChanged, UpDownPrioSMS5.ValueChanged, UpDownPrioSMS6.ValueChanged, UpDownPrioSMS7.ValueChanged, UpDownPrioSMS8.ValueChanged, UpDownPrioSMS9.ValueChanged
        If ChkBGRules.Checked Then
            Dim BGViolationFound As Boolean = False
            Dim ViolationText As String = ""
            DoCheckBGRules(BGViolationFound, ViolationText)
        End If
    End Sub

End Class
