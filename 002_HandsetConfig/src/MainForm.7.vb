' Copies values from parsed device records into the configuration form's controls, with one
' FillFormFromIncomming method per record kind, so the form ends up showing the settings the
' device reported. Most of these methods also stamp txtTimeStamp with the local time the record
' was applied. Some methods change values on the way in: out-of-range escape values are replaced
' and written back into the passed object, percent signs are stripped from phone numbers, and
' known firmware hashes override the reported build date. UnixtimeToDate is the shared helper that
' turns a seconds-since-epoch string into a Date.
Imports System.IO.Ports
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Relies on implicit string-to-number conversion when string fields are compared with numbers
    ''' or assigned to NumericUpDown.Value. A non-numeric field raises an exception at that point. A
    ''' value outside a control's Minimum..Maximum raises ArgumentOutOfRangeException.
    ''' </summary>
    Sub FillFormFromIncommingKX7(KX7 As KX7)
        ' Date.Now is turned into text in the current culture's format, so the stamp records when
        ' the record was applied here, not a time sent by the device.
        txtTimeStamp.Text = Date.Now

        ' Maps seven exact POSIX TZ strings to combo indices 0 through 6 in that order, assuming
        ' CbxTimeZone lists its items in the same order. The match is exact, so any other string
        ' leaves the current selection unchanged, including one that differs only in case or
        ' spacing.
        If KX7.PosixTimeZone = "CET-1CEST,M3.5.0/2,M10.5.0/3" Then
            CbxTimeZone.SelectedIndex = 0
        ElseIf KX7.PosixTimeZone = "GMT0BST,M3.5.0/1,M10.5.0" Then
            CbxTimeZone.SelectedIndex = 1
        ElseIf KX7.PosixTimeZone = "GMT0IST,M3.5.0/1,M10.5.0" Then
            CbxTimeZone.SelectedIndex = 2
        ElseIf KX7.PosixTimeZone = "WET0WEST,M3.5.0/1,M10.5.0" Then
            CbxTimeZone.SelectedIndex = 3
        ElseIf KX7.PosixTimeZone = "TRT-3" Then
            CbxTimeZone.SelectedIndex = 4
        ElseIf KX7.PosixTimeZone = "AST-3" Then
            CbxTimeZone.SelectedIndex = 5
        ElseIf KX7.PosixTimeZone = "NDEF-02" Then
            CbxTimeZone.SelectedIndex = 6
        End If

        ' These three values are assigned without any range handling, unlike the escape fields
        ' below. They depend on the device sending numbers within each control's limits.
        UpDownPosDownAngle.Value = KX7.PosdownAngle
        UpDownMotionSensitivity.Value = KX7.MotionSensitive
        UpDownLossAlarm.Value = KX7.LossAlarm

        ' Only the exact string "1" checks the box; "0", empty or any other text clears it.
        If KX7.SwitchOnWithRedButton = "1" Then
            ChkSwitchOnWithRedButton.Checked = True
        Else
            ChkSwitchOnWithRedButton.Checked = False
        End If

        ' Out-of-range values are replaced with 120 in both directions, so -5 and 150 both become
        ' 120. The replacement is written back into the KX7 object, so the caller's instance holds
        ' the corrected value afterwards.
        If KX7.EscapeTimeout < 0 Or KX7.EscapeTimeout > 120 Then
            KX7.EscapeTimeout = "120"
        End If
        UpDownEscapeTimeout.Value = KX7.EscapeTimeout

        ' Only a lower bound is enforced here: 50 becomes 100, while 5000 passes through unchanged
        ' to the control.
        If KX7.EscapeInterval < 100 Then
            KX7.EscapeInterval = 100
        End If
        UpDownEscapeInterval.Value = KX7.EscapeInterval

        ' Unlike the red-button flag, this test treats anything other than "0" as set, so an empty
        ' string also checks the box.
        If KX7.StopOnAck <> "0" Then
            ChkStopOnFirstAck.Checked = True
        Else
            ChkStopOnFirstAck.Checked = False
        End If

        ' An empty field skips the update entirely, leaving the control at its previous value. A
        ' present value outside 1..30 is reset to 7, so 0 and 45 both show as 7.
        If KX7.EscapePreAlarm <> "" Then
            If KX7.EscapePreAlarm < 1 Or KX7.EscapePreAlarm > 30 Then
                KX7.EscapePreAlarm = "7"
            End If
            UpDownEscapePreAlarm.Value = KX7.EscapePreAlarm
        End If


        ' Empty and any value other than "1" both end unchecked. The outer test only separates the
        ' absent case; it does not change the result.
        If KX7.AllwaysHandsfree <> "" Then
            If KX7.AllwaysHandsfree = "1" Then
                ChkAllwaysHandsFree.Checked = True
            Else
                ChkAllwaysHandsFree.Checked = False
            End If
        Else
            ChkAllwaysHandsFree.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Each flag accepts only "0" or "1", and any other value leaves its checkbox as it was,
    ''' whereas the KX7 flags always set a state. This method does not update txtTimeStamp.
    ''' </summary>
    Sub FillFormFromIncommingKX8(KX8 As KX8)

        If KX8.UseBeaconEcoMode = "0" Then
            chkUseEcoMode.Checked = False
        ElseIf KX8.UseBeaconEcoMode = "1" Then
            chkUseEcoMode.Checked = True
        End If

        ' The network ID goes straight into the NumericUpDown through implicit conversion, with no
        ' range check of its own.
        NumUpDownEcoNetworkID.Value = KX8.EcoModeNetworkID

        If KX8.Deviceturn90Deg = "0" Then
            chkUseDevice90Deg.Checked = False
        ElseIf KX8.Deviceturn90Deg = "1" Then
            chkUseDevice90Deg.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Fills five geofence slots with the same pattern. Each slot's type and reason strings become
    ''' combo indices directly, so "0" selects the first item. This method does not update
    ''' txtTimeStamp.
    ''' </summary>
    Sub FillFormFromIncommingKX9(KX9 As KX9)

        CBXGeoFencingTyp1.SelectedIndex = KX9.GeoFencingType1
        CBXGeoFencingReason1.SelectedIndex = KX9.GeoFencingReason1
        ' Type "1" is handled as coordinates: the location string must hold at least three
        ' comma-separated parts. For example, "48.1,11.5,200" fills latitude 48.1, longitude 11.5
        ' and range 200. Fewer parts raise IndexOutOfRangeException, and any parts beyond the
        ' third are ignored. The beacon box is cleared so that only the coordinate fields carry
        ' data.
        If KX9.GeoFencingType1 = "1" Then
            Dim strGPS As String()
            strGPS = Split(KX9.GeoFencingLocationSet1, ",")
            TxtGeoFencingBeacon1.Text = ""
            TxtGeoFencingGPSLat1.Text = strGPS(0)
            TxtGeoFencingGPSLong1.Text = strGPS(1)
            TxtGeoFencingRange1.Text = strGPS(2)
        ElseIf KX9.GeoFencingType1 = "2" Then
            TxtGeoFencingBeacon1.Text = KX9.GeoFencingLocationSet1
        End If
        ' Slots 2 to 5 repeat slot 1's logic against their own controls, so a change to the
        ' parsing has to be made in all five blocks.
        CBXGeoFencingTyp2.SelectedIndex = KX9.GeoFencingType2
        CBXGeoFencingReason2.SelectedIndex = KX9.GeoFencingReason2
        If KX9.GeoFencingType2 = "1" Then
            Dim strGPS As String()
            strGPS = Split(KX9.GeoFencingLocationSet2, ",")
            TxtGeoFencingBeacon2.Text = ""
            TxtGeoFencingGPSLat2.Text = strGPS(0)
            TxtGeoFencingGPSLong2.Text = strGPS(1)
            TxtGeoFencingRange2.Text = strGPS(2)
        ElseIf KX9.GeoFencingType2 = "2" Then
            TxtGeoFencingBeacon2.Text = KX9.GeoFencingLocationSet2
        End If
        CBXGeoFencingTyp3.SelectedIndex = KX9.GeoFencingType3
        CBXGeoFencingReason3.SelectedIndex = KX9.GeoFencingReason3
        If KX9.GeoFencingType3 = "1" Then
            Dim strGPS As String()
            strGPS = Split(KX9.GeoFencingLocationSet3, ",")
            TxtGeoFencingBeacon3.Text = ""
            TxtGeoFencingGPSLat3.Text = strGPS(0)
            TxtGeoFencingGPSLong3.Text = strGPS(1)
            TxtGeoFencingRange3.Text = strGPS(2)
        ElseIf KX9.GeoFencingType3 = "2" Then
            TxtGeoFencingBeacon3.Text = KX9.GeoFencingLocationSet3
        End If
        CBXGeoFencingTyp4.SelectedIndex = KX9.GeoFencingType4
        CBXGeoFencingReason4.SelectedIndex = KX9.GeoFencingReason4
        If KX9.GeoFencingType4 = "1" Then
            Dim strGPS As String()
            strGPS = Split(KX9.GeoFencingLocationSet4, ",")
            TxtGeoFencingBeacon4.Text = ""
            TxtGeoFencingGPSLat4.Text = strGPS(0)
            TxtGeoFencingGPSLong4.Text = strGPS(1)
            TxtGeoFencingRange4.Text = strGPS(2)
        ElseIf KX9.GeoFencingType4 = "2" Then
            TxtGeoFencingBeacon4.Text = KX9.GeoFencingLocationSet4
        End If
        CBXGeoFencingTyp5.SelectedIndex = KX9.GeoFencingType5
        CBXGeoFencingReason5.SelectedIndex = KX9.GeoFencingReason5
        If KX9.GeoFencingType5 = "1" Then
            Dim strGPS As String()
            strGPS = Split(KX9.GeoFencingLocationSet5, ",")
            TxtGeoFencingBeacon5.Text = ""
            TxtGeoFencingGPSLat5.Text = strGPS(0)
            TxtGeoFencingGPSLong5.Text = strGPS(1)
            TxtGeoFencingRange5.Text = strGPS(2)
        ElseIf KX9.GeoFencingType5 = "2" Then
            TxtGeoFencingBeacon5.Text = KX9.GeoFencingLocationSet5
        End If

    End Sub

    ''' <summary>
    ''' The hash is shown as sent and the date comes from the reported Unix time. A fixed table of
    ''' hash substrings below can then replace that date.
    ''' </summary>
    Sub FillFormFromIncommingGIT(GIT As GIT)
        txtTimeStamp.Text = Date.Now
        TxtFirmwareHash.Text = GIT.FirmwareHash
        ' An empty date falls back to the localized unknown text from the resources. A non-empty
        ' but non-numeric date yields the epoch through UnixtimeToDate's fallback.
        If GIT.FirmwareDate <> "" Then
            TxtFirmwareDate.Text = UnixtimeToDate(GIT.FirmwareDate).ToString
        Else
            TxtFirmwareDate.Text = My.Resources.strUnknown
        End If
        ' Runs after the reported date has been set, so a match here overrides it. Contains finds
        ' the fixed substring anywhere in the hash, so a longer hash string still matches. Only
        ' the first matching branch applies, and the Date result is converted to text implicitly.
        If GIT.FirmwareHash.Contains("2422a03f0d9bc4770c58c6351e14c48b17bbda0") Then
            TxtFirmwareDate.Text = UnixtimeToDate("1545212467")
        ElseIf GIT.FirmwareHash.Contains("47af9a26579fc4c4a948c5275b4f4da1d658ad8") Then
            TxtFirmwareDate.Text = UnixtimeToDate("1516292118")
        ElseIf GIT.FirmwareHash.Contains("aafebdb5debc416aa54fada7571b0aab45ab150") Then
            TxtFirmwareDate.Text = UnixtimeToDate("1507973321")
        ElseIf GIT.FirmwareHash.Contains("ff0d68fc265ceb994cae5c548fdf4ea73295116") Then
            TxtFirmwareDate.Text = UnixtimeToDate("1504791508")
        ElseIf GIT.FirmwareHash.Contains("5067e0891b342fcbd51b450375f5089823fd8b3") Then
            TxtFirmwareDate.Text = UnixtimeToDate("1487674800")
        End If

        ' An empty module firmware version shows "N/A" rather than a blank box.
        If GIT.TelitFirmwareVersion <> "" Then
            TxtFWTelit.Text = GIT.TelitFirmwareVersion
        Else
            TxtFWTelit.Text = "N/A"
        End If
    End Sub
    ''' <summary>
    ''' Adds the given number of seconds to the Unix epoch built below; for example, "3600" gives
    ''' one hour past midnight on that day. The Date is created without a DateTimeKind, so it is
    ''' Unspecified and no local time-zone shift is applied.
    ''' </summary>
    Function UnixtimeToDate(strUnixTime As String) As Date
        Dim Dat As New Date(1970, 1, 1, 0, 0, 0, 0)
        Try
            ' The string is implicitly converted to Double. A non-numeric string, or a result
            ' beyond the Date range, throws; the exception is swallowed and the epoch itself is
            ' returned. Callers therefore get the same result for bad input as for "0".
            Dat = Dat.AddSeconds(strUnixTime)
        Catch ex As Exception

        End Try
        Return Dat
    End Function

    ''' <summary>
    ''' Shows the PIN exactly as received and does not update txtTimeStamp.
    ''' </summary>
    Sub FillFormFromIncommingGP1(GP1 As GP1)
        TxtPINinsideDevice.Text = GP1.PINInsideDevice
    End Sub

    ''' <summary>
    ''' MK0 through MK15 each fill one plain-text beacon row, offset by one: MKn writes to the
    ''' Beacon(n+1) ID and name boxes, so MK0 fills row 1 and MK15 fills row 16. All sixteen take
    ''' the same MK type and differ only in their target controls.
    ''' </summary>
    Sub FillFormFromIncommingMK0(MK0 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon1ID.Text = MK0.BeaconID
        txtPlainTextBeacon1Plaintext.Text = MK0.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK1(MK1 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon2ID.Text = MK1.BeaconID
        txtPlainTextBeacon2Plaintext.Text = MK1.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK2(MK2 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon3ID.Text = MK2.BeaconID
        txtPlainTextBeacon3Plaintext.Text = MK2.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK3(MK3 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon4ID.Text = MK3.BeaconID
        txtPlainTextBeacon4Plaintext.Text = MK3.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK4(MK4 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon5ID.Text = MK4.BeaconID
        txtPlainTextBeacon5Plaintext.Text = MK4.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK5(MK5 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon6ID.Text = MK5.BeaconID
        txtPlainTextBeacon6Plaintext.Text = MK5.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK6(MK6 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon7ID.Text = MK6.BeaconID
        txtPlainTextBeacon7Plaintext.Text = MK6.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK7(MK7 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon8ID.Text = MK7.BeaconID
        txtPlainTextBeacon8Plaintext.Text = MK7.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK8(MK8 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon9ID.Text = MK8.BeaconID
        txtPlainTextBeacon9Plaintext.Text = MK8.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK9(MK9 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon10ID.Text = MK9.BeaconID
        txtPlainTextBeacon10Plaintext.Text = MK9.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK10(MK10 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon11ID.Text = MK10.BeaconID
        txtPlainTextBeacon11Plaintext.Text = MK10.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK11(MK11 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon12ID.Text = MK11.BeaconID
        txtPlainTextBeacon12Plaintext.Text = MK11.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK12(MK12 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon13ID.Text = MK12.BeaconID
        txtPlainTextBeacon13Plaintext.Text = MK12.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK13(MK13 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon14ID.Text = MK13.BeaconID
        txtPlainTextBeacon14Plaintext.Text = MK13.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK14(MK14 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon15ID.Text = MK14.BeaconID
        txtPlainTextBeacon15Plaintext.Text = MK14.PlainTextName
    End Sub
    Sub FillFormFromIncommingMK15(MK15 As MK)
        txtTimeStamp.Text = Date.Now
        txtPlainTextBeacon16ID.Text = MK15.BeaconID
        txtPlainTextBeacon16Plaintext.Text = MK15.PlainTextName
    End Sub

    ''' <summary>
    ''' Fills phone book slots 1 to 6. Slots 7 to 12 and 13 to 16 come from KXP7 and KXP13 in the
    ''' same way, so the three methods together cover sixteen slots.
    ''' </summary>
    Sub FillFormFromIncommingKXP1(KXP1 As KXP1)
        txtTimeStamp.Text = Date.Now
        'Remove % from Numbers
        KXP1.PhoneNumber1 = Replace(KXP1.PhoneNumber1, "%", "")
        KXP1.PhoneNumber2 = Replace(KXP1.PhoneNumber2, "%", "")
        KXP1.PhoneNumber3 = Replace(KXP1.PhoneNumber3, "%", "")
        KXP1.PhoneNumber4 = Replace(KXP1.PhoneNumber4, "%", "")
        KXP1.PhoneNumber5 = Replace(KXP1.PhoneNumber5, "%", "")
        KXP1.PhoneNumber6 = Replace(KXP1.PhoneNumber6, "%", "")

        ' The percent signs were removed from the object's own fields above, so the caller's KXP1
        ' instance is altered too. A number stored as "12%34" displays as "1234".
        TXTPhonebookVoiceSlot1.Text = KXP1.PhoneNumber1
        TXTPhonebookVoiceSlot2.Text = KXP1.PhoneNumber2
        TXTPhonebookVoiceSlot3.Text = KXP1.PhoneNumber3
        TXTPhonebookVoiceSlot4.Text = KXP1.PhoneNumber4
        TXTPhonebookVoiceSlot5.Text = KXP1.PhoneNumber5
        TXTPhonebookVoiceSlot6.Text = KXP1.PhoneNumber6
    End Sub

    Sub FillFormFromIncommingKXP7(KXP7 As KXP7)
        txtTimeStamp.Text = Date.Now
        ' Same stripping as for KXP1, again written back into the passed object before display.
        KXP7.PhoneNumber7 = Replace(KXP7.PhoneNumber7, "%", "")
        KXP7.PhoneNumber8 = Replace(KXP7.PhoneNumber8, "%", "")
        KXP7.PhoneNumber9 = Replace(KXP7.PhoneNumber9, "%", "")
        KXP7.PhoneNumber10 = Replace(KXP7.PhoneNumber10, "%", "")
        KXP7.PhoneNumber11 = Replace(KXP7.PhoneNumber11, "%", "")
        KXP7.PhoneNumber12 = Replace(KXP7.PhoneNumber12, "%", "")
        TXTPhonebookVoiceSlot7.Text = KXP7.PhoneNumber7
        TXTPhonebookVoiceSlot8.Text = KXP7.PhoneNumber8
        TXTPhonebookVoiceSlot9.Text = KXP7.PhoneNumber9
        TXTPhonebookVoiceSlot10.Text = KXP7.PhoneNumber10
        TXTPhonebookVoiceSlot11.Text = KXP7.PhoneNumber11
        TXTPhonebookVoiceSlot12.Text = KXP7.PhoneNumber12
    End Sub
    ''' <summary>
    ''' Covers only the last four slots, 13 to 16, unlike the six-slot groups before it.
    ''' </summary>
    Sub FillFormFromIncommingKXP13(KXP13 As KXP13)
        txtTimeStamp.Text = Date.Now
        KXP13.PhoneNumber13 = Replace(KXP13.PhoneNumber13, "%", "")
        KXP13.PhoneNumber14 = Replace(KXP13.PhoneNumber14, "%", "")
        KXP13.PhoneNumber15 = Replace(KXP13.PhoneNumber15, "%", "")
        KXP13.PhoneNumber16 = Replace(KXP13.PhoneNumber16, "%", "")
        TXTPhonebookVoiceSlot13.Text = KXP13.PhoneNumber13
        TXTPhonebookVoiceSlot14.Text = KXP13.PhoneNumber14
        TXTPhonebookVoiceSlot15.Text = KXP13.PhoneNumber15
        TXTPhonebookVoiceSlot16.Text = KXP13.PhoneNumber16
    End Sub
    ''' <summary>
    ''' Sets sixteen auto-answer checkboxes and then sixteen center checkboxes. Each box is checked
    ''' only when its flag equals 1, so a value of 0, 2 or any other number clears it.
    ''' </summary>
    Sub FillFormFromIncommingKXF(KXF As KXF)
        txtTimeStamp.Text = Date.Now
        If KXF.Autoanswer1 = 1 Then
            ChkAutoanswer1.Checked = True
        Else
            ChkAutoanswer1.Checked = False
        End If

        If KXF.Autoanswer2 = 1 Then
            ChkAutoanswer2.Checked = True
        Else
            ChkAutoanswer2.Checked = False
        End If

        If KXF.Autoanswer3 = 1 Then
            ChkAutoanswer3.Checked = True
        Else
            ChkAutoanswer3.Checked = False
        End If

        If KXF.Autoanswer4 = 1 Then
            ChkAutoanswer4.Checked = True
        Else
            ChkAutoanswer4.Checked = False
        End If

        If KXF.Autoanswer5 = 1 Then
            ChkAutoanswer5.Checked = True
        Else
            ChkAutoanswer5.Checked = False
        End If

        If KXF.Autoanswer6 = 1 Then
            ChkAutoanswer6.Checked = True
        Else
            ChkAutoanswer6.Checked = False
        End If

        If KXF.Autoanswer7 = 1 Then
            ChkAutoanswer7.Checked = True
        Else
            ChkAutoanswer7.Checked = False
        End If

        If KXF.Autoanswer8 = 1 Then
            ChkAutoanswer8.Checked = True
        Else
            ChkAutoanswer8.Checked = False
        End If

        If KXF.Autoanswer9 = 1 Then
            ChkAutoanswer9.Checked = True
        Else
            ChkAutoanswer9.Checked = False
        End If

        If KXF.Autoanswer10 = 1 Then
            ChkAutoanswer10.Checked = True
        Else
            ChkAutoanswer10.Checked = False
        End If

        If KXF.Autoanswer11 = 1 Then
            ChkAutoanswer11.Checked = True
        Else
            ChkAutoanswer11.Checked = False
        End If

        If KXF.Autoanswer12 = 1 Then
            ChkAutoanswer12.Checked = True
        Else
            ChkAutoanswer12.Checked = False
        End If

        If KXF.Autoanswer13 = 1 Then
            ChkAutoanswer13.Checked = True
        Else
            ChkAutoanswer13.Checked = False
        End If

        If KXF.Autoanswer14 = 1 Then
            ChkAutoanswer14.Checked = True
        Else
            ChkAutoanswer14.Checked = False
        End If

        If KXF.Autoanswer15 = 1 Then
            ChkAutoanswer15.Checked = True
        Else
            ChkAutoanswer15.Checked = False
        End If

        If KXF.Autoanswer16 = 1 Then
            ChkAutoanswer16.Checked = True
        Else
            ChkAutoanswer16.Checked = False
        End If

        'Options Center Menu Checkbox
        If KXF.IsCenter1 = 1 Then
            ' The center flags follow the same equals-1 rule, with flag n driving ChkCenter n.
            ChkCenter1.Checked = True
        Else
            ChkCenter1.Checked = False
        End If

        If KXF.IsCenter2 = 1 Then
            ChkCenter2.Checked = True
        Else
            ChkCenter2.Checked = False
        End If

        If KXF.IsCenter3 = 1 Then
            ChkCenter3.Checked = True
        Else
            ChkCenter3.Checked = False
        End If

        If KXF.IsCenter4 = 1 Then
            ChkCenter4.Checked = True
        Else
            ChkCenter4.Checked = False
        End If

        If KXF.IsCenter5 = 1 Then
            ChkCenter5.Checked = True
        Else
            ChkCenter5.Checked = False
        End If

        If KXF.IsCenter6 = 1 Then
            ChkCenter6.Checked = True
        Else
            ChkCenter6.Checked = False
        End If

        If KXF.IsCenter7 = 1 Then
            ChkCenter7.Checked = True
        Else
            ChkCenter7.Checked = False
        End If

        If KXF.IsCenter8 = 1 Then
            ChkCenter8.Checked = True
        Else
            ChkCenter8.Checked = False
        End If

        If KXF.IsCenter9 = 1 Then
            ChkCenter9.Checked = True
        Else
            ChkCenter9.Checked = False
        End If

        If KXF.IsCenter10 = 1 Then
            ChkCenter10.Checked = True
        Else
            ChkCenter10.Checked = False
        End If

        If KXF.IsCenter11 = 1 Then
            ChkCenter11.Checked = True
        Else
            ChkCenter11.Checked = False
        End If

        If KXF.IsCenter12 = 1 Then
            ChkCenter12.Checked = True
        Else
            ChkCenter12.Checked = False
        End If

        If KXF.IsCenter13 = 1 Then
            ChkCenter13.Checked = True
        Else
            ChkCenter13.Checked = False
        End If

        If KXF.IsCenter14 = 1 Then
            ChkCenter14.Checked = True
        Else
            ChkCenter14.Checked = False
        End If

        If KXF.IsCenter15 = 1 Then
            ChkCenter15.Checked = True
        Else
            ChkCenter15.Checked = False
        End If

        If KXF.IsCenter16 = 1 Then
            ChkCenter16.Checked = True
        Else
            ChkCenter16.Checked = False
        End If
    End Sub
End Class
