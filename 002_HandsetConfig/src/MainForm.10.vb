' Moves handset settings between the form's controls and the KX record objects. Incoming KXVC data
' fills the priority spinners and four groups of sixteen slot checkboxes. In the other direction,
' each edit handler writes its control's value into a KX1Out–KX4Out field and then calls
' SetKXAckOrUnackInvoker with False for every record type it touched. The form caption is rebuilt
' from three text boxes, and the last serial number is saved as an application setting. Two
' buttons apply minimal and maximal alarm-routing presets.
Imports System.Security.Cryptography
Imports System.IO.Ports

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Changes the passed KXVC in place, so the caller's object keeps the "0" values afterwards.
	''' The "%" marker is the same placeholder this form writes for an empty field (see OwnNumber).
	''' It is replaced first so that each slot string can be converted to the numeric spinner value.
	''' </summary>
	Sub FillFormFromIncommingKXVC(KXVC As KXVC)

		KXVC.PrioRedPhoneSlot1 = Replace(KXVC.PrioRedPhoneSlot1, "%", "0")
		KXVC.PrioRedPhoneSlot2 = Replace(KXVC.PrioRedPhoneSlot2, "%", "0")
		KXVC.PrioRedPhoneSlot3 = Replace(KXVC.PrioRedPhoneSlot3, "%", "0")
		KXVC.PrioRedPhoneSlot4 = Replace(KXVC.PrioRedPhoneSlot4, "%", "0")
		KXVC.PrioRedPhoneSlot5 = Replace(KXVC.PrioRedPhoneSlot5, "%", "0")
		KXVC.PrioRedPhoneSlot6 = Replace(KXVC.PrioRedPhoneSlot6, "%", "0")
		KXVC.PrioRedPhoneSlot7 = Replace(KXVC.PrioRedPhoneSlot7, "%", "0")
		KXVC.PrioRedPhoneSlot8 = Replace(KXVC.PrioRedPhoneSlot8, "%", "0")
		KXVC.PrioRedPhoneSlot9 = Replace(KXVC.PrioRedPhoneSlot9, "%", "0")
		KXVC.PrioRedPhoneSlot10 = Replace(KXVC.PrioRedPhoneSlot10, "%", "0")
		KXVC.PrioRedPhoneSlot11 = Replace(KXVC.PrioRedPhoneSlot11, "%", "0")
		KXVC.PrioRedPhoneSlot12 = Replace(KXVC.PrioRedPhoneSlot12, "%", "0")
		KXVC.PrioRedPhoneSlot13 = Replace(KXVC.PrioRedPhoneSlot13, "%", "0")
		KXVC.PrioRedPhoneSlot14 = Replace(KXVC.PrioRedPhoneSlot14, "%", "0")
		KXVC.PrioRedPhoneSlot15 = Replace(KXVC.PrioRedPhoneSlot15, "%", "0")
		KXVC.PrioRedPhoneSlot16 = Replace(KXVC.PrioRedPhoneSlot16, "%", "0")

		' Each string is implicitly converted when it is assigned. For example, "%" becomes "0"
		' and then 0, and "12" becomes 12. A non-numeric string, or a number outside the control's
		' range, fails at this point.
		UpDownPrioVoice1.Value = KXVC.PrioRedPhoneSlot1
		UpDownPrioVoice2.Value = KXVC.PrioRedPhoneSlot2
		UpDownPrioVoice3.Value = KXVC.PrioRedPhoneSlot3
		UpDownPrioVoice4.Value = KXVC.PrioRedPhoneSlot4
		UpDownPrioVoice5.Value = KXVC.PrioRedPhoneSlot5
		UpDownPrioVoice6.Value = KXVC.PrioRedPhoneSlot6
		UpDownPrioVoice7.Value = KXVC.PrioRedPhoneSlot7
		UpDownPrioVoice8.Value = KXVC.PrioRedPhoneSlot8
		UpDownPrioVoice9.Value = KXVC.PrioRedPhoneSlot9
		UpDownPrioVoice10.Value = KXVC.PrioRedPhoneSlot10
		UpDownPrioVoice11.Value = KXVC.PrioRedPhoneSlot11
		UpDownPrioVoice12.Value = KXVC.PrioRedPhoneSlot12
		UpDownPrioVoice13.Value = KXVC.PrioRedPhoneSlot13
		UpDownPrioVoice14.Value = KXVC.PrioRedPhoneSlot14
		UpDownPrioVoice15.Value = KXVC.PrioRedPhoneSlot15
		UpDownPrioVoice16.Value = KXVC.PrioRedPhoneSlot16

		' A value from "1" to "16" checks only the matching box and leaves the other fifteen
		' unchanged. "0" clears all sixteen boxes. SlotGreen gets no "%" replacement, so "%", "",
		' "17" or any other string leaves every box untouched.
		If KXVC.SlotGreen = "1" Then
			ChkGreenButton1.Checked = True
		ElseIf KXVC.SlotGreen = "2" Then
			ChkGreenButton2.Checked = True
		ElseIf KXVC.SlotGreen = "3" Then
			ChkGreenButton3.Checked = True
		ElseIf KXVC.SlotGreen = "4" Then
			ChkGreenButton4.Checked = True
		ElseIf KXVC.SlotGreen = "5" Then
			ChkGreenButton5.Checked = True
		ElseIf KXVC.SlotGreen = "6" Then
			ChkGreenButton6.Checked = True
		ElseIf KXVC.SlotGreen = "7" Then
			ChkGreenButton7.Checked = True
		ElseIf KXVC.SlotGreen = "8" Then
			ChkGreenButton8.Checked = True
		ElseIf KXVC.SlotGreen = "9" Then
			ChkGreenButton9.Checked = True
		ElseIf KXVC.SlotGreen = "10" Then
			ChkGreenButton10.Checked = True
		ElseIf KXVC.SlotGreen = "11" Then
			ChkGreenButton11.Checked = True
		ElseIf KXVC.SlotGreen = "12" Then
			ChkGreenButton12.Checked = True
		ElseIf KXVC.SlotGreen = "13" Then
			ChkGreenButton13.Checked = True
		ElseIf KXVC.SlotGreen = "14" Then
			ChkGreenButton14.Checked = True
		ElseIf KXVC.SlotGreen = "15" Then
			ChkGreenButton15.Checked = True
		ElseIf KXVC.SlotGreen = "16" Then
			ChkGreenButton16.Checked = True
		ElseIf KXVC.SlotGreen = "0" Then
			ChkGreenButton1.Checked = False
			ChkGreenButton2.Checked = False
			ChkGreenButton3.Checked = False
			ChkGreenButton4.Checked = False
			ChkGreenButton5.Checked = False
			ChkGreenButton6.Checked = False
			ChkGreenButton7.Checked = False
			ChkGreenButton8.Checked = False
			ChkGreenButton9.Checked = False
			ChkGreenButton10.Checked = False
			ChkGreenButton11.Checked = False
			ChkGreenButton12.Checked = False
			ChkGreenButton13.Checked = False
			ChkGreenButton14.Checked = False
			ChkGreenButton15.Checked = False
			ChkGreenButton16.Checked = False
		End If

		' Uses the same mapping as the green slot: "1"–"16" checks one box, "0" clears all
		' sixteen, and anything else changes nothing.
		If KXVC.SlotBlack = "1" Then
			ChkBlackButton1.Checked = True
		ElseIf KXVC.SlotBlack = "2" Then
			ChkBlackButton2.Checked = True
		ElseIf KXVC.SlotBlack = "3" Then
			ChkBlackButton3.Checked = True
		ElseIf KXVC.SlotBlack = "4" Then
			ChkBlackButton4.Checked = True
		ElseIf KXVC.SlotBlack = "5" Then
			ChkBlackButton5.Checked = True
		ElseIf KXVC.SlotBlack = "6" Then
			ChkBlackButton6.Checked = True
		ElseIf KXVC.SlotBlack = "7" Then
			ChkBlackButton7.Checked = True
		ElseIf KXVC.SlotBlack = "8" Then
			ChkBlackButton8.Checked = True
		ElseIf KXVC.SlotBlack = "9" Then
			ChkBlackButton9.Checked = True
		ElseIf KXVC.SlotBlack = "10" Then
			ChkBlackButton10.Checked = True
		ElseIf KXVC.SlotBlack = "11" Then
			ChkBlackButton11.Checked = True
		ElseIf KXVC.SlotBlack = "12" Then
			ChkBlackButton12.Checked = True
		ElseIf KXVC.SlotBlack = "13" Then
			ChkBlackButton13.Checked = True
		ElseIf KXVC.SlotBlack = "14" Then
			ChkBlackButton14.Checked = True
		ElseIf KXVC.SlotBlack = "15" Then
			ChkBlackButton15.Checked = True
		ElseIf KXVC.SlotBlack = "16" Then
			ChkBlackButton16.Checked = True
		ElseIf KXVC.SlotBlack = "0" Then
			ChkBlackButton1.Checked = False
			ChkBlackButton2.Checked = False
			ChkBlackButton3.Checked = False
			ChkBlackButton4.Checked = False
			ChkBlackButton5.Checked = False
			ChkBlackButton6.Checked = False
			ChkBlackButton7.Checked = False
			ChkBlackButton8.Checked = False
			ChkBlackButton9.Checked = False
			ChkBlackButton10.Checked = False
			ChkBlackButton11.Checked = False
			ChkBlackButton12.Checked = False
			ChkBlackButton13.Checked = False
			ChkBlackButton14.Checked = False
			ChkBlackButton15.Checked = False
			ChkBlackButton16.Checked = False
		End If

		' Uses the same one-of-sixteen mapping for the SOS slot. Other boxes are not unchecked
		' when a new slot is set.
		If KXVC.SlotSOS = "1" Then
			ChkSOS1.Checked = True
		ElseIf KXVC.SlotSOS = "2" Then
			ChkSOS2.Checked = True
		ElseIf KXVC.SlotSOS = "3" Then
			ChkSOS3.Checked = True
		ElseIf KXVC.SlotSOS = "4" Then
			ChkSOS4.Checked = True
		ElseIf KXVC.SlotSOS = "5" Then
			ChkSOS5.Checked = True
		ElseIf KXVC.SlotSOS = "6" Then
			ChkSOS6.Checked = True
		ElseIf KXVC.SlotSOS = "7" Then
			ChkSOS7.Checked = True
		ElseIf KXVC.SlotSOS = "8" Then
			ChkSOS8.Checked = True
		ElseIf KXVC.SlotSOS = "9" Then
			ChkSOS9.Checked = True
		ElseIf KXVC.SlotSOS = "10" Then
			ChkSOS10.Checked = True
		ElseIf KXVC.SlotSOS = "11" Then
			ChkSOS11.Checked = True
		ElseIf KXVC.SlotSOS = "12" Then
			ChkSOS12.Checked = True
		ElseIf KXVC.SlotSOS = "13" Then
			ChkSOS13.Checked = True
		ElseIf KXVC.SlotSOS = "14" Then
			ChkSOS14.Checked = True
		ElseIf KXVC.SlotSOS = "15" Then
			ChkSOS15.Checked = True
		ElseIf KXVC.SlotSOS = "16" Then
			ChkSOS16.Checked = True
		ElseIf KXVC.SlotSOS = "0" Then
			ChkSOS1.Checked = False
			ChkSOS2.Checked = False
			ChkSOS3.Checked = False
			ChkSOS4.Checked = False
			ChkSOS5.Checked = False
			ChkSOS6.Checked = False
			ChkSOS7.Checked = False
			ChkSOS8.Checked = False
			ChkSOS9.Checked = False
			ChkSOS10.Checked = False
			ChkSOS11.Checked = False
			ChkSOS12.Checked = False
			ChkSOS13.Checked = False
			ChkSOS14.Checked = False
			ChkSOS15.Checked = False
			ChkSOS16.Checked = False
		End If

		' Uses the same mapping for the lifecheck slot. As with the other slot groups, no "%"
		' replacement is done here.
		If KXVC.SlotLifecheckVoice = "1" Then
			ChkLifecheck1.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "2" Then
			ChkLifecheck2.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "3" Then
			ChkLifecheck3.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "4" Then
			ChkLifecheck4.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "5" Then
			ChkLifecheck5.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "6" Then
			ChkLifecheck6.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "7" Then
			ChkLifecheck7.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "8" Then
			ChkLifecheck8.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "9" Then
			ChkLifecheck9.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "10" Then
			ChkLifecheck10.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "11" Then
			ChkLifecheck11.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "12" Then
			ChkLifecheck12.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "13" Then
			ChkLifecheck13.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "14" Then
			ChkLifecheck14.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "15" Then
			ChkLifecheck15.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "16" Then
			ChkLifecheck16.Checked = True
		ElseIf KXVC.SlotLifecheckVoice = "0" Then

			ChkLifecheck1.Checked = False
			ChkLifecheck2.Checked = False
			ChkLifecheck3.Checked = False
			ChkLifecheck4.Checked = False
			ChkLifecheck5.Checked = False
			ChkLifecheck6.Checked = False
			ChkLifecheck7.Checked = False
			ChkLifecheck8.Checked = False
			ChkLifecheck9.Checked = False
			ChkLifecheck10.Checked = False
			ChkLifecheck11.Checked = False
			ChkLifecheck12.Checked = False
			ChkLifecheck13.Checked = False
			ChkLifecheck14.Checked = False
			ChkLifecheck15.Checked = False
			ChkLifecheck16.Checked = False
		End If
	End Sub

	''' <summary>
	''' End stops the whole program at once instead of closing the form, so form closing events and
	''' any cleanup they do will not run.
	''' </summary>
	Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs)
		End
	End Sub

	Private Sub TxtDevNumber_TextChanged(sender As Object, e As EventArgs) Handles txtOwnDeviceNumber.TextChanged

		' An empty own number is stored as "%" instead of "", the same placeholder that
		' FillFormFromIncommingKXVC turns back into "0".
		If txtOwnDeviceNumber.Text = "" Then
			KX1Out.OwnNumber = "%"
		Else
			KX1Out.OwnNumber = txtOwnDeviceNumber.Text
		End If
		' Passes KX1 with False, the same follow-up every editing handler here makes after
		' changing an outgoing record field.
		SetKXAckOrUnackInvoker(KXTypes.KX1, False)

		' The caption combines all three text boxes, so each of the three TextChanged handlers
		' rebuilds it. This keeps it current whichever field changes.
		Me.Text = $"{myFormHeader}     {txtOwnDeviceNumber.Text}     {TxtDeviceSerialNumber.Text}     {txtDeviceName.Text}"
	End Sub

	''' <summary>
	''' The serial number changes no KX record and makes no SetKXAckOrUnackInvoker call. It only
	''' updates SerialNumber and the caption.
	''' </summary>
	Private Sub TxtSerialNumber_TextChanged(sender As Object, e As EventArgs) Handles TxtDeviceSerialNumber.TextChanged
		SerialNumber = TxtDeviceSerialNumber.Text
		' SaveSetting runs on every keystroke, so the stored LastDeviceSerialNumber always matches
		' the box, including partial or empty text.
		SaveSetting(myAppname, "Settings", "LastDeviceSerialNumber", TxtDeviceSerialNumber.Text)

		Me.Text = $"{myFormHeader}     {txtOwnDeviceNumber.Text}     {TxtDeviceSerialNumber.Text}     {txtDeviceName.Text}"
	End Sub

	Private Sub TxtDevName_TextChanged(sender As Object, e As EventArgs) Handles txtDeviceName.TextChanged

		' Unlike the own number, an empty device name is stored as "" with no "%" placeholder.
		KX1Out.DeviceName = txtDeviceName.Text
		SetKXAckOrUnackInvoker(KXTypes.KX1, False)

		Me.Text = $"{myFormHeader}     {txtOwnDeviceNumber.Text}     {TxtDeviceSerialNumber.Text}     {txtDeviceName.Text}"
	End Sub

	Private Sub ChkSwitchOnSMS_CheckedChanged(sender As Object, e As EventArgs) Handles chkSwitchOnSMS.CheckedChanged

		' Checkbox state is encoded as the number 1 or 0 in the KX1 record.
		If chkSwitchOnSMS.Checked = True Then
			KX1Out.SwitchOnSMS = 1
		Else
			KX1Out.SwitchOnSMS = 0
		End If
		SetKXAckOrUnackInvoker(KXTypes.KX1, False)
	End Sub

	Private Sub ChkSwitchOffSMS_CheckedChanged(sender As Object, e As EventArgs) Handles chkSwitchOffSMS.CheckedChanged

		If chkSwitchOffSMS.Checked = True Then
			KX1Out.SwitchOffSMS = 1
		Else
			KX1Out.SwitchOffSMS = 0
		End If
		SetKXAckOrUnackInvoker(KXTypes.KX1, False)
	End Sub

	Private Sub NumUpDownSMS4Call_ValueChanged(sender As Object, e As EventArgs) Handles NumUpDownSMS4Call.ValueChanged

		' The spinner's Decimal value is assigned directly, while the handlers below convert with
		' CInt.
		KX1Out.SMSBeforeCall = NumUpDownSMS4Call.Value
		SetKXAckOrUnackInvoker(KXTypes.KX1, False)
	End Sub

	Private Sub NumUpDownIntervalSensortest_ValueChanged(sender As Object, e As EventArgs) Handles NumUpDownIntervalSensortest.ValueChanged

		' CInt rounds half to even, so 2.5 would become 2 and 3.5 would become 4. Whole-number
		' spinner values pass through unchanged.
		KX3Out.IntervalSensortest = CInt(NumUpDownIntervalSensortest.Value)
		SetKXAckOrUnackInvoker(KXTypes.KX3, False)
	End Sub

	Private Sub NumUpDownRedButtonPushDelay_ValueChanged(sender As Object, e As EventArgs) Handles NumUpDownRedButtonPushDelay.ValueChanged

		KX4Out.RedButtonPushAlarmDelay = CInt(NumUpDownRedButtonPushDelay.Value)
		SetKXAckOrUnackInvoker(KXTypes.KX4, False)
	End Sub

	Private Sub txtPassword_TextChanged(sender As Object, e As EventArgs) Handles txtNewPassword.TextChanged

		' The password is copied as typed on every keystroke, and KX1 is reported after each one.
		KX1Out.Password = txtNewPassword.Text
		SetKXAckOrUnackInvoker(KXTypes.KX1, False)
	End Sub

	Private Sub txtSMSDestination_TextChanged(sender As Object, e As EventArgs) Handles txtSMSDestination.TextChanged

		' Clearing the destination also blanks the KX3 alarm-SMS fields and the SMS type, and
		' unchecks plain text. This switches SMS sending off as a group.
		If txtSMSDestination.Text = "" Then
			KX2Out.SMSDestination1 = "%"
			KX3Out.SendAlarmSMS = ""
			KX3Out.SMSAck = ""
			KX3Out.SMSAckDelay = ""
			KX3Out.SMSAckTrials = ""
			KX2Out.SMSType = ""
			ChkPlaintextSMS.Checked = False
		Else
			' A non-empty destination turns alarm SMS on with "1". SMSAck, SMSAckDelay and
			' SMSAckTrials are not restored here, so they stay "" after a clear until some other
			' code sets them.
			KX2Out.SMSDestination1 = txtSMSDestination.Text
			KX3Out.SendAlarmSMS = "1"

			' Plain text selects type "1" and anything else selects "0". The type is only set
			' while a destination exists.
			If ChkPlaintextSMS.Checked Then KX2Out.SMSType = "1" Else KX2Out.SMSType = "0"
		End If
		' Both records are reported because this handler may have changed fields in KX2 and KX3.
		SetKXAckOrUnackInvoker(KXTypes.KX2, False)
		SetKXAckOrUnackInvoker(KXTypes.KX3, False)
	End Sub

	''' <summary>
	''' One handler serves all eight mute checkboxes. It rebuilds the whole mask from every box each
	''' time, so the stored mask always matches the boxes, whichever one changed.
	''' </summary>
	Private Sub ChkAlarmMuteCheckedChange(sender As Object, e As EventArgs) _
		Handles ChkMuteTimeAlarm.CheckedChanged, ChkMuteTiltAlarm.CheckedChanged,
		ChkMuteSOSAlarm.CheckedChanged, ChkMuteRedButtonAlarm.CheckedChanged,
		ChkMuteNonMotionAlarm.CheckedChanged, ChkMuteLossAlarm.CheckedChanged,
		ChkMuteGeofencingAlarm.CheckedChanged, ChkMuteCrashAlarm.CheckedChanged

		' Starts at 0, so with no box checked the record gets a mask of 0.
		Dim MutingBitmask As Integer

		' Each box adds a distinct power of two (bits 8–11 and 21–24), so adding works the same as
		' a bitwise Or. For example, Red Button plus SOS gives 256 + 2097152 = 2097408. All eight
		' checked gives 31461120.
		If ChkMuteRedButtonAlarm.Checked = True Then MutingBitmask += 256	'0000000000000000000100000000: Red Button Alarm
		If ChkMuteTimeAlarm.Checked = True Then MutingBitmask += 512		'0000000000000000001000000000: Shift Time Up Alarm
		If ChkMuteNonMotionAlarm.Checked = True Then MutingBitmask += 1024	'0000000000000000010000000000: No Motion Alarm
		If ChkMuteTiltAlarm.Checked = True Then MutingBitmask += 2048		'0000000000000000100000000000: Tilt Alarm
		If ChkMuteSOSAlarm.Checked = True Then MutingBitmask += 2097152	'0000001000000000000000000000: SOS Alarm
		If ChkMuteGeofencingAlarm.Checked = True Then MutingBitmask += 4194304	'0000010000000000000000000000: Geofencing
		If ChkMuteCrashAlarm.Checked = True Then MutingBitmask += 8388608	'0000100000000000000000000000: Crash Alarm
		If ChkMuteLossAlarm.Checked = True Then MutingBitmask += 16777216	'0001000000000000000000000000: Loss Alarm

		KX4Out.MuteOnAlarmBitmask = MutingBitmask
		SetKXAckOrUnackInvoker(KXTypes.KX4, False)
	End Sub

	Private Sub BtnAlarmRoutingMinimal_Click(sender As Object, e As EventArgs) Handles BtnAlarmRoutingMinimal.Click
		' The minimal preset is applied by SetAllKXCToMinimal rather than by setting checkboxes
		' here.
		SetAllKXCToMinimal()

		' Moving the selection away and back makes SelectedIndexChanged fire for index 0 even if
		' it was already selected, because setting the same index raises no event. ListBox1 must
		' hold at least six items or this line throws.
		ListBox1.SelectedIndex = 5
		ListBox1.SelectedIndex = 0
	End Sub

	Private Sub BtnAlarmRoutingMaximal_Click(sender As Object, e As EventArgs) Handles BtnAlarmRoutingMaximal.Click
		' The maximal preset works only through the routing checkboxes, so any record update
		' depends on their CheckedChanged handling. A box that is already checked raises no event
		' when it is set to True again.
		ChkRouteAlarmReset.Checked = True
		ChkRouteBat20Percent.Checked = True
		ChkRouteBeaconBatLow.Checked = True
		ChkRouteBlackButton.Checked = True
		ChkRouteCrashAlarm.Checked = True
		ChkRouteDeviceInCharger.Checked = True
		ChkRouteDeviceLost.Checked = True
		ChkRouteDeviceOff.Checked = True
		ChkRouteDeviceOn.Checked = True
		ChkRouteDeviceOutOfCharger.Checked = True
		ChkRouteEscapeAlarm.Checked = True
		ChkRouteGeofencing.Checked = True
		ChkRouteGreenButton.Checked = True
		ChkRouteLifecheck.Checked = True
		ChkRouteNoMotionAlarm.Checked = True
		ChkRoutePanicButton.Checked = True
		ChkRouteRedButtonAlarm.Checked = True
		ChkRouteSensorTestFailed.Checked = True
		ChkRouteShaloshBatEmpty.Checked = True
		ChkRouteSOSDialed.Checked = True
		ChkRouteTiltAlarm.Checked = True
		ChkRouteTimeAlarm.Checked = True
		ChkRouteWatchmenMode.Checked = True
		' The lifecheck box at the end belongs to the same preset, so all twenty-four boxes listed
		' here end up checked.
		ChkReppollinoLifecheck.Checked = True
	End Sub

End Class
