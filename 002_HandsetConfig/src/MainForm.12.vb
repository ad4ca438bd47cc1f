' Keeps a set of shared outgoing configuration records in step with the main form's controls. Each
' change event copies the edited control's value into one field of one record, often after mapping
' it to a code, and most handlers then call SetKXAckOrUnackInvoker with that record's KXTypes
' member and False. Several handlers also write to other controls, which raises further change
' events, so one edit can update fields in more than one record. Emptied text fields for KX
' records are mostly stored as "%" rather than an empty string. The device password and the
' free-SMS button stand apart: the password is kept for BuildOutSMS, and the button inserts a
' message into the database through InsertNewOutSMSintoDB.
Option Explicit On
Option Infer Off

Imports System.IO.Ports
Imports Modem
Imports System.Management

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths

    Private Sub chkBeaconBatLowWarning_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkBeaconBatLowWarning.CheckedChanged
        ' The checkbox state is stored as the integer 1 or 0, not as text. Compare
        ' ChkSwitchOnWithRedButton, which writes the strings "1" and "0" to KX7Out.
        If chkBeaconBatLowWarning.Checked Then
            KX4Out.BeaconBatEmptySMS = 1
        Else
            KX4Out.BeaconBatEmptySMS = 0
        End If
        ' The record field is written first and SetKXAckOrUnackInvoker is called afterwards with
        ' KXTypes.KX4 and False. The handlers below keep the same order for their own record type.
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub cbxVibratorMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxVibratorMode.SelectedIndexChanged
        ' SelectedIndex is copied unmapped, so the order of the combo box items must match the
        ' values the record expects. With nothing selected, SelectedIndex is -1 and that value
        ' would be stored.
        KX1Out.VibratorMode = cbxVibratorMode.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KX1, False)
    End Sub

    Private Sub chkVibAccousticalLocation_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkVibAccousticalLocation.CheckedChanged
        ' Uses the same integer 1/0 mapping as the battery warning checkbox, written into the same
        ' KX4Out record.
        If chkVibAccousticalLocation.Checked Then
            KX4Out.VibratorOnNahortung = 1
        Else
            KX4Out.VibratorOnNahortung = 0
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub txtDeviceSMSC_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDeviceSMSC.TextChanged
        ' An emptied number is stored as "%", so this handler never leaves SMSC as an empty
        ' string. Any other text, including spaces only, is stored unchanged.
        If txtDeviceSMSC.Text = "" Then
            KX1Out.SMSC = "%"
        Else
            KX1Out.SMSC = txtDeviceSMSC.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX1, False)

    End Sub

    Private Sub BtnSendFreeSMS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSendFreeSMS.Click

        ' Only inserts a row through InsertNewOutSMSintoDB, using the destination and content text
        ' exactly as typed. The confirmation box appears only when the insert returns True; a
        ' False result shows an error and returns.
        If Not InsertNewOutSMSintoDB(txtFreeSMSDestination.Text, txtFreeSMSContent.Text) Then
            MessageBox.Show("SMS Insert into DB went wrong !")
            Exit Sub
        End If

        MessageBox.Show("OK, SMS to " + txtFreeSMSDestination.Text + " will be send soon.")
    End Sub

    Private Sub TxtDeviceAccessPW_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtDeviceAccessPW.TextChanged
        ' Keeps the access password in PasswordToAccessDevice without reporting any record change.
        ' chkStateSMSonSOSCall_CheckedChanged passes this value to BuildOutSMS.BuildKX4OutSMS, so
        ' it should be entered before that box is toggled.
        PasswordToAccessDevice = TxtDeviceAccessPW.Text
    End Sub

    Private Sub cbxResetAlarm_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxResetAlarm.SelectedIndexChanged
        ' The index goes into KX4Out unmapped, as with the vibrator mode.
        KX4Out.ResetPersonalAlarm = cbxResetAlarm.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub UpDownLossAlarm_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownLossAlarm.ValueChanged
        ' NumericUpDown.Value is a Decimal and is assigned to the record field as is. The
        ' control's Minimum and Maximum are the only range check on this path.
        KX7Out.LossAlarm = UpDownLossAlarm.Value

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub ChkSwitchOnWithRedButton_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSwitchOnWithRedButton.CheckedChanged
        ' Stored as the strings "1" or "0" rather than as integers, unlike the KX4 checkboxes.
        If ChkSwitchOnWithRedButton.Checked = True Then
            KX7Out.SwitchOnWithRedButton = "1"
        Else
            KX7Out.SwitchOnWithRedButton = "0"
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub ChkStopOnFirstAck_CheckedChanged(sender As Object, e As EventArgs) Handles ChkStopOnFirstAck.CheckedChanged
        ' A checked box writes one fixed non-zero string and an unchecked box writes "0". These
        ' are the only two values this handler produces.
        If ChkStopOnFirstAck.Checked = True Then
            KX7Out.StopOnAck = "166727432"
        Else
            KX7Out.StopOnAck = "0"
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub CbxSensorTest_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSensorTest.SelectedIndexChanged
        ' The sensor test mode is the raw combo index, stored in KX4Out.
        KX4Out.Sensortest = CbxSensorTest.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub


    Private Sub CbxHostageMuteMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxHostageMuteMode.SelectedIndexChanged
        ' The hostage mute mode also uses the raw index, so item order in CbxHostageMuteMode is
        ' significant.
        KX4Out.HostageMuteMode = CbxHostageMuteMode.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    ''' <summary>
    ''' Despite the TextChanged name, this handler is wired to ValueChanged. It therefore runs only
    ''' when the numeric value actually changes.
    ''' </summary>
    Private Sub UpDownPosDownAngle_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownPosDownAngle.ValueChanged
        KX7Out.PosdownAngle = UpDownPosDownAngle.Value

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    ''' <summary>
    ''' This handler is also bound to UpDownMotionSensitivity.ValueChanged, not to a text box.
    ''' </summary>
    Private Sub txtMotionSens_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownMotionSensitivity.ValueChanged
        KX7Out.MotionSensitive = UpDownMotionSensitivity.Value

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub updownAutoHookUp_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownAutoHookUp.ValueChanged
        ' The ring-tone count goes to KX4Out, whereas the escape settings below go to KX7Out.
        KX4Out.NumberOfRingTonesAutoHookUp = UpDownAutoHookUp.Value

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub UpDownEscapeTimeout_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownEscapeTimeout.ValueChanged
        ' Each of the three escape values updates its own KX7Out field and reports KX7 on its own.
        ' Changing all three therefore calls SetKXAckOrUnackInvoker three times.
        KX7Out.EscapeTimeout = UpDownEscapeTimeout.Value

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub UpDownEscapeInterval_ValueChanged(sender As Object, e As EventArgs) Handles UpDownEscapeInterval.ValueChanged
        KX7Out.EscapeInterval = UpDownEscapeInterval.Value

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub UpDownEscapePreAlarm_ValueChanged(sender As Object, e As EventArgs) Handles UpDownEscapePreAlarm.ValueChanged
        KX7Out.EscapePreAlarm = UpDownEscapePreAlarm.Value

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub
    '=================================== Alarm SMS Setup ====================================
    Private Sub TxtAlarmHTTP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlarmHTTP.TextChanged
        ' Clearing the HTTP address stores "%" in KXA1Out and resets the HTTP type, language and
        ' priority controls to 0. Those assignments raise their own change events, but only if the
        ' value actually changes. The events then write TypeHttp1 "0", LangHttp1 0 and PrioHttp1 0
        ' to KXSOut and report KXS, so one clear touches two records. Setting the priority to 0
        ' needs the control's Minimum to be 0 or less, or WinForms throws.
        If txtAlarmHTTP.Text = "" Then
            KXA1Out.URI1 = "%"
            cbxHTTPType.SelectedIndex = 0
            cbxHTTPLang.SelectedIndex = 0
            UpDownHTTPPrio.Value = 0
        Else : KXA1Out.URI1 = txtAlarmHTTP.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KXA1, False)
    End Sub

    Private Sub TxtAlarmTCP_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAlarmTCP.TextChanged
        ' Follows the same cascade as the HTTP address, but the address goes to KXA2Out and the
        ' reset controls write the TCP fields of KXSOut.
        If txtAlarmTCP.Text = "" Then
            KXA2Out.URI1 = "%"
            cbxTCPType.SelectedIndex = 0
            cbxTCPLang.SelectedIndex = 0
            UpDownTCPPrio.Value = 0
        Else
            KXA2Out.URI1 = txtAlarmTCP.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KXA2, False)
    End Sub

    '=================================== SMS Setup ====================================
    Private Sub CbxHTTPType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxHTTPType.SelectedIndexChanged

        ' Maps the combo index to a one-character code: 0 to "0", 1 to "D", 2 to "P" and 3 to "A".
        ' Any other index, such as -1 with nothing selected, leaves TypeHttp1 unchanged but still
        ' reports KXS. Choosing index 0 also zeroes UpDownHTTPPrio, whose ValueChanged handler
        ' then stores PrioHttp1 = 0.
        If cbxHTTPType.SelectedIndex = 0 Then
            KXSOut.TypeHttp1 = "0"
            UpDownHTTPPrio.Value = 0
        ElseIf cbxHTTPType.SelectedIndex = 1 Then
            KXSOut.TypeHttp1 = "D"
        ElseIf cbxHTTPType.SelectedIndex = 2 Then
            KXSOut.TypeHttp1 = "P"
        ElseIf cbxHTTPType.SelectedIndex = 3 Then
            KXSOut.TypeHttp1 = "A"
        End If

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub CbxTCPType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxTCPType.SelectedIndexChanged

        ' Uses the same index-to-code table as the HTTP type. Index 0 also zeroes the TCP priority
        ' control, which stores PrioTCP = 0 through its own handler.
        If cbxTCPType.SelectedIndex = 0 Then
            KXSOut.TypeTCP = "0"
            UpDownTCPPrio.Value = 0
        ElseIf cbxTCPType.SelectedIndex = 1 Then
            KXSOut.TypeTCP = "D"
        ElseIf cbxTCPType.SelectedIndex = 2 Then
            KXSOut.TypeTCP = "P"
        ElseIf cbxTCPType.SelectedIndex = 3 Then
            KXSOut.TypeTCP = "A"
        End If

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub CbxISMGatewayType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxISMGatewayType.SelectedIndexChanged

        ' Uses the same table again for the ISM gateway. Index 0 zeroes UpDownISMGatewayPrio and,
        ' through its handler, PrioISMGateway1.
        If cbxISMGatewayType.SelectedIndex = 0 Then
            KXSOut.TypeISMGateway1 = "0"
            UpDownISMGatewayPrio.Value = 0
        ElseIf cbxISMGatewayType.SelectedIndex = 1 Then
            KXSOut.TypeISMGateway1 = "D"
        ElseIf cbxISMGatewayType.SelectedIndex = 2 Then
            KXSOut.TypeISMGateway1 = "P"
        ElseIf cbxISMGatewayType.SelectedIndex = 3 Then
            KXSOut.TypeISMGateway1 = "A"
        End If

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub CbxTCPLang_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxTCPLang.SelectedIndexChanged
        ' The language is stored as the raw index, unlike the type combos, which map their index
        ' to a letter.
        KXSOut.LangTCP = cbxTCPLang.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub CbxHTTPLang_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxHTTPLang.SelectedIndexChanged
        ' Also reached when clearing txtAlarmHTTP resets this combo to index 0.
        KXSOut.LangHttp1 = cbxHTTPLang.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub CbxISMGatewayLang_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxISMGatewayLang.SelectedIndexChanged
        KXSOut.LangISMGateway1 = cbxISMGatewayLang.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub UpDownHTTPPrio_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownHTTPPrio.ValueChanged
        ' CheckIfSMSPrioAlreadyExists receives the control before its Value is copied. The stored
        ' PrioHttp1 is therefore whatever Value holds after that call returns. This handler also
        ' runs when the type combo or the address box sets the value to 0, if it was not already
        ' 0.
        CheckIfSMSPrioAlreadyExists(UpDownHTTPPrio)
        KXSOut.PrioHttp1 = UpDownHTTPPrio.Value

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub UpDownTCPPrio_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownTCPPrio.ValueChanged
        ' Follows the same check-then-store order as the HTTP priority, here for PrioTCP.
        CheckIfSMSPrioAlreadyExists(UpDownTCPPrio)
        KXSOut.PrioTCP = UpDownTCPPrio.Value

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub UpDownISMGatewayPrio_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownISMGatewayPrio.ValueChanged
        ' Follows the same check-then-store order for the ISM gateway priority.
        CheckIfSMSPrioAlreadyExists(UpDownISMGatewayPrio)
        KXSOut.PrioISMGateway1 = UpDownISMGatewayPrio.Value

        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub


    '=================================== Beacons ====================================
    Private Sub txtPlainTextBeacon1ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon1ID.TextChanged
        ' Beacon slots are 1-based in the control names and 0-based in the records: beacon N
        ' writes MK(N-1)Out. For example, txtPlainTextBeacon1ID goes to MK0Out and
        ' txtPlainTextBeacon16ID goes to MK15Out. An empty box stores an empty string here, not
        ' "%" as the KX text fields do.
        If txtPlainTextBeacon1ID.Text = "" Then
            MK0Out.BeaconID = ""
        Else
            MK0Out.BeaconID = txtPlainTextBeacon1ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK0, False)
    End Sub
    ''' <summary>
    ''' The plain-text name for a slot goes into the same record as its ID, so both edits report the
    ''' same MK type.
    ''' </summary>
    Private Sub txtPlainTextBeacon1Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon1Plaintext.TextChanged
        If txtPlainTextBeacon1Plaintext.Text = "" Then
            MK0Out.PlainTextName = ""
        Else
            MK0Out.PlainTextName = txtPlainTextBeacon1Plaintext.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.MK0, False)
    End Sub
    Private Sub txtPlainTextBeacon2ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon2ID.TextChanged
        If txtPlainTextBeacon2ID.Text = "" Then
            MK1Out.BeaconID = ""
        Else
            MK1Out.BeaconID = txtPlainTextBeacon2ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK1, False)
    End Sub
    Private Sub txtPlainTextBeacon2Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon2Plaintext.TextChanged
        If txtPlainTextBeacon2Plaintext.Text = "" Then
            MK1Out.PlainTextName = ""
        Else
            MK1Out.PlainTextName = txtPlainTextBeacon2Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK1, False)
    End Sub
    Private Sub txtPlainTextBeacon3ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon3ID.TextChanged
        If txtPlainTextBeacon3ID.Text = "" Then
            MK2Out.BeaconID = ""
        Else
            MK2Out.BeaconID = txtPlainTextBeacon3ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK2, False)
    End Sub
    Private Sub txtPlainTextBeacon3Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon3Plaintext.TextChanged
        If txtPlainTextBeacon3Plaintext.Text = "" Then
            MK2Out.PlainTextName = ""
        Else
            MK2Out.PlainTextName = txtPlainTextBeacon3Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK2, False)
    End Sub

    Private Sub txtPlainTextBeacon4ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon4ID.TextChanged
        If txtPlainTextBeacon4ID.Text = "" Then
            MK3Out.BeaconID = ""
        Else
            MK3Out.BeaconID = txtPlainTextBeacon4ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK3, False)
    End Sub
    Private Sub txtPlainTextBeacon4Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon4Plaintext.TextChanged
        If txtPlainTextBeacon4Plaintext.Text = "" Then
            MK3Out.PlainTextName = ""
        Else
            MK3Out.PlainTextName = txtPlainTextBeacon4Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK3, False)
    End Sub
    Private Sub txtPlainTextBeacon5ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon5ID.TextChanged
        If txtPlainTextBeacon5ID.Text = "" Then
            MK4Out.BeaconID = ""
        Else
            MK4Out.BeaconID = txtPlainTextBeacon5ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK4, False)
    End Sub
    Private Sub txtPlainTextBeacon5Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon5Plaintext.TextChanged
        If txtPlainTextBeacon5Plaintext.Text = "" Then
            MK4Out.PlainTextName = ""
        Else
            MK4Out.PlainTextName = txtPlainTextBeacon5Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK4, False)
    End Sub
    Private Sub txtPlainTextBeacon6ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon6ID.TextChanged
        If txtPlainTextBeacon6ID.Text = "" Then
            MK5Out.BeaconID = ""
        Else
            MK5Out.BeaconID = txtPlainTextBeacon6ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK5, False)
    End Sub
    Private Sub txtPlainTextBeacon6Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon6Plaintext.TextChanged
        If txtPlainTextBeacon6Plaintext.Text = "" Then
            MK5Out.PlainTextName = ""
        Else
            MK5Out.PlainTextName = txtPlainTextBeacon6Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK5, False)
    End Sub
    Private Sub txtPlainTextBeacon7ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon7ID.TextChanged
        If txtPlainTextBeacon7ID.Text = "" Then
            MK6Out.BeaconID = ""
        Else
            MK6Out.BeaconID = txtPlainTextBeacon7ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK6, False)
    End Sub
    Private Sub txtPlainTextBeacon7Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon7Plaintext.TextChanged
        If txtPlainTextBeacon7Plaintext.Text = "" Then
            MK6Out.PlainTextName = ""
        Else
            MK6Out.PlainTextName = txtPlainTextBeacon7Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK6, False)
    End Sub
    Private Sub txtPlainTextBeacon8ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon8ID.TextChanged
        If txtPlainTextBeacon8ID.Text = "" Then
            MK7Out.BeaconID = ""
        Else
            MK7Out.BeaconID = txtPlainTextBeacon8ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK7, False)
    End Sub
    Private Sub txtPlainTextBeacon8Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon8Plaintext.TextChanged
        If txtPlainTextBeacon8Plaintext.Text = "" Then
            MK7Out.PlainTextName = ""
        Else
            MK7Out.PlainTextName = txtPlainTextBeacon8Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK7, False)
    End Sub

    Private Sub txtPlainTextBeacon9ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon9ID.TextChanged
        If txtPlainTextBeacon9ID.Text = "" Then
            MK8Out.BeaconID = ""
        Else
            MK8Out.BeaconID = txtPlainTextBeacon9ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK8, False)
    End Sub
    Private Sub txtPlainTextBeacon9Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon9Plaintext.TextChanged
        If txtPlainTextBeacon9Plaintext.Text = "" Then
            MK8Out.PlainTextName = ""
        Else
            MK8Out.PlainTextName = txtPlainTextBeacon9Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK8, False)
    End Sub
    Private Sub txtPlainTextBeacon10ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon10ID.TextChanged
        If txtPlainTextBeacon10ID.Text = "" Then
            MK9Out.BeaconID = ""
        Else
            MK9Out.BeaconID = txtPlainTextBeacon10ID.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK9, False)
    End Sub
    Private Sub txtPlainTextBeacon10Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon10Plaintext.TextChanged
        If txtPlainTextBeacon10Plaintext.Text = "" Then
            MK9Out.PlainTextName = ""
        Else
            MK9Out.PlainTextName = txtPlainTextBeacon10Plaintext.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.MK9, False)
    End Sub
    Private Sub txtPlainTextBeacon11ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon11ID.TextChanged
        ' The slot numbering rule holds here too: beacon 11 maps to MK10Out.
        If txtPlainTextBeacon11ID.Text = "" Then
            MK10Out.BeaconID = ""
        Else
            MK10Out.BeaconID = txtPlainTextBeacon11ID.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon11Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon11Plaintext.TextChanged
        If txtPlainTextBeacon11Plaintext.Text = "" Then
            MK10Out.PlainTextName = ""
        Else
            MK10Out.PlainTextName = txtPlainTextBeacon11Plaintext.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon12ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon12ID.TextChanged
        If txtPlainTextBeacon12ID.Text = "" Then
            MK11Out.BeaconID = ""
        Else
            MK11Out.BeaconID = txtPlainTextBeacon12ID.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon12Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon12Plaintext.TextChanged
        If txtPlainTextBeacon12Plaintext.Text = "" Then
            MK11Out.PlainTextName = ""
        Else
            MK11Out.PlainTextName = txtPlainTextBeacon12Plaintext.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon13ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon13ID.TextChanged
        If txtPlainTextBeacon13ID.Text = "" Then
            MK12Out.BeaconID = ""
        Else
            MK12Out.BeaconID = txtPlainTextBeacon13ID.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon13Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon13Plaintext.TextChanged
        If txtPlainTextBeacon13Plaintext.Text = "" Then
            MK12Out.PlainTextName = ""
        Else
            MK12Out.PlainTextName = txtPlainTextBeacon13Plaintext.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon14ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon14ID.TextChanged
        If txtPlainTextBeacon14ID.Text = "" Then
            MK13Out.BeaconID = ""
        Else
            MK13Out.BeaconID = txtPlainTextBeacon14ID.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon14Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon14Plaintext.TextChanged
        If txtPlainTextBeacon14Plaintext.Text = "" Then
            MK13Out.PlainTextName = ""
        Else
            MK13Out.PlainTextName = txtPlainTextBeacon14Plaintext.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon15ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon15ID.TextChanged
        If txtPlainTextBeacon15ID.Text = "" Then
            MK14Out.BeaconID = ""
        Else
            MK14Out.BeaconID = txtPlainTextBeacon15ID.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon15Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon15Plaintext.TextChanged
        If txtPlainTextBeacon15Plaintext.Text = "" Then
            MK14Out.PlainTextName = ""
        Else
            MK14Out.PlainTextName = txtPlainTextBeacon15Plaintext.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon16ID_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon16ID.TextChanged
        If txtPlainTextBeacon16ID.Text = "" Then
            MK15Out.BeaconID = ""
        Else
            MK15Out.BeaconID = txtPlainTextBeacon16ID.Text
        End If
    End Sub
    Private Sub txtPlainTextBeacon16Plaintext_TextChanged(sender As Object, e As EventArgs) Handles txtPlainTextBeacon16Plaintext.TextChanged
        If txtPlainTextBeacon16Plaintext.Text = "" Then
            MK15Out.PlainTextName = ""
        Else
            MK15Out.PlainTextName = txtPlainTextBeacon16Plaintext.Text
        End If
    End Sub

    Private Sub CbxTimeZone_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxTimeZone.SelectedIndexChanged
        ' Each index from 0 to 5 selects one fixed POSIX TZ rule string, stored verbatim. Any
        ' other index, including -1, keeps the previous PosixTimeZone but still reports KX7.
        ' Adding a zone means adding both a combo item at the next index and a matching branch
        ' here.
        If CbxTimeZone.SelectedIndex = 0 Then
            KX7Out.PosixTimeZone = "CET-1CEST,M3.5.0/2,M10.5.0/3"
        ElseIf CbxTimeZone.SelectedIndex = 1 Then
            KX7Out.PosixTimeZone = "GMT0BST,M3.5.0/1,M10.5.0"
        ElseIf CbxTimeZone.SelectedIndex = 2 Then
            KX7Out.PosixTimeZone = "GMT0IST,M3.5.0/1,M10.5.0"
        ElseIf CbxTimeZone.SelectedIndex = 3 Then
            KX7Out.PosixTimeZone = "WET0WEST,M3.5.0/1,M10.5.0"
        ElseIf CbxTimeZone.SelectedIndex = 4 Then
            KX7Out.PosixTimeZone = "TRT-3"
        ElseIf CbxTimeZone.SelectedIndex = 5 Then
            KX7Out.PosixTimeZone = "AST-3"
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    Private Sub UpDownRetryDelay_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownRetryDelay.ValueChanged
        ' The retry delay and the retry count are separate KX3Out fields, and each change reports
        ' KX3 on its own.
        KX3Out.SMSAckDelay = UpDownRetryDelay.Value

        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    Private Sub UpDownNumberOfRetries_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownNumberOfRetries.ValueChanged
        KX3Out.SMSAckTrials = UpDownNumberOfRetries.Value

        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub


    Private Sub txtSOSCall_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSOSCall.TextChanged
        ' The SOS number and CallSOS are kept consistent: no number gives 0, a number with the SMS
        ' box unchecked gives 1, and a number with it checked gives 2. Emptying the text stores
        ' "%" and unchecks and disables the box. If the box was checked, that raises
        ' chkStateSMSonSOSCall_CheckedChanged, which recomputes 0 from the empty text.
        If txtSOSCall.Text = "" Then
            KX4Out.CallSOSNumber = "%"
            KX4Out.CallSOS = 0
            chkStateSMSonSOSCall.Checked = False
            chkStateSMSonSOSCall.Enabled = False
        Else
            KX4Out.CallSOSNumber = txtSOSCall.Text
            chkStateSMSonSOSCall.Enabled = True
            ' Typing any number re-enables the box and reads its current state. For example, a
            ' checked box plus any text gives CallSOS 2.
            If chkStateSMSonSOSCall.Checked = True Then
                KX4Out.CallSOS = 2
            Else
                KX4Out.CallSOS = 1
            End If
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub
    Private Sub chkStateSMSonSOSCall_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkStateSMSonSOSCall.CheckedChanged
        ' Applies the same 0/1/2 rule from the checkbox side, so the two handlers must change
        ' together if the encoding changes.
        If chkStateSMSonSOSCall.Checked = True Then
            KX4Out.CallSOS = 2
        Else
            If txtSOSCall.Text = "" Then
                KX4Out.CallSOS = 0
            Else
                KX4Out.CallSOS = 1
            End If
        End If

        ' Unlike the other handlers, this one also calls BuildOutSMS.BuildKX4OutSMS with KX4Out
        ' and PasswordToAccessDevice before reporting KX4.
        BuildOutSMS.BuildKX4OutSMS(KX4Out, PasswordToAccessDevice, True, True)
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub UpDownSOSPushDelay_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownSOSPushDelay.ValueChanged
        ' The push delay is copied straight from the control into KX4Out.
        KX4Out.CallSOSButtonPushDelay = UpDownSOSPushDelay.Value

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub cbxAudioMuting_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxAudioMuting.SelectedIndexChanged
        ' The muting mode is the raw combo index, stored in KX3Out.
        KX3Out.Muting = cbxAudioMuting.SelectedIndex

        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    Private Sub UpDownWatchmenIntervalTime_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownWatchmenIntervalTime.ValueChanged
        ' The watchmen interval and distance are independent KX4Out fields, each reporting KX4
        ' when changed.
        KX4Out.WatchmenInterval = UpDownWatchmenIntervalTime.Value

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub UpDownWatchmenDistance_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownWatchmenDistance.ValueChanged
        KX4Out.WatchmenGEODisctance = UpDownWatchmenDistance.Value

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub UpDownResetAlarmBlackButtonPushTime_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UpDownResetAlarmBlackButtonPushTime.ValueChanged
        ' The reset push time goes to KX3Out, not KX4Out with the other alarm settings.
        KX3Out.DelayKeypressResetAlarm = UpDownResetAlarmBlackButtonPushTime.Value

        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    Private Sub UpDownTimeLimitNoService_ValueChanged(sender As Object, e As EventArgs) Handles UpDownTimeLimitNoService.ValueChanged
        KX3Out.TimeLimitNoService = UpDownTimeLimitNoService.Value

        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    Private Sub TxtFirmwareHash_TextChanged(sender As Object, e As EventArgs) Handles TxtFirmwareHash.TextChanged
        ' The hash text is copied without the empty-to-"%" substitution used for other text
        ' fields.
        GITOut.FirmwareHash = TxtFirmwareHash.Text

        SetKXAckOrUnackInvoker(KXTypes.GIT, False)
    End Sub

    Private Sub UpDownBeaconBlockFilter_ValueChanged(sender As Object, e As EventArgs) Handles UpDownBeaconBlockFilter.ValueChanged
        ' The block time is copied from the control into KX4Out unchanged.
        KX4Out.BeaconFilterBlockTime = UpDownBeaconBlockFilter.Value

        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub
    Private Sub txtSUPLServer_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSUPLServer.TextChanged
        ' Clearing the server sets both SUPLServer and SUPLPort to "%". Entering a server sets
        ' only SUPLServer, so a port cleared earlier stays "%" until other code writes it.
        If txtSUPLServer.Text = "" Then
            KX6Out.SUPLServer = "%"
            KX6Out.SUPLPort = "%"
        Else
            KX6Out.SUPLServer = txtSUPLServer.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX6, False)
    End Sub

End Class
