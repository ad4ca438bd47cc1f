Imports System.Data.OleDb
Imports System.Net.NetworkInformation

Partial Public Class MainForm
    Inherits Form


    Private Sub ResetAllToDefaultToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetAllToDefaultToolStripMenuItem.Click

        ' Defaults are loaded only on OK. Cancel, Esc and closing the box all return Cancel, and
        ' then nothing changes.
        If MessageBox.Show(My.Resources.strOKtoLoadDefaultValues, My.Resources.strAreYouSure, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
            ResetAllToDefault()

        End If
    End Sub

    ''' <summary>
    ''' Control.Invoke runs the fill method on the thread that owns the form's handle and blocks the
    ''' caller until the fill returns. Control properties must only be changed on that thread.
    ''' Invoke throws if the form's handle has not been created yet or has already been destroyed.
    ''' Every invoker below follows the same pattern.
    ''' </summary>
    Public Sub FillFormFromIncommingKX1Invoker(ByVal KX1 As KX1)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX1Delegate(AddressOf FillFormFromIncommingKX1)
        Me.Invoke(d, New Object() {KX1})

    End Sub

    Public Sub FillFormFromIncommingKX2Invoker(ByVal KX2 As KX2)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX2Delegate(AddressOf FillFormFromIncommingKX2)
        Me.Invoke(d, New Object() {KX2})

    End Sub
    Public Sub FillFormFromIncommingKX3Invoker(ByVal KX3 As KX3)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX3Delegate(AddressOf FillFormFromIncommingKX3)
        Me.Invoke(d, New Object() {KX3})

    End Sub

    Public Sub FillFormFromIncommingKX4Invoker(ByVal KX4 As KX4)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX4Delegate(AddressOf FillFormFromIncommingKX4)
        Me.Invoke(d, New Object() {KX4})

    End Sub

    Public Sub FillFormFromIncommingKX5Invoker(ByVal KX5 As KX5)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX5Delegate(AddressOf FillFormFromIncommingKX5)
        Me.Invoke(d, New Object() {KX5})

    End Sub

    Public Sub FillFormFromIncommingKX6Invoker(ByVal KX6 As KX6)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX6Delegate(AddressOf FillFormFromIncommingKX6)
        Me.Invoke(d, New Object() {KX6})

    End Sub

    Public Sub FillFormFromIncommingKX7Invoker(ByVal KX7 As KX7)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX7Delegate(AddressOf FillFormFromIncommingKX7)
        Me.Invoke(d, New Object() {KX7})

    End Sub
    Public Sub FillFormFromIncommingKX8Invoker(ByVal KX8 As KX8)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX8Delegate(AddressOf FillFormFromIncommingKX8)
        Me.Invoke(d, New Object() {KX8})

    End Sub

    Public Sub FillFormFromIncommingKX9Invoker(ByVal KX9 As KX9)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKX9Delegate(AddressOf FillFormFromIncommingKX9)
        Me.Invoke(d, New Object() {KX9})

    End Sub

    Public Sub FillFormFromIncommingGITInvoker(ByVal GIT As GIT)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingGITDelegate(AddressOf FillFormFromIncommingGIT)
        Me.Invoke(d, New Object() {GIT})

    End Sub

    Public Sub FillFormFromIncommingKXP1Invoker(ByVal KXP1 As KXP1)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXP1Delegate(AddressOf FillFormFromIncommingKXP1)
        Me.Invoke(d, New Object() {KXP1})

    End Sub

    Public Sub FillFormFromIncommingKXP7Invoker(ByVal KXP7 As KXP7)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXP7Delegate(AddressOf FillFormFromIncommingKXP7)
        Me.Invoke(d, New Object() {KXP7})

    End Sub

    Public Sub FillFormFromIncommingKXP13Invoker(ByVal KXP13 As KXP13)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXP13Delegate(AddressOf FillFormFromIncommingKXP13)
        Me.Invoke(d, New Object() {KXP13})

    End Sub

    Public Sub FillFormFromIncommingKXFInvoker(ByVal KXF As KXF)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXFDelegate(AddressOf FillFormFromIncommingKXF)
        Me.Invoke(d, New Object() {KXF})

    End Sub

    Public Sub FillFormFromIncommingKXGInvoker(ByVal KXG As KXG)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXGDelegate(AddressOf FillFormFromIncommingKXG)
        Me.Invoke(d, New Object() {KXG})

    End Sub

    Public Sub FillFormFromIncommingKXSInvoker(ByVal KXS As KXS)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXSDelegate(AddressOf FillFormFromIncommingKXS)
        Me.Invoke(d, New Object() {KXS})

    End Sub

    Public Sub FillFormFromIncommingKXTInvoker(ByVal KXT As KXT)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXTDelegate(AddressOf FillFormFromIncommingKXT)
        Me.Invoke(d, New Object() {KXT})

    End Sub

    Public Sub FillFormFromIncommingKXA1Invoker(ByVal KXA1 As KXA1)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXA1Delegate(AddressOf FillFormFromIncommingKXA1)
        Me.Invoke(d, New Object() {KXA1})

    End Sub

    Public Sub FillFormFromIncommingKXA2Invoker(ByVal KXA2 As KXA2)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXA2Delegate(AddressOf FillFormFromIncommingKXA2)
        Me.Invoke(d, New Object() {KXA2})

    End Sub

    Public Sub FillFormFromIncommingKXBInvoker(ByVal KXB As KXB)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXBDelegate(AddressOf FillFormFromIncommingKXB)
        Me.Invoke(d, New Object() {KXB})

    End Sub


    Public Sub FillFormFromIncommingKXC1Invoker(ByVal KXC1 As KXC1)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXC1Delegate(AddressOf FillFormFromIncommingKXC1)
        Me.Invoke(d, New Object() {KXC1})

    End Sub
    Public Sub FillFormFromIncommingKXC2Invoker(ByVal KXC2 As KXC2)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXC2Delegate(AddressOf FillFormFromIncommingKXC2)
        Me.Invoke(d, New Object() {KXC2})

    End Sub

    Public Sub FillFormFromIncommingKXDInvoker(ByVal KXD As KXD)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXDDelegate(AddressOf FillFormFromIncommingKXD)
        Me.Invoke(d, New Object() {KXD})

    End Sub

    Public Sub FillFormFromIncommingKXVCInvoker(ByVal KXVC As KXVC)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingKXVCDelegate(AddressOf FillFormFromIncommingKXVC)
        Me.Invoke(d, New Object() {KXVC})

    End Sub


    ''' <summary>
    ''' All MK invokers take the same MK type. The only thing that picks the form section to fill is
    ''' which invoker is called.
    ''' </summary>
    Public Sub FillFormFromIncommingMK0Invoker(ByVal MK0 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK0Delegate(AddressOf FillFormFromIncommingMK0)
        Me.Invoke(d, New Object() {MK0})

    End Sub

    Public Sub FillFormFromIncommingMK1Invoker(ByVal MK1 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK1Delegate(AddressOf FillFormFromIncommingMK1)
        Me.Invoke(d, New Object() {MK1})

    End Sub
    Public Sub FillFormFromIncommingMK2Invoker(ByVal MK2 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK2Delegate(AddressOf FillFormFromIncommingMK2)
        Me.Invoke(d, New Object() {MK2})

    End Sub

    Public Sub FillFormFromIncommingMK3Invoker(ByVal MK3 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK3Delegate(AddressOf FillFormFromIncommingMK3)
        Me.Invoke(d, New Object() {MK3})

    End Sub

    Public Sub FillFormFromIncommingMK4Invoker(ByVal MK4 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK4Delegate(AddressOf FillFormFromIncommingMK4)
        Me.Invoke(d, New Object() {MK4})

    End Sub

    Public Sub FillFormFromIncommingMK5Invoker(ByVal MK5 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK5Delegate(AddressOf FillFormFromIncommingMK5)
        Me.Invoke(d, New Object() {MK5})

    End Sub

    Public Sub FillFormFromIncommingMK6Invoker(ByVal MK6 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK6Delegate(AddressOf FillFormFromIncommingMK6)
        Me.Invoke(d, New Object() {MK6})

    End Sub

    Public Sub FillFormFromIncommingMK7Invoker(ByVal MK7 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK7Delegate(AddressOf FillFormFromIncommingMK7)
        Me.Invoke(d, New Object() {MK7})

    End Sub
    Public Sub FillFormFromIncommingMK8Invoker(ByVal MK8 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK8Delegate(AddressOf FillFormFromIncommingMK8)
        Me.Invoke(d, New Object() {MK8})

    End Sub

    Public Sub FillFormFromIncommingMK9Invoker(ByVal MK9 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK9Delegate(AddressOf FillFormFromIncommingMK9)
        Me.Invoke(d, New Object() {MK9})

    End Sub

    Public Sub FillFormFromIncommingMK10Invoker(ByVal MK10 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK10Delegate(AddressOf FillFormFromIncommingMK10)
        Me.Invoke(d, New Object() {MK10})

    End Sub
    Public Sub FillFormFromIncommingMK11Invoker(ByVal MK11 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK11Delegate(AddressOf FillFormFromIncommingMK11)
        Me.Invoke(d, New Object() {MK11})

    End Sub

    Public Sub FillFormFromIncommingMK12Invoker(ByVal MK12 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK12Delegate(AddressOf FillFormFromIncommingMK12)
        Me.Invoke(d, New Object() {MK12})

    End Sub

    Public Sub FillFormFromIncommingMK13Invoker(ByVal MK13 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK13Delegate(AddressOf FillFormFromIncommingMK13)
        Me.Invoke(d, New Object() {MK13})

    End Sub

    Public Sub FillFormFromIncommingMK14Invoker(ByVal MK14 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK14Delegate(AddressOf FillFormFromIncommingMK14)
        Me.Invoke(d, New Object() {MK14})

    End Sub
    Public Sub FillFormFromIncommingMK15Invoker(ByVal MK15 As MK)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingMK15Delegate(AddressOf FillFormFromIncommingMK15)
        Me.Invoke(d, New Object() {MK15})

    End Sub

    Public Sub FillFormFromIncommingGP1Invoker(ByVal GP1 As GP1)

        ' Make a new Delegate object instance.
        ' It takes as input the name of the method
        ' you want to call and returns the Delegate object
        ' we pass into Invoke.
        Dim d As New FillFromInComingGP1Delegate(AddressOf FillFormFromIncommingGP1)
        Me.Invoke(d, New Object() {GP1})

    End Sub


    Public Sub FillFormFromIncommingKX1(ByVal KX1 As KX1)

        ' The time stamp is refreshed by every fill method, so it shows when the last reply of any
        ' kind arrived. The DateTime is converted to text using the current culture.
        txtTimeStamp.Text = DateTime.Now

        If chkUseSameNumber.Checked = True Then
            ' The own number is copied into the config destination only while "use same number" is
            ' checked. Every "%" is removed from the copy. The own-number field on the next line
            ' keeps the value exactly as received.
            TxtConfigDestinationNumber.Text = KX1.OwnNumber.Replace("%", "")
        End If

        txtOwnDeviceNumber.Text = KX1.OwnNumber
        txtDeviceName.Text = KX1.DeviceName
        txtDeviceSMSC.Text = KX1.SMSC.Replace("%", "")

        ' Only the exact text "1" checks a box here. "0", an empty field and any other text all
        ' clear it. The other flag checks in these fill methods follow the same rule.
        If KX1.SwitchOnSMS = "1" Then
            chkSwitchOnSMS.Checked = True
        Else
            chkSwitchOnSMS.Checked = False
        End If

        If KX1.SwitchOffSMS = "1" Then
            chkSwitchOffSMS.Checked = True
        Else
            chkSwitchOffSMS.Checked = False
        End If

        ' A string is assigned to a NumericUpDown, so it is converted to Decimal implicitly. An
        ' empty or non-numeric field throws InvalidCastException. A number outside the control's
        ' Minimum and Maximum throws ArgumentOutOfRangeException. The same rule applies to every
        ' Value assignment in these fill methods.
        NumUpDownSMS4Call.Value = KX1.SMSBeforeCall

        ' An empty password leaves both password fields unchanged, so a value entered earlier by
        ' the user is not wiped.
        If KX1.Password <> "" Then
            txtNewPassword.Text = KX1.Password
            TxtDeviceAccessPW.Text = KX1.Password
        End If


        ' The received text becomes a list index. It must be -1 or lie between 0 and the item
        ' count minus 1, or SelectedIndex throws. Every SelectedIndex assignment from a reply
        ' field depends on this.
        cbxVibratorMode.SelectedIndex = KX1.VibratorMode

        TxtDeviceSerialNumber.Text = KX1.Serialnumber

    End Sub

    Public Sub FillFormFromIncommingKX2(ByVal KX2 As KX2)

        txtTimeStamp.Text = DateTime.Now

        ' Every "%" is removed from these numbers before display, so the text boxes never contain
        ' that character.
        txtRedbuttonVoicecall.Text = KX2.VoiceCallRedKey.Replace("%", "")
        txtGreenbuttonVoicecall.Text = KX2.VoiceCallGreenKey.Replace("%", "")
        txtBlackbuttonVoicecall.Text = KX2.VoiceCallBlackKey.Replace("%", "")
        txtSMSDestination.Text = KX2.SMSDestination1.Replace("%", "")

        ' The value "1" selects plain-text SMS. Any other value clears the checkbox.
        If KX2.SMSType = "1" Then
            ChkPlaintextSMS.Checked = True
        Else
            ChkPlaintextSMS.Checked = False
        End If

        txtVoiceAlternativeNumber.Text = KX2.VoiceCallAlternativeNumber.Replace("%", "")
        UpDownAlternativeCallDelay.Value = KX2.MaxDelayAlternativeCall
        UpDownSOSEscalate.Value = KX2.MaxDelayForSOSEscalation

        ' An empty spam filter value selects the first entry, which avoids converting "" to an
        ' index.
        If KX2.VoiceCallSpamFilter = "" Then
            CbxVoiceCallSpamFilter.SelectedIndex = 0
        Else
            CbxVoiceCallSpamFilter.SelectedIndex = KX2.VoiceCallSpamFilter
        End If

    End Sub

    Public Sub FillFormFromIncommingKX3(ByVal KX3 As KX3)


        txtTimeStamp.Text = DateTime.Now

        UpDownPosDownAlarm.Value = KX3.TimeLimitPosDownAlarm
        UpDownNoMotionAlarm.Value = KX3.TimeLimitNoMotionAlarm
        UpDownTimeAlarm.Value = KX3.TimeLimitTimeAlarm
        UpDownPreAlarm.Value = KX3.DurationPreAlarm
        UpDownTimeLimitNoService.Value = KX3.TimeLimitNoService
        cbxLifeCheckMode.SelectedIndex = KX3.LifeCheckModus
        cbxManualLifecheck.SelectedIndex = KX3.LifeCheckManual
        UpDownLifecheckPrealarm.Value = KX3.LifeCheckPreAlarm
        UpDownLifeCheckInterval.Value = KX3.LifeCheckInterval
        CbxSwitchGSF.SelectedIndex = KX3.RemoteSwitch
        cbxBeaconMode.SelectedIndex = KX3.BeaconReceiver
        CbxCrashAlarm.SelectedIndex = KX3.FallDetection
        cbxAudioMuting.SelectedIndex = KX3.Muting
        UpDownResetAlarmBlackButtonPushTime.Value = KX3.DelayKeypressResetAlarm
        NumUpDownIntervalSensortest.Value = KX3.IntervalSensortest

        ' An empty trial count falls back to 3 and an empty delay falls back to 120. Without these
        ' defaults, assigning "" to the up-down controls would throw. The defaults are written
        ' into the KX3 argument itself.
        If KX3.SMSAckTrials = "" Then
            KX3.SMSAckTrials = "3"
        End If

        UpDownNumberOfRetries.Value = KX3.SMSAckTrials

        If KX3.SMSAckDelay = "" Then
            KX3.SMSAckDelay = "120"
        End If

        UpDownRetryDelay.Value = KX3.SMSAckDelay


    End Sub


    Public Sub FillFormFromIncommingKX4(ByVal KX4 As KX4)

        txtTimeStamp.Text = DateTime.Now


        If KX4.BeaconBatEmptySMS = "1" Then
            chkBeaconBatLowWarning.Checked = True
        Else
            chkBeaconBatLowWarning.Checked = False
        End If

        cbxResetAlarm.SelectedIndex = KX4.ResetPersonalAlarm


        ' An empty language value selects the first entry instead of converting "" to an index.
        If KX4.SMSLanguage = "" Then
            cbxPlainTextSMSLanguage.SelectedIndex = 0
        Else
            cbxPlainTextSMSLanguage.SelectedIndex = KX4.SMSLanguage
        End If

        UpDownFacilityID.Value = KX4.BeaconFacilityID

        cbxGPSMode.SelectedIndex = KX4.BeaconFilterGPS_GEO
        cbxBeaconFilter.SelectedIndex = KX4.BeaconFilterGSO
        cbxBehavCharger.SelectedIndex = KX4.KeepOnInCharger

        ' Only these eight lowercase codes are recognised, and the comparison is case-sensitive.
        ' Any other code leaves the combo box text as it was. The text is set from the localised
        ' resource strings, so the combo box items must match them.
        If KX4.LanguageVoiceAnnounces = "de" Then
            cbxSpeechLang.Text = My.Resources.strGerman
        ElseIf KX4.LanguageVoiceAnnounces = "en" Then
            cbxSpeechLang.Text = My.Resources.strEnglish
        ElseIf KX4.LanguageVoiceAnnounces = "fr" Then
            cbxSpeechLang.Text = My.Resources.strFrench
        ElseIf KX4.LanguageVoiceAnnounces = "nl" Then
            cbxSpeechLang.Text = My.Resources.strDutch
        ElseIf KX4.LanguageVoiceAnnounces = "es" Then
            cbxSpeechLang.Text = My.Resources.strSpanish
        ElseIf KX4.LanguageVoiceAnnounces = "it" Then
            cbxSpeechLang.Text = My.Resources.strItalian
        ElseIf KX4.LanguageVoiceAnnounces = "tr" Then
            cbxSpeechLang.Text = My.Resources.strTurkish
        ElseIf KX4.LanguageVoiceAnnounces = "pl" Then
            cbxSpeechLang.Text = My.Resources.strPolish
        End If


        ' The bar shows the inverse of the damping value, so more damping gives a lower bar.
        ' Damping 5 gives 15, and damping 0 gives 20. The result must lie within the bar's Minimum
        ' and Maximum, or setting Value throws ArgumentOutOfRangeException.
        VolumeBar.Value = 20 - KX4.Damping

        If KX4.VibratorOnNahortung = "1" Then
            chkVibAccousticalLocation.Checked = True
        Else
            chkVibAccousticalLocation.Checked = False
        End If

        CbxSensorTest.SelectedIndex = KX4.Sensortest
        UpDownAutoHookUp.Value = KX4.NumberOfRingTonesAutoHookUp

        txtSOSCall.Text = KX4.CallSOSNumber.Replace("%", "")

        ' The checkbox is checked only when CallSOS equals 2. Every other value, including 1,
        ' clears it.
        If KX4.CallSOS = 2 Then
            chkStateSMSonSOSCall.Checked = True
        Else
            chkStateSMSonSOSCall.Checked = False
        End If

        NumUpDownRedButtonPushDelay.Value = KX4.RedButtonPushAlarmDelay
        UpDownSOSPushDelay.Value = KX4.CallSOSButtonPushDelay
        UpDownWatchmenIntervalTime.Value = KX4.WatchmenInterval

        UpDownWatchmenDistance.Value = KX4.WatchmenGEODisctance

        UpDownBeaconBlockFilter.Value = KX4.BeaconFilterBlockTime

        NumUpDownRedButtonPushDelay.Value = KX4.RedButtonPushAlarmDelay


        ' Each muting checkbox is one bit of the received number: 256, 512, 1024 and 2048 are bits
        ' 8 to 11, and 2097152, 4194304, 8388608 and 16777216 are bits 21 to 24. For example,
        ' "2304" is 256 + 2048, so the red button and tilt boxes are checked and the other six are
        ' cleared. An empty mask leaves all eight checkboxes as they were. CLng throws
        ' InvalidCastException on text that is not a number.
        If KX4.MuteOnAlarmBitmask <> "" Then
            If (CLng(KX4.MuteOnAlarmBitmask) And 256) <> 0 Then
                ChkMuteRedButtonAlarm.Checked = True
            Else
                ChkMuteRedButtonAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 512) <> 0 Then
                ChkMuteTimeAlarm.Checked = True
            Else
                ChkMuteTimeAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 1024) <> 0 Then
                ChkMuteNonMotionAlarm.Checked = True
            Else
                ChkMuteNonMotionAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 2048) <> 0 Then
                ChkMuteTiltAlarm.Checked = True
            Else
                ChkMuteTiltAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 2097152) <> 0 Then
                ChkMuteSOSAlarm.Checked = True
            Else
                ChkMuteSOSAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 4194304) <> 0 Then
                ChkMuteGeofencingAlarm.Checked = True
            Else
                ChkMuteGeofencingAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 8388608) <> 0 Then
                ChkMuteCrashAlarm.Checked = True
            Else
                ChkMuteCrashAlarm.Checked = False
            End If

            If (CLng(KX4.MuteOnAlarmBitmask) And 16777216) <> 0 Then
                ChkMuteLossAlarm.Checked = True
            Else
                ChkMuteLossAlarm.Checked = False
            End If

        End If

        ' Each of these three fields is optional. When a field is empty, its control keeps its
        ' current value instead of throwing on conversion.
        If KX4.TimeSync <> "" Then
            UpDownAutomaticSelfSMSTimeSync.Value = KX4.TimeSync
        End If

        If KX4.HostageMuteMode <> "" Then
            CbxHostageMuteMode.SelectedIndex = KX4.HostageMuteMode
        End If

        If KX4.AutomaticSwitchOnTime <> "" Then
            NumUpDownAutomaticSwitchon.Value = KX4.AutomaticSwitchOnTime
        End If

    End Sub

    Public Sub FillFormFromIncommingKX5(ByVal KX5 As KX5)


        txtTimeStamp.Text = DateTime.Now

        txtGPRSAPN.Text = KX5.ManualAPN.Replace("%", "")

        ' "0" and an empty field both mean the APN has not been tested. Any state other than "",
        ' "0", "1", "2" or "3" leaves the status text unchanged.
        If KX5.ManualAPNConState = "0" Then
            TxtManualAPNConState.Text = My.Resources.strNotYetTested
        ElseIf KX5.ManualAPNConState = "" Then
            TxtManualAPNConState.Text = My.Resources.strNotYetTested
        ElseIf KX5.ManualAPNConState = "1" Then
            TxtManualAPNConState.Text = My.Resources.strIpAddressAssigned
        ElseIf KX5.ManualAPNConState = "2" Then
            TxtManualAPNConState.Text = My.Resources.strDNSOperational
        ElseIf KX5.ManualAPNConState = "3" Then
            TxtManualAPNConState.Text = My.Resources.strConSuccessful
        End If


        TxtManualAPNUsername.Text = KX5.ManualAPNUsername.Replace("%", "")
        TxtManualAPNPassword.Text = KX5.ManualAPNPassword.Replace("%", "")


        ' Only "1" restricts the device to the manual APN. An empty field clears the checkbox.
        If KX5.UseOnlyManualAPN = "1" Then
            ChkUseManualAPNOnly.Checked = True
        Else
            ChkUseManualAPNOnly.Checked = False
        End If


        TxtAutomaticAPN.Text = KX5.AutomaticAPN


        If KX5.AutomaticAPNConState = "0" Then
            TxtAutoAPNConState.Text = My.Resources.strNotYetTested
        ElseIf KX5.AutomaticAPNConState = "" Then
            TxtAutoAPNConState.Text = My.Resources.strNotYetTested
        ElseIf KX5.AutomaticAPNConState = "1" Then
            TxtAutoAPNConState.Text = My.Resources.strIpAddressAssigned
        ElseIf KX5.AutomaticAPNConState = "2" Then
            TxtAutoAPNConState.Text = My.Resources.strDNSOperational
        ElseIf KX5.AutomaticAPNConState = "3" Then
            TxtAutoAPNConState.Text = My.Resources.strConSuccessful
        End If

        ' An empty value or "0" is shown as not installed. Any other value is passed to
        ' UnixtimeToDate as a Unix time.
        If KX5.APNDBDate = "" Or KX5.APNDBDate = "0" Then
            TxtAPNDBDate.Text = My.Resources.strNotInstalled
        Else
            TxtAPNDBDate.Text = UnixtimeToDate(KX5.APNDBDate)
        End If
    End Sub

    Public Sub FillFormFromIncommingKX6(ByVal KX6 As KX6)

        txtTimeStamp.Text = DateTime.Now
        ' The server and port are shown exactly as received. Unlike most number fields, "%" is not
        ' removed and the port is not checked to be numeric.
        txtSUPLServer.Text = KX6.SUPLServer

        txtSUPLPort.Text = KX6.SUPLPort

    End Sub


End Class
