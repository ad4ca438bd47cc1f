' Event handlers of the main form copy settings from its controls into the outgoing objects
' KX2Out, KX4Out and KXBOut, then pass the matching KXTypes value with False to
' SetKXAckOrUnackInvoker. Other handlers keep checkboxes tied together: Eco Plus checks Eco, Eco
' checks the advanced phonebook, choosing ISM checks all of them, and the panic-button combo and
' ChkKeepISMOn set each other. Setting Checked or SelectedIndex from code raises that control's
' change event again whenever the value actually changes, so these handlers often run nested
' inside one another. Two functions paint a priority control red when another control of its group
' holds the same non-zero value, and SetAllPriosToZero clears every priority control.
Imports System.Security.Permissions
Imports System.Timers
Imports System.Management
Imports System.Data.SqlClient


Partial Public Class MainForm
    Inherits Form


    ''' <summary>
    ''' Copies the spinner's Decimal Value straight into KX4Out, then passes KXTypes.KX4 with False
    ''' to SetKXAckOrUnackInvoker; the panic-button and SOS handlers below follow the same
    ''' write-then-call order.
    ''' </summary>
    Private Sub NumUpDownAutomaticSwitchon_ValueChanged(sender As Object, e As EventArgs) Handles NumUpDownAutomaticSwitchon.ValueChanged
        KX4Out.AutomaticSwitchOnTime = NumUpDownAutomaticSwitchon.Value
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    ''' <summary>
    ''' Stores the selected index, which is -1 when nothing is selected, and keeps ChkKeepISMOn in
    ''' step: index 0 clears it and any other index sets it. Setting Checked raises
    ''' ChkKeepISMOn_CheckedChanged only if the value changes, and that handler writes
    ''' ReactToPanicButtons again. For example, choosing index 2 while the box is unchecked writes 2
    ''' here, then the nested call overwrites it with "2".
    ''' </summary>
    Private Sub CbxReactToPanicButtons_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxReactToPanicButtons.SelectedIndexChanged
        KXBOut.ReactToPanicButtons = CbxReactToPanicButtons.SelectedIndex
        If CbxReactToPanicButtons.SelectedIndex = 0 Then
            ChkKeepISMOn.Checked = False
        Else
            ChkKeepISMOn.Checked = True
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    ''' <summary>
    ''' Keeps a two-way link with CbxReactToPanicButtons: checking forces a non-zero index and
    ''' unchecking forces index 0. Here the value is written as the strings "1", "2" or "0", whereas
    ''' the combo handler writes the integer index; the KXB block is passed on at the end whichever
    ''' branch ran.
    ''' </summary>
    Private Sub ChkKeepISMOn_CheckedChanged(sender As Object, e As EventArgs) Handles ChkKeepISMOn.CheckedChanged
        If ChkKeepISMOn.Checked Then
            ' Index 0 is the one combo state that clears this box, so checking moves the combo to
            ' 1. That assignment raises CbxReactToPanicButtons_SelectedIndexChanged, which writes
            ' 1 and calls SetKXAckOrUnackInvoker before control returns here. The next test then
            ' also matches index 1 and writes "1" again.
            If CbxReactToPanicButtons.SelectedIndex = 0 Then
                CbxReactToPanicButtons.SelectedIndex = 1
                KXBOut.ReactToPanicButtons = "1"
            End If
            If CbxReactToPanicButtons.SelectedIndex = 1 Then
                KXBOut.ReactToPanicButtons = "1"
            End If
            ' An index of -1 (no selection) matches none of the three tests, so
            ' ReactToPanicButtons keeps whatever the combo handler last wrote.
            If CbxReactToPanicButtons.SelectedIndex = 2 Then
                KXBOut.ReactToPanicButtons = "2"
            End If
        Else
            ' Writes "0" before moving the combo. When the combo is already at 0, the assignment
            ' below raises no event. Otherwise the combo handler runs and sets this box to False,
            ' which is already its value, so no further nesting happens.
            KXBOut.ReactToPanicButtons = "0"
            CbxReactToPanicButtons.SelectedIndex = 0
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    ''' <summary>
    ''' Stores the raw SelectedIndex, which is -1 when nothing is selected; unlike
    ''' ReactToPanicButtons, this setting has no linked checkbox.
    ''' </summary>
    Private Sub CbxHowToReactToPanicButtons_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxHowToReactToPanicButtons.SelectedIndexChanged
        KXBOut.HowToReactToPanicButtons = CbxHowToReactToPanicButtons.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    ''' <summary>
    ''' Encodes the checkbox as 1 or 0 for the KXB block.
    ''' </summary>
    Private Sub ChkForwardPanicButtonBatteryEmpty_CheckedChanged(sender As Object, e As EventArgs) Handles ChkForwardPanicButtonBatteryEmpty.CheckedChanged
        If ChkForwardPanicButtonBatteryEmpty.Checked Then
            KXBOut.ForwardPanicButtonBatteryEmpty = 1
        Else
            KXBOut.ForwardPanicButtonBatteryEmpty = 0
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    ''' <summary>
    ''' An empty box is stored as the single character "%" rather than as an empty string; any other
    ''' text, including spaces, is copied unchanged. TxtPanicSerial2 to TxtPanicSerial5 repeat this
    ''' for PanicButtonSerNumber2 to 5.
    ''' </summary>
    Private Sub TxtPanicSerial1_TextChanged(sender As Object, e As EventArgs) Handles TxtPanicSerial1.TextChanged
        If TxtPanicSerial1.Text = "" Then
            KXBOut.PanicButtonSerNumber1 = "%"
        Else
            KXBOut.PanicButtonSerNumber1 = TxtPanicSerial1.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    Private Sub TxtPanicSerial2_TextChanged(sender As Object, e As EventArgs) Handles TxtPanicSerial2.TextChanged
        If TxtPanicSerial2.Text = "" Then
            KXBOut.PanicButtonSerNumber2 = "%"
        Else
            KXBOut.PanicButtonSerNumber2 = TxtPanicSerial2.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    Private Sub TxtPanicSerial3_TextChanged(sender As Object, e As EventArgs) Handles TxtPanicSerial3.TextChanged
        If TxtPanicSerial3.Text = "" Then
            KXBOut.PanicButtonSerNumber3 = "%"
        Else
            KXBOut.PanicButtonSerNumber3 = TxtPanicSerial3.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    Private Sub TxtPanicSerial4_TextChanged(sender As Object, e As EventArgs) Handles TxtPanicSerial4.TextChanged
        If TxtPanicSerial4.Text = "" Then
            KXBOut.PanicButtonSerNumber4 = "%"
        Else
            KXBOut.PanicButtonSerNumber4 = TxtPanicSerial4.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub

    Private Sub TxtPanicSerial5_TextChanged(sender As Object, e As EventArgs) Handles TxtPanicSerial5.TextChanged
        If TxtPanicSerial5.Text = "" Then
            KXBOut.PanicButtonSerNumber5 = "%"
        Else
            KXBOut.PanicButtonSerNumber5 = TxtPanicSerial5.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXB, False)
    End Sub


    ''' <summary>
    ''' Switches the form between the advanced phonebook and the single-number fields. Checked
    ''' enables the phonebook group and voice-box detection, and locks the red, green and black
    ''' button numbers, the alternative and SOS numbers, the SMS destination and the plain-text SMS
    ''' controls. Unchecked reverses every one of these states.
    ''' </summary>
    Private Sub ChkUseAdvPhonebook_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUseAdvPhonebook.CheckedChanged

        If ChkUseAdvPhonebook.Checked Then
            grpBoxAdvPhonebook1.Enabled = True

            txtRedbuttonVoicecall.Enabled = False
            txtGreenbuttonVoicecall.Enabled = False
            txtBlackbuttonVoicecall.Enabled = False
            txtVoiceAlternativeNumber.Enabled = False
            txtSMSDestination.Enabled = False
            txtSOSCall.Enabled = False

            cbxPlainTextSMSLanguage.Enabled = False
            ChkPlaintextSMS.Enabled = False
            GrpVoiceBoxDetection.Enabled = True

        Else
            ' While ChkDeviceIsEco is checked, the phonebook may not be turned off. Setting
            ' Checked back to True re-enters this handler, whose checked branch restores the
            ' enabled states. Exit Sub then keeps the unchecked branch below from undoing them
            ' once the nested call returns.
            If ChkDeviceIsEco.Checked Then
                ChkUseAdvPhonebook.Checked = True
                Exit Sub
            End If
            grpBoxAdvPhonebook1.Enabled = False
            GrpVoiceBoxDetection.Enabled = False
            cbxPlainTextSMSLanguage.Enabled = True
            ChkPlaintextSMS.Enabled = True
            txtRedbuttonVoicecall.Enabled = True
            txtGreenbuttonVoicecall.Enabled = True
            txtBlackbuttonVoicecall.Enabled = True
            txtVoiceAlternativeNumber.Enabled = True
            txtSMSDestination.Enabled = True
            txtSOSCall.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The plain-text beacon group is enabled exactly when the checkbox is checked.
    ''' </summary>
    Private Sub ChkUsePlaintextBeacons_CheckedChanged(sender As Object, e As EventArgs) Handles chkUsePlaintextBeacons.CheckedChanged
        If chkUsePlaintextBeacons.Checked Then
            grpBoxPlainTextBeacons.Enabled = True
        Else
            grpBoxPlainTextBeacons.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enforces the chain Eco Plus implies Eco, and Eco implies advanced phonebook. If Eco Plus is
    ''' checked, an attempt to clear Eco sets it back to True, which re-enters this handler. Each
    ''' pass then checks ChkUseAdvPhonebook, which raises that control's handler only if it was
    ''' unchecked.
    ''' </summary>
    Private Sub ChkDeviceIsEco_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDeviceIsEco.CheckedChanged
        If ChkDeviceIsEcoPlus.Checked Then
            'make sure Eco Ausstattung and Eco Plus Ausstattung are always checked at the same time
            ChkDeviceIsEco.Checked = True
        End If
        If ChkDeviceIsEco.Checked Then
            'make sure Eco Ausstattung and Advanced Phonebook are always checked at the same time
            ChkUseAdvPhonebook.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Checking Eco Plus checks Eco and the advanced phonebook, each raising its own handler when
    ''' it changes. It also enables the SMS template, alarm muting, plain-text beacons 11 to 16, the
    ''' spam filter, automatic switch-on, the panic-button group, and the escape interval and
    ''' timeout. Unchecking only disables those controls; Eco and the advanced phonebook stay
    ''' checked.
    ''' </summary>
    Private Sub ChkDeviceIsEcoPlus_CheckedChanged(sender As Object, e As EventArgs) Handles ChkDeviceIsEcoPlus.CheckedChanged
        If ChkDeviceIsEcoPlus.Checked Then
            'make sure Eco Ausstattung and Eco Plus Ausstattung are always checked at the same time
            ChkDeviceIsEco.Checked = True
            TxtSMSTemplate.Enabled = True
            GrpAlarmMuting.Enabled = True
            txtPlainTextBeacon11ID.Enabled = True
            txtPlainTextBeacon11Plaintext.Enabled = True
            txtPlainTextBeacon12ID.Enabled = True
            txtPlainTextBeacon12Plaintext.Enabled = True
            txtPlainTextBeacon13ID.Enabled = True
            txtPlainTextBeacon13Plaintext.Enabled = True
            txtPlainTextBeacon14ID.Enabled = True
            txtPlainTextBeacon14Plaintext.Enabled = True
            txtPlainTextBeacon15ID.Enabled = True
            txtPlainTextBeacon15Plaintext.Enabled = True
            txtPlainTextBeacon16ID.Enabled = True
            txtPlainTextBeacon16Plaintext.Enabled = True
            FlowLayoutPanel33.Enabled = True
            ListBox1.Enabled = True
            CbxVoiceCallSpamFilter.Enabled = True
            ChkDeviceIsEco.Checked = True
            ChkUseAdvPhonebook.Checked = True
            NumUpDownAutomaticSwitchon.Enabled = True
            GrpPlaceholderR.Enabled = True
            GrpPanicButton.Enabled = True
            UpDownEscapeInterval.Enabled = True
            UpDownEscapeTimeout.Enabled = True
        Else
            TxtSMSTemplate.Enabled = False
            GrpAlarmMuting.Enabled = False
            txtPlainTextBeacon11ID.Enabled = False
            txtPlainTextBeacon11Plaintext.Enabled = False
            txtPlainTextBeacon12ID.Enabled = False
            txtPlainTextBeacon12Plaintext.Enabled = False
            txtPlainTextBeacon13ID.Enabled = False
            txtPlainTextBeacon13Plaintext.Enabled = False
            txtPlainTextBeacon14ID.Enabled = False
            txtPlainTextBeacon14Plaintext.Enabled = False
            txtPlainTextBeacon15ID.Enabled = False
            txtPlainTextBeacon15Plaintext.Enabled = False
            txtPlainTextBeacon16ID.Enabled = False
            txtPlainTextBeacon16Plaintext.Enabled = False
            FlowLayoutPanel33.Enabled = False
            ListBox1.Enabled = False
            CbxVoiceCallSpamFilter.Enabled = False
            NumUpDownAutomaticSwitchon.Enabled = False
            GrpPlaceholderR.Enabled = False
            GrpPanicButton.Enabled = False
            UpDownEscapeInterval.Enabled = False
            UpDownEscapeTimeout.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 rounds a Decimal to the nearest integer with ties going to the even number,
    ''' so 2.5 would be stored as 2 and 3.5 as 4; whole values pass through unchanged.
    ''' </summary>
    Private Sub UpdownSOSEscalate_ValueChangeg(sender As Object, e As EventArgs) Handles UpDownSOSEscalate.ValueChanged
        KX2Out.MaxDelayForSOSEscalation = Convert.ToInt32(UpDownSOSEscalate.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    ''' <summary>
    ''' Selecting ISM checks the phonebook, plain-text beacons, Eco and Eco Plus boxes, each raising
    ''' its handler if it changes, and disables BtnSendConfigAll. Clearing the button only
    ''' re-enables BtnSendConfigAll; the other checkboxes stay as they are. SaveSetting persists the
    ''' choice as "1" or "0" under the UseISM key in the application's Settings section of the
    ''' current user's registry area for Visual Basic programs.
    ''' </summary>
    Private Sub RadBtnUseISM_CheckedChanged(sender As Object, e As EventArgs) Handles RadBtnUseISM.CheckedChanged
        If RadBtnUseISM.Checked = True Then
            ChkUseAdvPhonebook.Checked = True
            chkUsePlaintextBeacons.Checked = True
            ChkDeviceIsEco.Checked = True
            ChkDeviceIsEcoPlus.Checked = True
            BtnSendConfigAll.Enabled = False
            SaveSetting(myAppname, "Settings", "UseISM", "1")
        Else
            BtnSendConfigAll.Enabled = True
            SaveSetting(myAppname, "Settings", "UseISM", "0")
        End If
    End Sub

    ''' <summary>
    ''' Returns True and paints the control red as soon as another SMS-priority control, or the TCP,
    ''' HTTP or ISM gateway priority, holds the same value. The comparisons run in a fixed order and
    ''' stop at the first match, and zero is never a duplicate. Only the control passed in is
    ''' recoloured, never the one it collides with. Example: with UpDownPrioSMS3 and UpDownPrioSMS7
    ''' both at 2, checking SMS7 matches at SMS3 and returns True, while SMS3 keeps its colour until
    ''' it is checked itself.
    ''' </summary>
    Private Function CheckIfSMSPrioAlreadyExists(SenderObject As NumericUpDown) As Boolean


        If SenderObject.Value = 0 Then
            SenderObject.ForeColor = SystemColors.WindowText
            Return False
        ElseIf SenderObject.Value = UpDownPrioSMS1.Value And SenderObject IsNot UpDownPrioSMS1 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        ' Restoring the normal colour before each following test means a control that no longer
        ' collides loses any earlier red.
        SenderObject.ForeColor = SystemColors.WindowText

        If SenderObject.Value = UpDownPrioSMS2.Value And SenderObject IsNot UpDownPrioSMS2 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText

        If SenderObject.Value = UpDownPrioSMS3.Value And SenderObject IsNot UpDownPrioSMS3 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText

        If SenderObject.Value = UpDownPrioSMS4.Value And SenderObject IsNot UpDownPrioSMS4 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS5.Value And SenderObject IsNot UpDownPrioSMS5 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS6.Value And SenderObject IsNot UpDownPrioSMS6 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS7.Value And SenderObject IsNot UpDownPrioSMS7 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS8.Value And SenderObject IsNot UpDownPrioSMS8 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS9.Value And SenderObject IsNot UpDownPrioSMS9 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS10.Value And SenderObject IsNot UpDownPrioSMS10 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS11.Value And SenderObject IsNot UpDownPrioSMS11 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS12.Value And SenderObject IsNot UpDownPrioSMS12 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS13.Value And SenderObject IsNot UpDownPrioSMS13 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS14.Value And SenderObject IsNot UpDownPrioSMS14 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS15.Value And SenderObject IsNot UpDownPrioSMS15 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioSMS16.Value And SenderObject IsNot UpDownPrioSMS16 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        ' The TCP, HTTP and ISM gateway priorities share one number space with the SMS priorities,
        ' so none of them may equal an SMS priority without being flagged.
        If SenderObject.Value = UpDownTCPPrio.Value And SenderObject IsNot UpDownTCPPrio Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownHTTPPrio.Value And SenderObject IsNot UpDownHTTPPrio Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownISMGatewayPrio.Value And SenderObject IsNot UpDownISMGatewayPrio Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        Return False

    End Function

    ''' <summary>
    ''' Runs the same first-match scan as CheckIfSMSPrioAlreadyExists, limited to UpDownPrioVoice1
    ''' to 16. The SMS, TCP, HTTP and ISM gateway priorities are not compared, so a voice priority
    ''' may equal one of them without turning red.
    ''' </summary>
    Private Function CheckIfVoicePrioAlreadyExists(SenderObject As NumericUpDown) As Boolean

        If SenderObject.Value = 0 Then
            SenderObject.ForeColor = SystemColors.WindowText
            Return False
        ElseIf SenderObject.Value = UpDownPrioVoice1.Value And SenderObject IsNot UpDownPrioVoice1 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText

        If SenderObject.Value = UpDownPrioVoice2.Value And SenderObject IsNot UpDownPrioVoice2 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText

        If SenderObject.Value = UpDownPrioVoice3.Value And SenderObject IsNot UpDownPrioVoice3 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText

        If SenderObject.Value = UpDownPrioVoice4.Value And SenderObject IsNot UpDownPrioVoice4 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice5.Value And SenderObject IsNot UpDownPrioVoice5 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice6.Value And SenderObject IsNot UpDownPrioVoice6 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice7.Value And SenderObject IsNot UpDownPrioVoice7 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice8.Value And SenderObject IsNot UpDownPrioVoice8 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice9.Value And SenderObject IsNot UpDownPrioVoice9 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice10.Value And SenderObject IsNot UpDownPrioVoice10 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice11.Value And SenderObject IsNot UpDownPrioVoice11 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice12.Value And SenderObject IsNot UpDownPrioVoice12 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice13.Value And SenderObject IsNot UpDownPrioVoice13 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice14.Value And SenderObject IsNot UpDownPrioVoice14 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice15.Value And SenderObject IsNot UpDownPrioVoice15 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        If SenderObject.Value = UpDownPrioVoice16.Value And SenderObject IsNot UpDownPrioVoice16 Then
            SenderObject.ForeColor = Color.Red
            Return True
        End If

        SenderObject.ForeColor = SystemColors.WindowText
        Return False

    End Function

    ''' <summary>
    ''' Resets all 35 priority controls (16 SMS, 16 voice, TCP, HTTP and ISM gateway) to 0, the
    ''' value both duplicate checks treat as unset. Each assignment raises that control's
    ''' ValueChanged event if the value actually changes.
    ''' </summary>
    Private Sub SetAllPriosToZero()
        UpDownPrioSMS1.Value = 0
        UpDownPrioSMS2.Value = 0
        UpDownPrioSMS3.Value = 0
        UpDownPrioSMS4.Value = 0
        UpDownPrioSMS5.Value = 0
        UpDownPrioSMS6.Value = 0
        UpDownPrioSMS7.Value = 0
        UpDownPrioSMS8.Value = 0
        UpDownPrioSMS9.Value = 0
        UpDownPrioSMS10.Value = 0
        UpDownPrioSMS11.Value = 0
        UpDownPrioSMS12.Value = 0
        UpDownPrioSMS13.Value = 0
        UpDownPrioSMS14.Value = 0
        UpDownPrioSMS15.Value = 0
        UpDownPrioSMS16.Value = 0
        UpDownPrioVoice1.Value = 0
        UpDownPrioVoice2.Value = 0
        UpDownPrioVoice3.Value = 0
        UpDownPrioVoice4.Value = 0
        UpDownPrioVoice5.Value = 0
        UpDownPrioVoice6.Value = 0
        UpDownPrioVoice7.Value = 0
        UpDownPrioVoice8.Value = 0
        UpDownPrioVoice9.Value = 0
        UpDownPrioVoice10.Value = 0
        UpDownPrioVoice11.Value = 0
        UpDownPrioVoice12.Value = 0
        UpDownPrioVoice13.Value = 0
        UpDownPrioVoice14.Value = 0
        UpDownPrioVoice15.Value = 0
        UpDownPrioVoice16.Value = 0
        UpDownTCPPrio.Value = 0
        UpDownHTTPPrio.Value = 0
        UpDownISMGatewayPrio.Value = 0
    End Sub

    ''' <summary>
    ''' Mirrors the checkbox into the StopScrolling field.
    ''' </summary>
    Private Sub ChkStopScrolling_CheckedChanged(sender As Object, e As EventArgs) Handles chkStopScrolling.CheckedChanged
        If chkStopScrolling.Checked Then
            StopScrolling = True
        Else
            StopScrolling = False
        End If
    End Sub
End Class
