' Keeps the outgoing handset configuration in step with the phonebook tab, field by field, as the
' user edits it. The voice-priority up-downs write slot values into KXVCOut, and the class text
' boxes write into KXDOut. The green-button and black-button check box groups each keep at most
' one box ticked and store its slot number, 1 to 16, in KXVCOut. Every blank, zero or cleared
' input is stored as "%". Each handler ends by calling SetKXAckOrUnackInvoker with the matching
' KXTypes value and False, after its field has been written.
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Phonebook Tab Functions (NumericUpDowns)"
	''' <summary>
	''' One handler serves all sixteen priority up-downs and picks the target field by control name,
	''' so a renamed control is silently ignored.
	''' </summary>
	Private Sub PhonebookVoicePrioUpDownChanged(sender As Object, e As EventArgs) _
		Handles UpDownPrioVoice1.ValueChanged, UpDownPrioVoice2.ValueChanged, UpDownPrioVoice3.ValueChanged, UpDownPrioVoice4.ValueChanged, UpDownPrioVoice5.ValueChanged, UpDownPrioVoice6.ValueChanged, UpDownPrioVoice7.ValueChanged, UpDownPrioVoice8.ValueChanged, UpDownPrioVoice9.ValueChanged, UpDownPrioVoice10.ValueChanged, UpDownPrioVoice11.ValueChanged, UpDownPrioVoice12.ValueChanged, UpDownPrioVoice13.ValueChanged, UpDownPrioVoice14.ValueChanged, UpDownPrioVoice15.ValueChanged, UpDownPrioVoice16.ValueChanged

		' Raises an exception if this handler is ever wired to a control that is not a
		' NumericUpDown.
		Dim CurrentNumericUpDown As NumericUpDown = CType(sender, NumericUpDown)
		Dim FrequencyString As String
		' CStr turns the Decimal value into text using the current culture, so 12 becomes "12";
		' with DecimalPlaces above zero it could produce a value such as "3.5" or "3,5".
		FrequencyString = CStr(CurrentNumericUpDown.Value)

		' A value of 0 means the slot has no priority and is sent as "%". For example, 0 becomes
		' "0" and then "%", while 7 stays "7".
		If FrequencyString = "0" Then
			FrequencyString = "%"
		End If

		' Called before the new value is stored, with the control itself, so it sees the up-down's
		' current value but the slot field still holds its previous value.
		CheckIfVoicePrioAlreadyExists(CurrentNumericUpDown)

		' The sixteen names are split over three Select blocks (1–5, 6–10, 11–16). At most one
		' case matches across all three, so exactly one PrioRedPhoneSlot field is written for a
		' known name.
		Select Case CurrentNumericUpDown.Name
			Case "UpDownPrioVoice1"
				KXVCOut.PrioRedPhoneSlot1 = FrequencyString
			Case "UpDownPrioVoice2"
				KXVCOut.PrioRedPhoneSlot2 = FrequencyString
			Case "UpDownPrioVoice3"
				KXVCOut.PrioRedPhoneSlot3 = FrequencyString
			Case "UpDownPrioVoice4"
				KXVCOut.PrioRedPhoneSlot4 = FrequencyString
			Case "UpDownPrioVoice5"
				KXVCOut.PrioRedPhoneSlot5 = FrequencyString
			Case Else
				'Do Nothing
		End Select

		Select Case CurrentNumericUpDown.Name
			Case "UpDownPrioVoice6"
				KXVCOut.PrioRedPhoneSlot6 = FrequencyString
			Case "UpDownPrioVoice7"
				KXVCOut.PrioRedPhoneSlot7 = FrequencyString
			Case "UpDownPrioVoice8"
				KXVCOut.PrioRedPhoneSlot8 = FrequencyString
			Case "UpDownPrioVoice9"
				KXVCOut.PrioRedPhoneSlot9 = FrequencyString
			Case "UpDownPrioVoice10"
				KXVCOut.PrioRedPhoneSlot10 = FrequencyString
			Case Else
				'Do Nothing
		End Select

		Select Case CurrentNumericUpDown.Name
			Case "UpDownPrioVoice11"
				KXVCOut.PrioRedPhoneSlot11 = FrequencyString
			Case "UpDownPrioVoice12"
				KXVCOut.PrioRedPhoneSlot12 = FrequencyString
			Case "UpDownPrioVoice13"
				KXVCOut.PrioRedPhoneSlot13 = FrequencyString
			Case "UpDownPrioVoice14"
				KXVCOut.PrioRedPhoneSlot14 = FrequencyString
			Case "UpDownPrioVoice15"
				KXVCOut.PrioRedPhoneSlot15 = FrequencyString
			Case "UpDownPrioVoice16"
				KXVCOut.PrioRedPhoneSlot16 = FrequencyString
			Case Else
				'Do Nothing
		End Select

		' Called on every value change, including changes back to zero.
		SetKXAckOrUnackInvoker(KXTypes.KXVC, False)
	End Sub
#End Region

#Region "Phonebook Tab Functions (Textboxes)"
	''' <summary>
	''' A cleared box is stored as "%" rather than an empty string. Text made only of spaces is not
	''' empty and is stored unchanged.
	''' </summary>
	Private Sub TxtClassInformation_TextChanged(sender As Object, e As EventArgs) Handles TxtClassInformation.TextChanged
		If TxtClassInformation.Text <> "" Then
			KXDOut.TextClassInformation = TxtClassInformation.Text
		Else
			KXDOut.TextClassInformation = "%"
		End If
		SetKXAckOrUnackInvoker(KXTypes.KXD, False)
	End Sub

	''' <summary>
	''' Same rule as the class-information box: an empty Text becomes "%" in KXDOut, and KXD is
	''' passed to SetKXAckOrUnackInvoker.
	''' </summary>
	Private Sub TxtClassAutomaticAlarmsAccidents_TextChanged(sender As Object, e As EventArgs) Handles TxtClassAutomaticAlarmsAccidents.TextChanged
		If TxtClassAutomaticAlarmsAccidents.Text <> "" Then
			KXDOut.TextClassAutomaticAlarmsAccidents = TxtClassAutomaticAlarmsAccidents.Text
		Else
			KXDOut.TextClassAutomaticAlarmsAccidents = "%"
		End If
		SetKXAckOrUnackInvoker(KXTypes.KXD, False)
	End Sub

	''' <summary>
	''' Same empty-to-"%" rule, written to TextClassAutomaticAlarmsHoldups.
	''' </summary>
	Private Sub TxtClassAutomaticAlarmsHoldups_TextChanged(sender As Object, e As EventArgs) Handles TxtClassAutomaticAlarmsHoldups.TextChanged
		If TxtClassAutomaticAlarmsHoldups.Text <> "" Then
			KXDOut.TextClassAutomaticAlarmsHoldups = TxtClassAutomaticAlarmsHoldups.Text
		Else
			KXDOut.TextClassAutomaticAlarmsHoldups = "%"
		End If
		SetKXAckOrUnackInvoker(KXTypes.KXD, False)
	End Sub

	''' <summary>
	''' Same empty-to-"%" rule, written to TextClassWantedAlarmsAccidents.
	''' </summary>
	Private Sub TxtClassWantedAlarmsAccidents_TextChanged(sender As Object, e As EventArgs) Handles TxtClassWantedAlarmsAccidents.TextChanged
		If TxtClassWantedAlarmsAccidents.Text <> "" Then
			KXDOut.TextClassWantedAlarmsAccidents = TxtClassWantedAlarmsAccidents.Text
		Else
			KXDOut.TextClassWantedAlarmsAccidents = "%"
		End If
		SetKXAckOrUnackInvoker(KXTypes.KXD, False)
	End Sub

	''' <summary>
	''' Same empty-to-"%" rule, written to TextClassWantedAlarmsHoldups.
	''' </summary>
	Private Sub TxtClassWantedAlarmsHoldups_TextChanged(sender As Object, e As EventArgs) Handles TxtClassWantedAlarmsHoldups.TextChanged
		If TxtClassWantedAlarmsHoldups.Text <> "" Then
			KXDOut.TextClassWantedAlarmsHoldups = TxtClassWantedAlarmsHoldups.Text
		Else
			KXDOut.TextClassWantedAlarmsHoldups = "%"
		End If
		SetKXAckOrUnackInvoker(KXTypes.KXD, False)
	End Sub
#End Region

#Region "Phonebook Tab Functions (GreenButtonCheckboxes)"
	''' <summary>
	''' Makes the sixteen boxes behave like a radio group by clearing every ticked box except the
	''' sender. It always returns True, and both callers discard the result.
	''' </summary>
	Private Function UncheckOtherCheckboxes(ByVal SenderCheckbox As CheckBox, CheckboxToCheck1 As CheckBox, CheckboxToCheck2 As CheckBox, CheckboxToCheck3 As CheckBox, CheckboxToCheck4 As CheckBox, CheckboxToCheck5 As CheckBox, CheckboxToCheck6 As CheckBox, CheckboxToCheck7 As CheckBox, CheckboxToCheck8 As CheckBox, CheckboxToCheck9 As CheckBox, CheckboxToCheck10 As CheckBox, CheckboxToCheck11 As CheckBox, CheckboxToCheck12 As CheckBox, CheckboxToCheck13 As CheckBox, CheckboxToCheck14 As CheckBox, CheckboxToCheck15 As CheckBox, CheckboxToCheck16 As CheckBox) As Object
		' And evaluates both sides. Setting Checked to False raises CheckedChanged on that box, so
		' the group's handler runs again, nested, for the box being cleared.
		If CheckboxToCheck1.Checked = True And CheckboxToCheck1.Name IsNot SenderCheckbox.Name Then CheckboxToCheck1.Checked = False
		If CheckboxToCheck2.Checked = True And CheckboxToCheck2.Name IsNot SenderCheckbox.Name Then CheckboxToCheck2.Checked = False
		If CheckboxToCheck3.Checked = True And CheckboxToCheck3.Name IsNot SenderCheckbox.Name Then CheckboxToCheck3.Checked = False
		If CheckboxToCheck4.Checked = True And CheckboxToCheck4.Name IsNot SenderCheckbox.Name Then CheckboxToCheck4.Checked = False
		If CheckboxToCheck5.Checked = True And CheckboxToCheck5.Name IsNot SenderCheckbox.Name Then CheckboxToCheck5.Checked = False
		If CheckboxToCheck6.Checked = True And CheckboxToCheck6.Name IsNot SenderCheckbox.Name Then CheckboxToCheck6.Checked = False
		If CheckboxToCheck7.Checked = True And CheckboxToCheck7.Name IsNot SenderCheckbox.Name Then CheckboxToCheck7.Checked = False
		If CheckboxToCheck8.Checked = True And CheckboxToCheck8.Name IsNot SenderCheckbox.Name Then CheckboxToCheck8.Checked = False
		If CheckboxToCheck9.Checked = True And CheckboxToCheck9.Name IsNot SenderCheckbox.Name Then CheckboxToCheck9.Checked = False
		If CheckboxToCheck10.Checked = True And CheckboxToCheck10.Name IsNot SenderCheckbox.Name Then CheckboxToCheck10.Checked = False
		If CheckboxToCheck11.Checked = True And CheckboxToCheck11.Name IsNot SenderCheckbox.Name Then CheckboxToCheck11.Checked = False
		If CheckboxToCheck12.Checked = True And CheckboxToCheck12.Name IsNot SenderCheckbox.Name Then CheckboxToCheck12.Checked = False
		If CheckboxToCheck13.Checked = True And CheckboxToCheck13.Name IsNot SenderCheckbox.Name Then CheckboxToCheck13.Checked = False
		If CheckboxToCheck14.Checked = True And CheckboxToCheck14.Name IsNot SenderCheckbox.Name Then CheckboxToCheck14.Checked = False
		If CheckboxToCheck15.Checked = True And CheckboxToCheck15.Name IsNot SenderCheckbox.Name Then CheckboxToCheck15.Checked = False
		If CheckboxToCheck16.Checked = True And CheckboxToCheck16.Name IsNot SenderCheckbox.Name Then CheckboxToCheck16.Checked = False
		Return True
	End Function

	''' <summary>
	''' Fires both when the user ticks a box and when UncheckOtherCheckboxes clears one, so a single
	''' click can run this handler twice.
	''' </summary>
	Private Sub PhonebookVoiceCheckGreenButtonChanged(sender As Object, e As EventArgs) Handles ChkGreenButton1.CheckedChanged, ChkGreenButton2.CheckedChanged, ChkGreenButton3.CheckedChanged, ChkGreenButton4.CheckedChanged, ChkGreenButton5.CheckedChanged, ChkGreenButton6.CheckedChanged, ChkGreenButton7.CheckedChanged, ChkGreenButton8.CheckedChanged, ChkGreenButton9.CheckedChanged, ChkGreenButton10.CheckedChanged, ChkGreenButton11.CheckedChanged, ChkGreenButton12.CheckedChanged, ChkGreenButton13.CheckedChanged, ChkGreenButton14.CheckedChanged, ChkGreenButton15.CheckedChanged, ChkGreenButton16.CheckedChanged
		Dim NewCheckbox As CheckBox = CType(sender, CheckBox)
		' Clearing the other boxes must happen before the Select below. Take box 3 ticked and the
		' user ticking box 7: the nested call for box 3 writes "%" to SlotGreen first, then this
		' call writes "7". If the order were reversed, "%" would overwrite "7".
		If NewCheckbox.Checked = True Then
			UncheckOtherCheckboxes(NewCheckbox, ChkGreenButton1, ChkGreenButton2, ChkGreenButton3, ChkGreenButton4, ChkGreenButton5, ChkGreenButton6, ChkGreenButton7, ChkGreenButton8, ChkGreenButton9, ChkGreenButton10, ChkGreenButton11, ChkGreenButton12, ChkGreenButton13, ChkGreenButton14, ChkGreenButton15, ChkGreenButton16)

		End If
		' Only the sender's own box decides SlotGreen. A ticked box stores its number as text from
		' "1" to "16"; a cleared box stores "%".
		Select Case NewCheckbox.Name
			Case "ChkGreenButton1"
				' Unticking the currently selected box leaves no green slot, so SlotGreen becomes
				' "%".
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "1"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton2"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "2"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton3"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "3"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton4"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "4"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton5"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "5"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton6"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "6"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton7"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "7"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton8"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "8"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton9"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "9"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton10"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "10"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton11"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "11"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton12"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "12"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton13"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "13"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton14"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "14"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton15"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "15"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case "ChkGreenButton16"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotGreen = "16"
				Else
					KXVCOut.SlotGreen = "%"
				End If
			Case Else
				'Do Nothing
		End Select
		' Runs once per handler call, so switching from one box to another calls it twice: once
		' from the nested uncheck and once here.
		SetKXAckOrUnackInvoker(KXTypes.KXVC, False)
	End Sub
#End Region

#Region "Phonebook Tab Functions (BlackButtonCheckboxes)"
	''' <summary>
	''' Works like the green-button handler but writes SlotBlack, and first warns when the lifecheck
	''' setting is not at index 0.
	''' </summary>
	Private Sub PhonebookVoiceCheckBlackButtonChanged(sender As Object, e As EventArgs) Handles ChkBlackButton1.CheckedChanged, ChkBlackButton2.CheckedChanged, ChkBlackButton3.CheckedChanged, ChkBlackButton4.CheckedChanged, ChkBlackButton5.CheckedChanged, ChkBlackButton6.CheckedChanged, ChkBlackButton7.CheckedChanged, ChkBlackButton8.CheckedChanged, ChkBlackButton9.CheckedChanged, ChkBlackButton10.CheckedChanged, ChkBlackButton11.CheckedChanged, ChkBlackButton12.CheckedChanged, ChkBlackButton13.CheckedChanged, ChkBlackButton14.CheckedChanged, ChkBlackButton15.CheckedChanged, ChkBlackButton16.CheckedChanged
		Dim NewCheckbox As CheckBox = CType(sender, CheckBox)
		' The warning appears for any index other than 0, including -1 when nothing is selected.
		' It only informs the user: the tick still stands and the slot is still stored.
		If NewCheckbox.Checked = True AndAlso Not cbxManualLifecheck.SelectedIndex = 0 Then
			MessageBox.Show(My.Resources.Resources.strAttentionBlackButtonManualLifecheck, My.Resources.Resources.strAttention)
		End If
		' As with the green group, the other boxes are cleared before the Select so the nested
		' handler's "%" is overwritten by this box's number.
		If NewCheckbox.Checked = True Then
			UncheckOtherCheckboxes(NewCheckbox, ChkBlackButton1, ChkBlackButton2, ChkBlackButton3, ChkBlackButton4, ChkBlackButton5, ChkBlackButton6, ChkBlackButton7, ChkBlackButton8, ChkBlackButton9, ChkBlackButton10, ChkBlackButton11, ChkBlackButton12, ChkBlackButton13, ChkBlackButton14, ChkBlackButton15, ChkBlackButton16)
		End If
		' Maps the sender's name to its slot. For example, ticking ChkBlackButton12 stores "12",
		' and unticking it stores "%".
		Select Case NewCheckbox.Name
			Case "ChkBlackButton1"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "1"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton2"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "2"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton3"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "3"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton4"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "4"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton5"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "5"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton6"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "6"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton7"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "7"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton8"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "8"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton9"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "9"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton10"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "10"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton11"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "11"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton12"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "12"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton13"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "13"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton14"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "14"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton15"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "15"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case "ChkBlackButton16"
				If NewCheckbox.Checked = True Then
					KXVCOut.SlotBlack = "16"
				Else
					KXVCOut.SlotBlack = "%"
				End If
			Case Else
				'Do Nothing
		End Select
		' Called after SlotBlack is final for this event, the same as the green-button handler
		' does for SlotGreen.
		SetKXAckOrUnackInvoker(KXTypes.KXVC, False)
	End Sub
#End Region

End Class
