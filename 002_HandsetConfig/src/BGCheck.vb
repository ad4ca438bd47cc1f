''' <summary>
''' Checks the handset settings on MainForm against a fixed set of rules, reading and recoloring its
''' controls through the form's default instance. Each public check paints failing fields and labels
''' red and returns passing ones to their normal colors. On a failure it sets the ByRef flag to True
''' and appends one resource message plus a newline to the ByRef text. No check ever sets the flag
''' back to False or clears the text, so the caller starts with False and an empty string and can
''' run several checks in a row to collect every message. The phonebook checks read the list
''' returned by MainForm.FillVoicePhonebookInAList and need at least 16 entries in it.
''' </summary>
Public Class BGCheck

    ''' <summary>
    ''' Compares the three automatic alarm values, each added to the shared pre-alarm value, with
    ''' fixed upper limits, after first rejecting the case where all three are zero.
    ''' </summary>
    Public Shared Sub CheckAutomaticAlarms(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)

        ' Same colors as the other checks: the window color clears a red field, the control-text
        ' color restores a label, and red marks a failure.
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText

        ' Only all three at zero counts as disabled, so 0, 0, 5 passes here. Because the method
        ' returns at once in this case, the sum checks are skipped and the pre-alarm field keeps
        ' the colors it had after the last run.
        If MainForm.UpDownPosDownAlarm.Value = 0 And MainForm.UpDownNoMotionAlarm.Value = 0 And MainForm.UpDownTimeAlarm.Value = 0 Then
            'Note 2022/06/22 : Disallow disabling automatic alarms also for 'BGforWatchmen'.
            MainForm.UpDownPosDownAlarm.BackColor = BGColorNOK
            MainForm.UpDownNoMotionAlarm.BackColor = BGColorNOK
            MainForm.UpDownTimeAlarm.BackColor = BGColorNOK

            MainForm.LblPosDown.ForeColor = BGColorNOK
            MainForm.LblNonMotion.ForeColor = BGColorNOK
            MainForm.LblTimeAlarm.ForeColor = BGColorNOK

            ' The flag is only ever set here, never cleared, so a failure found by an earlier
            ' check keeps it True.
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGAutomaticAlarmsNeeded & vbNewLine
            Exit Sub
        End If

        ' The limit is a strict greater-than: position-down 80 with pre-alarm 15 gives 95 and
        ' fails, while 75 with 15 gives exactly 90 and passes. A larger pre-alarm leaves less room
        ' for every delay.
        If MainForm.UpDownPosDownAlarm.Value + MainForm.UpDownPreAlarm.Value > 90 Then
            MainForm.UpDownPosDownAlarm.BackColor = BGColorNOK
            MainForm.LblPosDown.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGPosDownViolation & vbNewLine
        Else
            MainForm.UpDownPosDownAlarm.BackColor = BGColorOK
            MainForm.LblPosDown.ForeColor = BGColorFont
        End If
        ' Uses the same limit of 90 as position-down. For example, no-motion 60 with pre-alarm 31
        ' gives 91 and fails.
        If MainForm.UpDownNoMotionAlarm.Value + MainForm.UpDownPreAlarm.Value > 90 Then
            MainForm.UpDownNoMotionAlarm.BackColor = BGColorNOK
            MainForm.LblNonMotion.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGNoMotionViolation & vbNewLine
        Else
            MainForm.UpDownNoMotionAlarm.BackColor = BGColorOK
            MainForm.LblNonMotion.ForeColor = BGColorFont
        End If
        ' The limit is 30 * 60 = 1800. A time alarm of 1790 with pre-alarm 20 gives 1810 and
        ' fails, while 1780 with 20 gives 1800 and passes.
        If MainForm.UpDownTimeAlarm.Value + MainForm.UpDownPreAlarm.Value > 30 * 60 Then
            MainForm.UpDownTimeAlarm.BackColor = BGColorNOK
            MainForm.LblTimeAlarm.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGTimeAlarmViolation & vbNewLine
        Else
            MainForm.UpDownTimeAlarm.BackColor = BGColorOK
            MainForm.LblTimeAlarm.ForeColor = BGColorFont
        End If
        ' The pre-alarm field turns red only when one of the three sums above fails, regardless
        ' of any earlier check run by the caller.
        If MainForm.UpDownPosDownAlarm.Value + MainForm.UpDownPreAlarm.Value > 90 Or MainForm.UpDownNoMotionAlarm.Value + MainForm.UpDownPreAlarm.Value > 90 Or MainForm.UpDownTimeAlarm.Value + MainForm.UpDownPreAlarm.Value > 30 * 60 Then
            ' One failing sum is enough to paint the pre-alarm field, since lowering the pre-alarm
            ' would fix all three sums together.
            MainForm.UpDownPreAlarm.BackColor = BGColorNOK
            MainForm.LblPreAlarm.ForeColor = BGColorNOK
        Else
            MainForm.UpDownPreAlarm.BackColor = BGColorOK
            MainForm.LblPreAlarm.ForeColor = BGColorFont
        End If
    End Sub

    ''' <summary>
    ''' The red-button switch-on checkbox must be ticked, and this check recolors the checkbox only
    ''' because it has no separate label.
    ''' </summary>
    Public Shared Sub CheckSwitchOnWithRedButton(ByRef BGviolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText
        If Not MainForm.ChkSwitchOnWithRedButton.Checked Then
            MainForm.ChkSwitchOnWithRedButton.BackColor = BGColorNOK
            BGviolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGSwitchOnWithRedButton & vbNewLine
        Else
            ' A passing checkbox here goes back to the window color, unlike the SMS checkboxes in
            ' CheckLifecheckSettings, which go back to the control color.
            MainForm.ChkSwitchOnWithRedButton.BackColor = BGColorOK
        End If
    End Sub

    ''' <summary>
    ''' Checks the sensor test choice against the beacon and GPS modes, then the beacon battery
    ''' warning and the sensor test interval. The two sensor test controls can be written twice in
    ''' one call.
    ''' </summary>
    Public Shared Sub CheckSelfCheckSettings(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText

        ' Sensor test index 2 always fails. The mode block below may write the same two controls
        ' again, but it never resets the red set here for index 2, and the text added here stays.
        If MainForm.CbxSensorTest.SelectedIndex = 2 Then
            MainForm.CbxSensorTest.BackColor = BGColorNOK
            MainForm.LblSensorTest.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGNoSensorTestActiveAtAll & vbNewLine
        Else
            MainForm.CbxSensorTest.BackColor = BGColorOK
            MainForm.LblSensorTest.ForeColor = BGColorFont
        End If

        ' With beacon index 0 and GPS index 2 or 3, sensor test index 1 fails with the no-location
        ' message, index 0 is painted normal, and index 2 stays as the first check left it.
        If MainForm.cbxBeaconMode.SelectedIndex = 0 And (MainForm.cbxGPSMode.SelectedIndex = 2 Or MainForm.cbxGPSMode.SelectedIndex = 3) Then
            If MainForm.CbxSensorTest.SelectedIndex = 1 Then
                MainForm.CbxSensorTest.BackColor = BGColorNOK
                MainForm.LblSensorTest.ForeColor = BGColorNOK
                BGViolationFound = True
                ViolationText = ViolationText & My.Resources.Resources.strBGNoLocationActive & vbNewLine
            ElseIf MainForm.CbxSensorTest.SelectedIndex <> 2 Then
                MainForm.CbxSensorTest.BackColor = BGColorOK
                MainForm.LblSensorTest.ForeColor = BGColorFont
            End If
        ElseIf MainForm.cbxBeaconMode.SelectedIndex = 1 Or MainForm.cbxGPSMode.SelectedIndex = 0 Or MainForm.cbxGPSMode.SelectedIndex = 1 Then
            If Not MainForm.CbxSensorTest.SelectedIndex = 1 Then
                MainForm.CbxSensorTest.BackColor = BGColorNOK
                MainForm.LblSensorTest.ForeColor = BGColorNOK
                BGViolationFound = True
                ViolationText = ViolationText & My.Resources.Resources.strBGNoLocationSelfCheck & vbNewLine
            Else
                MainForm.CbxSensorTest.BackColor = BGColorOK
                MainForm.LblSensorTest.ForeColor = BGColorFont
            End If
        ElseIf MainForm.cbxBeaconMode.SelectedIndex = 2 Then
            If Not MainForm.CbxSensorTest.SelectedIndex = 1 Then
                MainForm.CbxSensorTest.BackColor = BGColorNOK
                MainForm.LblSensorTest.ForeColor = BGColorNOK
                ViolationText = ViolationText & My.Resources.Resources.strBGNoSensortestForWatchmenMode & vbNewLine
                BGViolationFound = True
            Else
                MainForm.CbxSensorTest.BackColor = BGColorOK
                MainForm.LblSensorTest.ForeColor = BGColorFont
            End If
        ElseIf MainForm.cbxBeaconMode.SelectedIndex = 3 Then
            If Not MainForm.CbxSensorTest.SelectedIndex = 1 Then
                MainForm.CbxSensorTest.BackColor = BGColorNOK
                MainForm.LblSensorTest.ForeColor = BGColorNOK
                BGViolationFound = True
                ViolationText = ViolationText & My.Resources.Resources.strBGNoSensortestForWatchmenMode & vbNewLine
            Else
                MainForm.CbxSensorTest.BackColor = BGColorOK
                MainForm.LblSensorTest.ForeColor = BGColorFont
            End If
        End If

        ' The beacon low-battery warning must be on. The checkbox has no label of its own, so only
        ' its background changes.
        If Not MainForm.chkBeaconBatLowWarning.Checked Then
            MainForm.chkBeaconBatLowWarning.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGBeaconBatCheck & vbNewLine
        Else
            MainForm.chkBeaconBatLowWarning.BackColor = BGColorOK
        End If

        ' Only intervals from 1 to 24 pass: 0 fails, and so does 25.
        If MainForm.NumUpDownIntervalSensortest.Value = 0 Or MainForm.NumUpDownIntervalSensortest.Value > 24 Then
            MainForm.NumUpDownIntervalSensortest.BackColor = BGColorNOK
            MainForm.LblSensortestInterval.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBG24hReTest & vbNewLine
        Else
            MainForm.NumUpDownIntervalSensortest.BackColor = BGColorOK
            MainForm.LblSensortestInterval.ForeColor = BGColorFont
        End If

    End Sub

    ''' <summary>
    ''' Only alarm-reset index 3 passes. Any other index fails, and so does -1 when nothing is
    ''' selected.
    ''' </summary>
    Public Shared Sub CheckAlarmResetSettings(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText

        If MainForm.cbxResetAlarm.SelectedIndex <> 3 Then
            MainForm.cbxResetAlarm.BackColor = BGColorNOK
            MainForm.LblAlarmReset.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGAlarmReset & vbNewLine
        Else
            MainForm.cbxResetAlarm.BackColor = BGColorOK
            MainForm.LblAlarmReset.ForeColor = BGColorFont
        End If
    End Sub

    ''' <summary>
    ''' If either number box is empty, both turn red, even when one of them is filled. Only the
    ''' exact empty string fails, so a box holding only spaces passes.
    ''' </summary>
    Public Shared Sub CheckGeneralResetSettings(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText

        If MainForm.txtOwnDeviceNumber.Text = "" Or MainForm.TxtConfigDestinationNumber.Text = "" Then
            MainForm.txtOwnDeviceNumber.BackColor = BGColorNOK
            MainForm.TxtConfigDestinationNumber.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGOwnNumberMustBeSet & vbNewLine
        Else
            MainForm.txtOwnDeviceNumber.BackColor = BGColorOK
            MainForm.TxtConfigDestinationNumber.BackColor = BGColorOK
        End If
    End Sub

    ''' <summary>
    ''' Sets an upper limit on the retry delay and a lower limit on the number of retries.
    ''' </summary>
    Public Shared Sub CheckAlarmAckSettings(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText

        ' A delay of 60 passes and 61 fails.
        If MainForm.UpDownRetryDelay.Value > 60 Then
            MainForm.UpDownRetryDelay.BackColor = BGColorNOK
            MainForm.LblAckDelay.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGRetryDelay & vbNewLine
        Else
            MainForm.UpDownRetryDelay.BackColor = BGColorOK
            MainForm.LblAckDelay.ForeColor = BGColorFont
        End If

        ' The retry count has to be at least 99, so 98 fails and 99 passes.
        If MainForm.UpDownNumberOfRetries.Value < 99 Then
            MainForm.UpDownNumberOfRetries.BackColor = BGColorNOK
            MainForm.LblAckRetries.ForeColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGNumberOfRetries & vbNewLine
        Else
            MainForm.UpDownNumberOfRetries.BackColor = BGColorOK
            MainForm.LblAckRetries.ForeColor = BGColorFont
        End If
    End Sub

    ''' <summary>
    ''' Requires life-check mode index 1, an interval no greater than 30, and both switch-on and
    ''' switch-off SMS ticked.
    ''' </summary>
    Public Shared Sub CheckLifecheckSettings(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red
        Dim BGColorFont As Color = SystemColors.ControlText

        ' Any mode index other than 1 fails, including -1.
        If MainForm.cbxLifeCheckMode.SelectedIndex <> 1 Then
            MainForm.Label28.ForeColor = BGColorNOK
            MainForm.cbxLifeCheckMode.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGLifeCheckMode & vbNewLine
        Else
            MainForm.Label28.ForeColor = BGColorFont
            MainForm.cbxLifeCheckMode.BackColor = BGColorOK
        End If

        ' An interval of 30 passes and 31 fails.
        If MainForm.UpDownLifeCheckInterval.Value > 30 Then
            MainForm.Label29.ForeColor = BGColorNOK
            MainForm.UpDownLifeCheckInterval.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGLifeCheckInterval & vbNewLine
        Else
            MainForm.Label29.ForeColor = BGColorFont
            MainForm.UpDownLifeCheckInterval.BackColor = BGColorOK
        End If

        If Not MainForm.chkSwitchOnSMS.Checked Then
            MainForm.chkSwitchOnSMS.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGSwitchOnSMS & vbNewLine
        Else
            ' Checkboxes go back to the control color instead of the window color, so a passing
            ' checkbox looks like the form around it.
            MainForm.chkSwitchOnSMS.BackColor = BGControlColor
        End If

        If Not MainForm.chkSwitchOffSMS.Checked Then
            MainForm.chkSwitchOffSMS.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGSwitchOffSMS & vbNewLine
        Else
            MainForm.chkSwitchOffSMS.BackColor = BGControlColor
        End If


    End Sub

    ''' <summary>
    ''' Fails when none of the first 16 phonebook entries holds a voice slot other than "%".
    ''' </summary>
    Public Shared Sub CheckVoicePhoneBook(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red


        Dim MyPhonebookContainer As New PhoneBookContainer
        ' The container built with New is replaced by the one MainForm returns, and only the
        ' returned list is read.
        MyPhonebookContainer = MainForm.FillVoicePhonebookInAList

        ' With fewer than 16 entries, the method shows a message box and returns without touching
        ' the flag or the text, so this check then adds no violation.
        If MyPhonebookContainer.PhoneBookList.Count < 16 Then
            MessageBox.Show("Phonebook List count invalid! Should not happen but it did. Please report.")
            Exit Sub
        End If

        'if box is empty
        If MyPhonebookContainer.PhoneBookList(0).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(1).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(2).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(3).RedPrioSlot = "%" And
            MyPhonebookContainer.PhoneBookList(4).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(5).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(6).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(7).RedPrioSlot = "%" And
            MyPhonebookContainer.PhoneBookList(8).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(9).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(10).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(11).RedPrioSlot = "%" And
            MyPhonebookContainer.PhoneBookList(12).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(13).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(14).RedPrioSlot = "%" And MyPhonebookContainer.PhoneBookList(15).RedPrioSlot = "%" Then
            ' Only entries 0 to 15 are tested, so entries past 15 cannot change the result. All 16
            ' priority fields turn red together, because the failure belongs to the list as a
            ' whole rather than to one row.
            MainForm.UpDownPrioVoice1.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice2.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice3.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice4.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice5.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice6.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice7.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice8.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice9.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice10.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice11.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice12.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice13.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice14.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice15.BackColor = BGColorNOK
            MainForm.UpDownPrioVoice16.BackColor = BGColorNOK

            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGnoVoiceCallActive & vbNewLine
        Else
            ' A single slot other than "%" is enough to clear all 16 fields.
            MainForm.UpDownPrioVoice1.BackColor = BGColorOK
            MainForm.UpDownPrioVoice2.BackColor = BGColorOK
            MainForm.UpDownPrioVoice3.BackColor = BGColorOK
            MainForm.UpDownPrioVoice4.BackColor = BGColorOK
            MainForm.UpDownPrioVoice5.BackColor = BGColorOK
            MainForm.UpDownPrioVoice6.BackColor = BGColorOK
            MainForm.UpDownPrioVoice7.BackColor = BGColorOK
            MainForm.UpDownPrioVoice8.BackColor = BGColorOK
            MainForm.UpDownPrioVoice9.BackColor = BGColorOK
            MainForm.UpDownPrioVoice10.BackColor = BGColorOK
            MainForm.UpDownPrioVoice11.BackColor = BGColorOK
            MainForm.UpDownPrioVoice12.BackColor = BGColorOK
            MainForm.UpDownPrioVoice13.BackColor = BGColorOK
            MainForm.UpDownPrioVoice14.BackColor = BGColorOK
            MainForm.UpDownPrioVoice15.BackColor = BGColorOK
            MainForm.UpDownPrioVoice16.BackColor = BGColorOK
        End If
    End Sub

    ''' <summary>
    ''' Fails when every one of the first 16 entries has message priority "0". The priorities come
    ''' from the same list the voice checks use.
    ''' </summary>
    Public Shared Sub CheckSMSPhoneBookPrios(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red

        Dim MyPhonebookContainer As New PhoneBookContainer
        MyPhonebookContainer = MainForm.FillVoicePhonebookInAList

        If MyPhonebookContainer.PhoneBookList.Count < 16 Then
            MessageBox.Show("Phonebook List count invalid! Should not happen but it did. Please report.")
            Exit Sub
        End If

        'IF SMS No Acks for any Configuration...
        If MyPhonebookContainer.PhoneBookList(0).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(1).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(2).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(3).MessagePrio = "0" And
            MyPhonebookContainer.PhoneBookList(4).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(5).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(6).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(7).MessagePrio = "0" And
            MyPhonebookContainer.PhoneBookList(8).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(9).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(10).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(11).MessagePrio = "0" And
            MyPhonebookContainer.PhoneBookList(12).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(13).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(14).MessagePrio = "0" And MyPhonebookContainer.PhoneBookList(15).MessagePrio = "0" Then

            'if box is empty
            MainForm.UpDownPrioSMS1.BackColor = BGColorNOK
            ' As in the voice check, all 16 SMS priority fields turn red together, and one nonzero
            ' priority returns them all to normal.
            MainForm.UpDownPrioSMS2.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS3.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS4.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS5.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS6.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS7.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS8.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS9.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS10.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS11.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS12.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS13.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS14.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS15.BackColor = BGColorNOK
            MainForm.UpDownPrioSMS16.BackColor = BGColorNOK

            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGnoAlarmSMSactive & vbNewLine
        Else
            MainForm.UpDownPrioSMS1.BackColor = BGColorOK
            MainForm.UpDownPrioSMS2.BackColor = BGColorOK
            MainForm.UpDownPrioSMS3.BackColor = BGColorOK
            MainForm.UpDownPrioSMS4.BackColor = BGColorOK
            MainForm.UpDownPrioSMS5.BackColor = BGColorOK
            MainForm.UpDownPrioSMS6.BackColor = BGColorOK
            MainForm.UpDownPrioSMS7.BackColor = BGColorOK
            MainForm.UpDownPrioSMS8.BackColor = BGColorOK
            MainForm.UpDownPrioSMS9.BackColor = BGColorOK
            MainForm.UpDownPrioSMS10.BackColor = BGColorOK
            MainForm.UpDownPrioSMS11.BackColor = BGColorOK
            MainForm.UpDownPrioSMS12.BackColor = BGColorOK
            MainForm.UpDownPrioSMS13.BackColor = BGColorOK
            MainForm.UpDownPrioSMS14.BackColor = BGColorOK
            MainForm.UpDownPrioSMS15.BackColor = BGColorOK
            MainForm.UpDownPrioSMS16.BackColor = BGColorOK
        End If
    End Sub

    ''' <summary>
    ''' Fails unless at least one of the first 16 entries has SMS type "A". The comparison is
    ''' case-sensitive, so "a" does not count.
    ''' </summary>
    Public Shared Sub CheckSMSPhoneBookForAckDestinations(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red

        Dim MyPhonebookContainer As New PhoneBookContainer
        MyPhonebookContainer = MainForm.FillVoicePhonebookInAList

        If MyPhonebookContainer.PhoneBookList.Count < 16 Then
            MessageBox.Show("Phonebook List count invalid! Should not happen but it did. Please report.")
            Exit Sub
        End If

        If MyPhonebookContainer.PhoneBookList(0).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(1).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(2).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(3).TypeSMS <> "A" And
            MyPhonebookContainer.PhoneBookList(4).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(5).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(6).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(7).TypeSMS <> "A" And
            MyPhonebookContainer.PhoneBookList(8).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(9).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(10).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(11).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(12).TypeSMS <> "A" And
            MyPhonebookContainer.PhoneBookList(13).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(14).TypeSMS <> "A" And MyPhonebookContainer.PhoneBookList(15).TypeSMS <> "A" Then
            'if box is empty
            MainForm.CbxSMSType1.BackColor = BGColorNOK
            ' All 16 type boxes are painted as a group, because no single row causes the failure.
            MainForm.CbxSMSType2.BackColor = BGColorNOK
            MainForm.CbxSMSType3.BackColor = BGColorNOK
            MainForm.CbxSMSType4.BackColor = BGColorNOK
            MainForm.CbxSMSType5.BackColor = BGColorNOK
            MainForm.CbxSMSType6.BackColor = BGColorNOK
            MainForm.CbxSMSType7.BackColor = BGColorNOK
            MainForm.CbxSMSType8.BackColor = BGColorNOK
            MainForm.CbxSMSType9.BackColor = BGColorNOK
            MainForm.CbxSMSType10.BackColor = BGColorNOK
            MainForm.CbxSMSType11.BackColor = BGColorNOK
            MainForm.CbxSMSType12.BackColor = BGColorNOK
            MainForm.CbxSMSType13.BackColor = BGColorNOK
            MainForm.CbxSMSType14.BackColor = BGColorNOK
            MainForm.CbxSMSType15.BackColor = BGColorNOK
            MainForm.CbxSMSType16.BackColor = BGColorNOK
            BGViolationFound = True
            ViolationText = ViolationText & My.Resources.Resources.strBGnoAckSMS & vbNewLine
        Else
            MainForm.CbxSMSType1.BackColor = BGColorOK
            MainForm.CbxSMSType2.BackColor = BGColorOK
            MainForm.CbxSMSType3.BackColor = BGColorOK
            MainForm.CbxSMSType4.BackColor = BGColorOK
            MainForm.CbxSMSType5.BackColor = BGColorOK
            MainForm.CbxSMSType6.BackColor = BGColorOK
            MainForm.CbxSMSType7.BackColor = BGColorOK
            MainForm.CbxSMSType8.BackColor = BGColorOK
            MainForm.CbxSMSType9.BackColor = BGColorOK
            MainForm.CbxSMSType10.BackColor = BGColorOK
            MainForm.CbxSMSType11.BackColor = BGColorOK
            MainForm.CbxSMSType12.BackColor = BGColorOK
            MainForm.CbxSMSType13.BackColor = BGColorOK
            MainForm.CbxSMSType14.BackColor = BGColorOK
            MainForm.CbxSMSType15.BackColor = BGColorOK
            MainForm.CbxSMSType16.BackColor = BGColorOK
        End If
    End Sub

    ''' <summary>
    ''' Every entry with an active voice slot must have both its center flag and its auto-answer
    ''' flag set to something other than "0".
    ''' </summary>
    Public Shared Sub CheckVoicePhoneBookForCenterCall(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red

        Dim MyPhonebookContainer As New PhoneBookContainer
        MyPhonebookContainer = MainForm.FillVoicePhonebookInAList

        If MyPhonebookContainer.PhoneBookList.Count < 16 Then
            MessageBox.Show("Phonebook List count invalid! Should not happen but it did. Please report.")
            Exit Sub
        End If

        'White automatic as center alarm is not mandatory in firmware, but needed in BGproof
        For Each PhonebookEntry As PhonebookEntrys In MyPhonebookContainer.PhoneBookList
            ' For Each walks the whole list, not only the first 16 entries, and entries whose slot
            ' is "%" are skipped.
            If PhonebookEntry.RedPrioSlot <> "%" Then
                If PhonebookEntry.IsCenter = "0" Or PhonebookEntry.AutoAnswer = "0" Then
                    BGViolationFound = True
                    ' The message is appended once for each failing entry, so three such entries
                    ' add three copies. No control is recolored by this check.
                    ViolationText = ViolationText & My.Resources.Resources.strBGVoiceNoCenterNoAutoAnswer & vbNewLine
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Every entry of SMS type "A" must route at least all of the alarm bits in the required mask.
    ''' Extra bits are allowed.
    ''' </summary>
    Public Shared Sub CheckSMSAlarmRouting(ByRef BGViolationFound As Boolean, ByRef ViolationText As String)
        Dim BGColorOK As Color = SystemColors.Window
        Dim BGControlColor As Color = SystemColors.Control
        Dim BGColorNOK As Color = Color.Red

        ' The required mask is the fixed value returned by GetMinimalBGprooftAlarmBitmask.
        Dim Bitmask As Long = GetMinimalBGprooftAlarmBitmask()

        Dim MyPhonebookContainer As New PhoneBookContainer
        MyPhonebookContainer = MainForm.FillVoicePhonebookInAList
        If MyPhonebookContainer.PhoneBookList.Count < 16 Then
            MessageBox.Show("Phonebook List count invalid! Should not happen but it did. Please report.")
            Exit Sub
        End If

        ' Entries with any other SMS type are ignored, and all entries in the list are visited,
        ' not just the first 16.
        For Each PhonebookEntry As PhonebookEntrys In MyPhonebookContainer.PhoneBookList
            If PhonebookEntry.TypeSMS = "A" Then
                ' Not binds tighter than And, so this keeps the required bits that are missing
                ' from the entry. With a required mask of 6 and an entry mask of 4, Not 4 And 6 =
                ' 2, which is nonzero and fails. An entry mask of 14 gives 0 and passes. CLng
                ' throws when the entry text is not numeric.
                If (Not CLng(PhonebookEntry.AlarmRoutingBitmask) And Bitmask) <> 0 Then
                    BGViolationFound = True
                    ViolationText = ViolationText & My.Resources.Resources.strBGAlarmBitmaskNotOK & vbNewLine
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Returns the same constant on every call. The initial zero is always overwritten, and no
    ''' input changes the result.
    ''' </summary>
    Private Shared Function GetMinimalBGprooftAlarmBitmask() As Long
        'Returns the Bitmask given in the Minamlconfig Document
        Dim Bitmask As Long = 0
        Bitmask = 11005698

        Return Bitmask
    End Function

End Class
