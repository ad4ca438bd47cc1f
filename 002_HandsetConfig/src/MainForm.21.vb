' Resets the highlighting on the configuration controls, locks or unlocks the send button from a
' violation flag, and collects the sixteen phonebook slots into one container. BGRulesMakeAllWhite
' and BGCheckForViolationAndLockSendButton both read the same kind of Boolean violation flag. The
' first restores default colors only when no violation is set. The second switches the send button
' and hint text for either value. FillVoicePhonebookInAList gathers per-slot values from several
' output objects held by the form and returns them as an ordered list inside a PhoneBookContainer.
' Dispose releases the designer component container before the base form cleanup runs.
Imports System.ComponentModel
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "LC-Config Handler"
    ''' <summary>
    ''' Does nothing when the flag is True, so any highlight colors already on the controls stay
    ''' visible. The flag is passed ByRef but never assigned here, so the caller's value is
    ''' unchanged. Text boxes, spinners, combo boxes and checkboxes are reset through BackColor, and
    ''' labels through ForeColor.
    ''' </summary>
    Private Sub BGRulesMakeAllWhite(ByRef BGViolationFound As Boolean) ' This sub will reset all colors to white, and unlock the send button to allow new violation check
        If BGViolationFound = False Then
            ' System theme colors are used instead of fixed values, so the reset matches the
            ' user's Windows color scheme; on a dark or high-contrast theme the window background
            ' is not white.
            Dim DefaultColor As Color = SystemColors.Window
            Dim DefaultColorLabels As Color = SystemColors.Control
            Dim DefaultColorLabels_Text As Color = SystemColors.ControlText

            UpDownPosDownAlarm.BackColor = DefaultColor             ' ControlLightLight  - Alt. Definitionen Farben, lt. MSDN nicht unterstützt
            UpDownNoMotionAlarm.BackColor = DefaultColor
            UpDownTimeAlarm.BackColor = DefaultColor
            ' Labels carry their highlight in the text color, so only ForeColor is restored for
            ' them; their BackColor is never touched here.
            LblPosDown.ForeColor = DefaultColorLabels_Text
            LblNonMotion.ForeColor = DefaultColorLabels_Text
            LblTimeAlarm.ForeColor = DefaultColorLabels_Text
            LblPreAlarm.ForeColor = DefaultColorLabels_Text
            LblSensorTest.ForeColor = DefaultColorLabels_Text
            LblSensortestInterval.ForeColor = DefaultColorLabels_Text
            LblAlarmReset.ForeColor = DefaultColorLabels_Text

            ' Alarm-related inputs: crash alarm, pre-alarm, sensor test, its interval and alarm
            ' reset.
            CbxCrashAlarm.BackColor = DefaultColor
            UpDownPreAlarm.BackColor = DefaultColor
            CbxSensorTest.BackColor = DefaultColor
            NumUpDownIntervalSensortest.BackColor = DefaultColor
            cbxResetAlarm.BackColor = DefaultColor

            ' Sixteen voice priority spinners, one per phonebook slot, matching the sixteen slots
            ' that FillVoicePhonebookInAList reads; a new slot control must be added here as well
            ' or its highlight will never clear.
            UpDownPrioVoice1.BackColor = DefaultColor
            UpDownPrioVoice2.BackColor = DefaultColor
            UpDownPrioVoice3.BackColor = DefaultColor
            UpDownPrioVoice4.BackColor = DefaultColor
            UpDownPrioVoice5.BackColor = DefaultColor
            UpDownPrioVoice6.BackColor = DefaultColor
            UpDownPrioVoice7.BackColor = DefaultColor
            UpDownPrioVoice8.BackColor = DefaultColor
            UpDownPrioVoice9.BackColor = DefaultColor
            UpDownPrioVoice10.BackColor = DefaultColor
            UpDownPrioVoice11.BackColor = DefaultColor
            UpDownPrioVoice12.BackColor = DefaultColor
            UpDownPrioVoice13.BackColor = DefaultColor
            UpDownPrioVoice14.BackColor = DefaultColor
            UpDownPrioVoice15.BackColor = DefaultColor
            UpDownPrioVoice16.BackColor = DefaultColor

            ' Sixteen SMS priority spinners, indexed the same way as the voice priority spinners
            ' above.
            UpDownPrioSMS1.BackColor = DefaultColor
            UpDownPrioSMS2.BackColor = DefaultColor
            UpDownPrioSMS3.BackColor = DefaultColor
            UpDownPrioSMS4.BackColor = DefaultColor
            UpDownPrioSMS5.BackColor = DefaultColor
            UpDownPrioSMS6.BackColor = DefaultColor
            UpDownPrioSMS7.BackColor = DefaultColor
            UpDownPrioSMS8.BackColor = DefaultColor
            UpDownPrioSMS9.BackColor = DefaultColor
            UpDownPrioSMS10.BackColor = DefaultColor
            UpDownPrioSMS11.BackColor = DefaultColor
            UpDownPrioSMS12.BackColor = DefaultColor
            UpDownPrioSMS13.BackColor = DefaultColor
            UpDownPrioSMS14.BackColor = DefaultColor
            UpDownPrioSMS15.BackColor = DefaultColor
            UpDownPrioSMS16.BackColor = DefaultColor

            ' Sixteen SMS type combo boxes, again one per phonebook slot.
            CbxSMSType1.BackColor = DefaultColor
            CbxSMSType2.BackColor = DefaultColor
            CbxSMSType3.BackColor = DefaultColor
            CbxSMSType4.BackColor = DefaultColor
            CbxSMSType5.BackColor = DefaultColor
            CbxSMSType6.BackColor = DefaultColor
            CbxSMSType7.BackColor = DefaultColor
            CbxSMSType8.BackColor = DefaultColor
            CbxSMSType9.BackColor = DefaultColor
            CbxSMSType10.BackColor = DefaultColor
            CbxSMSType11.BackColor = DefaultColor
            CbxSMSType12.BackColor = DefaultColor
            CbxSMSType13.BackColor = DefaultColor
            CbxSMSType14.BackColor = DefaultColor
            CbxSMSType15.BackColor = DefaultColor
            CbxSMSType16.BackColor = DefaultColor

            ' Destination number and own device number text boxes.
            TxtConfigDestinationNumber.BackColor = DefaultColor
            txtOwnDeviceNumber.BackColor = DefaultColor

            ' Switch-on, life check and switch-on/switch-off SMS settings; Label28 and Label29 are
            ' label controls, so only their text color is restored.
            ChkSwitchOnWithRedButton.BackColor = DefaultColor
            Label28.ForeColor = DefaultColorLabels_Text             'LblLifeCheck
            Label29.ForeColor = DefaultColorLabels_Text
            UpDownLifeCheckInterval.BackColor = DefaultColor
            cbxLifeCheckMode.BackColor = DefaultColor
            chkSwitchOnSMS.BackColor = DefaultColor
            chkSwitchOffSMS.BackColor = DefaultColor

            ' Acknowledgement delay and retry count controls, reset with their two labels.
            LblAckDelay.ForeColor = DefaultColorLabels_Text
            LblAckRetries.ForeColor = DefaultColorLabels_Text
            UpDownRetryDelay.BackColor = DefaultColor
            UpDownNumberOfRetries.BackColor = DefaultColor

            chkBeaconBatLowWarning.BackColor = DefaultColor
        End If
    End Sub
    ''' <summary>
    ''' The flag alone decides the send button state: True disables it and shows ViolationText as
    ''' given, False enables it and replaces any earlier hint text with the resource message.
    ''' Neither ByRef argument is written. Unlike BGRulesMakeAllWhite, this method acts for both
    ''' flag values.
    ''' </summary>
    Private Sub BGCheckForViolationAndLockSendButton(ByRef BGViolationFound As Boolean, ByRef ViolationText As String) ' This sub will check for violation and lock the send button as well as printing appropriate text to the label under the send button
        If BGViolationFound = True Then
            ' Disabling the button keeps the user from sending while the hint box lists a problem.
            BtnSendConfig.Enabled = False
            TxtBGViolationHints.Text = ViolationText   ' Output Text with hits (what is wrong, if something found)
        Else
            BtnSendConfig.Enabled = True
            ' Overwriting the hint box here clears text left from an earlier failed check.
            TxtBGViolationHints.Text = My.Resources.strBGnoViolationFound   ' Output Text if no hits detected
        End If
    End Sub
#End Region

    'Store the Phonebook Seetings temporarily 
    Public Function FillVoicePhonebookInAList() As PhoneBookContainer
        ' Entries are added in slot order, so list index 0 holds slot 1 and index 15 holds slot
        ' 16; consumers can rely on position to find a slot.
        Dim Phonebook As New List(Of PhonebookEntrys)                       ' Line 0 wriiten manually
        ' One entry variable is filled and added sixteen times; each block sets all seven fields
        ' before its Add, so no field value carries over from the previous slot.
        Dim PhonebookEntry As New PhonebookEntrys
        Dim PhonebookContainer As New PhoneBookContainer

        'Phonenumber entries
        PhonebookEntry.Phonenumber = KXP1Out.PhoneNumber1
        ' For each slot the red priority comes from KXVCOut, auto-answer and center flags from
        ' KXFOut, SMS priority and type from KXSOut, and the routing bitmask from a KXC object.
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot1
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer1
        PhonebookEntry.IsCenter = KXFOut.IsCenter1
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone1
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone1
        ' Alarm reasons for slots 1 to 10 come from KXC1Out.
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason1
        Phonebook.Add(PhonebookEntry)

        ' Phone numbers for slots 1 to 6 come from KXP1Out, like slot 1 above.
        PhonebookEntry.Phonenumber = KXP1Out.PhoneNumber2
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot2
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer2
        PhonebookEntry.IsCenter = KXFOut.IsCenter2
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone2
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone2
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason2
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP1Out.PhoneNumber3
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot3
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer3
        PhonebookEntry.IsCenter = KXFOut.IsCenter3
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone3
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone3
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason3
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP1Out.PhoneNumber4
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot4
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer4
        PhonebookEntry.IsCenter = KXFOut.IsCenter4
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone4
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone4
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason4
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP1Out.PhoneNumber5
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot5
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer5
        PhonebookEntry.IsCenter = KXFOut.IsCenter5
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone5
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone5
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason5
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP1Out.PhoneNumber6
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot6
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer6
        PhonebookEntry.IsCenter = KXFOut.IsCenter6
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone6
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone6
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason6
        Phonebook.Add(PhonebookEntry)

        ' From slot 7 the phone number source switches to KXP7Out, which holds slots 7 to 12.
        PhonebookEntry.Phonenumber = KXP7Out.PhoneNumber7
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot7
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer7
        PhonebookEntry.IsCenter = KXFOut.IsCenter7
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone7
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone7
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason7
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP7Out.PhoneNumber8
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot8
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer8
        PhonebookEntry.IsCenter = KXFOut.IsCenter8
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone8
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone8
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason8
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP7Out.PhoneNumber9
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot9
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer9
        PhonebookEntry.IsCenter = KXFOut.IsCenter9
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone9
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone9
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason9
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP7Out.PhoneNumber10
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot10
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer10
        PhonebookEntry.IsCenter = KXFOut.IsCenter10
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone10
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone10
        PhonebookEntry.AlarmRoutingBitmask = KXC1Out.AlarmReason10
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP7Out.PhoneNumber11
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot11
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer11
        PhonebookEntry.IsCenter = KXFOut.IsCenter11
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone11
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone11
        ' From slot 11 the alarm reason source switches to KXC2Out, which holds slots 11 to 16.
        ' The phone number and alarm reason sources change at different slots, so slots 11 and 12
        ' read KXP7Out and KXC2Out together.
        PhonebookEntry.AlarmRoutingBitmask = KXC2Out.AlarmReason11
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP7Out.PhoneNumber12
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot12
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer12
        PhonebookEntry.IsCenter = KXFOut.IsCenter12
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone12
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone12
        PhonebookEntry.AlarmRoutingBitmask = KXC2Out.AlarmReason12
        Phonebook.Add(PhonebookEntry)

        ' From slot 13 the phone number source switches to KXP13Out for the last four slots.
        PhonebookEntry.Phonenumber = KXP13Out.PhoneNumber13
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot13
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer13
        PhonebookEntry.IsCenter = KXFOut.IsCenter13
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone13
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone13
        PhonebookEntry.AlarmRoutingBitmask = KXC2Out.AlarmReason13
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP13Out.PhoneNumber14
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot14
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer14
        PhonebookEntry.IsCenter = KXFOut.IsCenter14
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone14
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone14
        PhonebookEntry.AlarmRoutingBitmask = KXC2Out.AlarmReason14
        Phonebook.Add(PhonebookEntry)

        PhonebookEntry.Phonenumber = KXP13Out.PhoneNumber15
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot15
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer15
        PhonebookEntry.IsCenter = KXFOut.IsCenter15
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone15
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone15
        PhonebookEntry.AlarmRoutingBitmask = KXC2Out.AlarmReason15
        Phonebook.Add(PhonebookEntry)

        ' Slot 16 is the last one; a seventeenth slot would need a new block and new output
        ' members.
        PhonebookEntry.Phonenumber = KXP13Out.PhoneNumber16
        PhonebookEntry.RedPrioSlot = KXVCOut.PrioRedPhoneSlot16
        PhonebookEntry.AutoAnswer = KXFOut.Autoanswer16
        PhonebookEntry.IsCenter = KXFOut.IsCenter16
        PhonebookEntry.MessagePrio = KXSOut.PrioSMSPhone16
        PhonebookEntry.TypeSMS = KXSOut.TypeSMSPhone16
        PhonebookEntry.AlarmRoutingBitmask = KXC2Out.AlarmReason16
        Phonebook.Add(PhonebookEntry)

        ' The finished list of sixteen entries is handed to the container as is; the method builds
        ' a new list and container on every call.
        PhonebookContainer.PhoneBookList = Phonebook

        ' Returns the container with exactly sixteen entries, whatever values the output objects
        ' hold.
        Return PhonebookContainer
    End Function

    ''' <summary>
    ''' The debugger attribute makes the debugger step over this method instead of stopping inside
    ''' it.
    ''' </summary>
    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's cleanup runs even if disposing the
        ' components throws.
        Try
            ' Managed components are released only on an explicit Dispose, not during
            ' finalization, and only if the designer ever created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base cleanup runs last, after the form's own components, for both disposing values.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
