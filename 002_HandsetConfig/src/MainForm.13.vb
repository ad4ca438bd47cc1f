' Keeps the outgoing configuration records (KX6Out, KX4Out, KX8Out, KX9Out, KXGOut and GP1Out) in
' step with the form's controls. Each event handler copies a control's value into a field of the
' matching record, often as a "0"/"1" string or a raw combo index. After each KX write the handler
' calls SetKXAckOrUnackInvoker with that record's KXTypes value and False; the GP1 PIN handler
' makes no such call. The KX9 part drives five identical geofence slots, where the type combo
' decides which boxes are shown and cleared, and the text handlers build the slot's location
' string only when the type matches. Clearing a box from a type handler raises that box's
' TextChanged, so the text handlers run in the middle of a type change and see the new
' SelectedIndex.
Imports System.IO.Ports
Imports System.Text.Encoding
Imports System.Net.Sockets
Imports System.Xml.Serialization

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

'==============KX6==================
    Private Sub txtSUPLPort_TextChanged(sender As Object, e As EventArgs) Handles txtSUPLPort.TextChanged
        ' An empty port box sets both the server and the port to "%", but a non-empty box updates
        ' only the port. After the port has been cleared once, SUPLServer stays "%" in KX6Out even
        ' when a port is typed again, because this handler never restores it.
        If (txtSUPLPort.Text = "") Then
            KX6Out.SUPLServer = "%"
            KX6Out.SUPLPort = "%"
        Else
            KX6Out.SUPLPort = txtSUPLPort.Text
        End If

        ' Passing KXTypes.KX6 with False flags the KX6 record after the edit. Every KX handler
        ' below ends with the same call for its own record type, so a new KX control handler
        ' should follow the same pattern.
        SetKXAckOrUnackInvoker(KXTypes.KX6, False)

    End Sub
'==============KX4==================
    Private Sub UpDownAutomaticSelfSMSTimeSync_ValueChanged(sender As Object, e As EventArgs) Handles UpDownAutomaticSelfSMSTimeSync.ValueChanged
        ' The up-down's Decimal Value is assigned as it stands, so any conversion or rounding
        ' depends on how TimeSync is declared in KX4Out.
        KX4Out.TimeSync = UpDownAutomaticSelfSMSTimeSync.Value
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    ''' <summary>
    ''' Left empty: editing the time stamp box changes no record and triggers no
    ''' SetKXAckOrUnackInvoker call.
    ''' </summary>
    Private Sub TxtTimeStamp_TextChanged(sender As Object, e As EventArgs) Handles txtTimeStamp.TextChanged

    End Sub

    ''' <summary>
    ''' Left empty as well, so the notes text never reaches any outgoing record from here.
    ''' </summary>
    Private Sub TxtNotes_TextChanged(sender As Object, e As EventArgs) Handles txtNotes.TextChanged

    End Sub

    '==============KX8==================
    Private Sub chkUseEcoMode_CheckedChange(sender As Object, e As EventArgs) Handles chkUseEcoMode.CheckedChanged
        ' Eco mode and the facility ID/beacon filter settings exclude each other in the UI.
        ' Checking the box enables only the eco network ID, and unchecking it enables only the
        ' facility ID and beacon filter. The flag itself is stored as the string "1" or "0".
        If (chkUseEcoMode.Checked) Then
            KX8Out.UseBeaconEcoMode = "1"
            UpDownFacilityID.Enabled = False
            cbxBeaconFilter.Enabled = False
            NumUpDownEcoNetworkID.Enabled = True
        Else
            KX8Out.UseBeaconEcoMode = "0"
            UpDownFacilityID.Enabled = True
            cbxBeaconFilter.Enabled = True
            NumUpDownEcoNetworkID.Enabled = False
        End If

        ' Called after both branches, so toggling the box in either direction flags KX8.
        SetKXAckOrUnackInvoker(KXTypes.KX8, False)
    End Sub

    Private Sub NumUpDownEcoNetworkID_ValueChanged(sender As Object, e As EventArgs) Handles NumUpDownEcoNetworkID.ValueChanged

        ' Written regardless of chkUseEcoMode, so KX8Out keeps the last network ID even after eco
        ' mode is switched off and the up-down is disabled.
        KX8Out.EcoModeNetworkID = NumUpDownEcoNetworkID.Value
        SetKXAckOrUnackInvoker(KXTypes.KX8, False)
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles lstbxSMSReceived.DoubleClick

        Dim result As DialogResult

        ' Guards a double-click on empty list space, where no item is selected. Otherwise the
        ' selected entry's full ToString text is shown in a plain message box.
        If Not (lstbxSMSReceived.SelectedItem = Nothing) Then
            result = MessageBox.Show(lstbxSMSReceived.SelectedItem.ToString())
        End If

    End Sub


    Private Sub chkUseDevice90Deg_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseDevice90Deg.CheckedChanged
        If (chkUseDevice90Deg.Checked) Then

            ' Stored as the string "1" or "0", the same encoding as the eco mode flag.
            KX8Out.Deviceturn90Deg = "1"
        Else

            KX8Out.Deviceturn90Deg = "0"
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX8, False)
    End Sub

    '=============GP1=====================
    Private Sub TxtPINinsideDevice_TextChanged(sender As Object, e As EventArgs) Handles TxtPINinsideDevice.TextChanged
        ' The PIN text is copied verbatim on every keystroke, empty text included. Unlike the KX
        ' handlers, no SetKXAckOrUnackInvoker call follows.
        GP1Out.PINInsideDevice = TxtPINinsideDevice.Text
    End Sub

    '=============KX9=====================
    Private Sub CBXGeoFencingTyp1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingTyp1.SelectedIndexChanged

        ' Index 0 turns geofence slot 1 off, index 1 selects a GPS fence (latitude, longitude,
        ' range) and index 2 selects a beacon fence. Other indices, such as -1 after the selection
        ' is cleared, skip every branch and leave the boxes as they were.
        If (CBXGeoFencingTyp1.SelectedIndex = 0) Then

            TxtGeoFencingBeacon1.Visible = False
            ' Clearing a box that held text raises its TextChanged handler. That handler checks
            ' CBXGeoFencingTyp1, which already reads 0 here, so it only repeats the KX9 flag call
            ' and writes no location.
            TxtGeoFencingBeacon1.Text = ""
            TxtGeoFencingGPSLong1.Visible = False
            TxtGeoFencingGPSLong1.Text = ""
            TxtGeoFencingGPSLat1.Visible = False
            TxtGeoFencingGPSLat1.Text = ""
            TxtGeoFencingRange1.Visible = False
            TxtGeoFencingRange1.Text = ""

            LblGeoFencingBeaconID1.Visible = False
            LblGeoFencingLat1.Visible = False
            LblGeoFencingLong1.Visible = False
            LblGeoFencingRange1.Visible = False
            ' If the reason combo was not already at 0, this raises
            ' CBXGeoFencingReason1_SelectedIndexChanged, which writes reason 0 into KX9Out before
            ' this handler continues.
            CBXGeoFencingReason1.SelectedIndex = 0
            ' "0" marks the slot as having no location. It overwrites whatever beacon ID or GPS
            ' string the slot held before.
            KX9Out.GeoFencingLocationSet1 = "0"

        ElseIf (CBXGeoFencingTyp1.SelectedIndex = 1) Then
            TxtGeoFencingBeacon1.Visible = False
            ' Clearing the beacon box raises its handler, but with the type now 1 that handler
            ' does not touch the location.
            TxtGeoFencingBeacon1.Text = ""
            ' The GPS boxes are shown but not cleared, and the location is not rebuilt here.
            ' GeoFencingLocationSet1 keeps its previous value, for example "0" or an old beacon
            ' ID, until one of the three GPS boxes raises TextChanged.
            TxtGeoFencingGPSLong1.Visible = True
            TxtGeoFencingGPSLat1.Visible = True
            TxtGeoFencingRange1.Visible = True

            LblGeoFencingBeaconID1.Visible = False
            LblGeoFencingLat1.Visible = True
            LblGeoFencingLong1.Visible = True
            LblGeoFencingRange1.Visible = True

        ElseIf (CBXGeoFencingTyp1.SelectedIndex = 2) Then
            ' The beacon box is shown but not cleared. The location string is not replaced until
            ' the beacon text changes, so a previous GPS string or "0" stays in KX9Out until then.
            TxtGeoFencingBeacon1.Visible = True
            TxtGeoFencingGPSLong1.Visible = False
            ' These clears raise the GPS TextChanged handlers, which see type 2 and therefore skip
            ' rebuilding the GPS string.
            TxtGeoFencingGPSLong1.Text = ""
            TxtGeoFencingGPSLat1.Visible = False
            TxtGeoFencingGPSLat1.Text = ""
            TxtGeoFencingRange1.Visible = False
            TxtGeoFencingRange1.Text = ""

            LblGeoFencingBeaconID1.Visible = True
            LblGeoFencingLat1.Visible = False
            LblGeoFencingLong1.Visible = False
            LblGeoFencingRange1.Visible = False

        End If


        ' The raw combo index becomes the slot type, so the item order in CBXGeoFencingTyp1 must
        ' stay none, GPS, beacon. An index of -1 is stored here too.
        KX9Out.GeoFencingType1 = CBXGeoFencingTyp1.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)

    End Sub

    Private Sub CBXGeoFencingTyp2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingTyp2.SelectedIndexChanged

        ' Slot 2 mirrors slot 1 field for field. A change to one slot's rules has to be repeated
        ' in all five handlers, and each handler must write its own numbered KX9Out fields.
        If (CBXGeoFencingTyp2.SelectedIndex = 0) Then

            TxtGeoFencingBeacon2.Visible = False
            TxtGeoFencingBeacon2.Text = ""
            TxtGeoFencingGPSLong2.Visible = False
            TxtGeoFencingGPSLong2.Text = ""
            TxtGeoFencingGPSLat2.Visible = False
            TxtGeoFencingGPSLat2.Text = ""
            TxtGeoFencingRange2.Visible = False
            TxtGeoFencingRange2.Text = ""

            LblGeoFencingBeaconID2.Visible = False
            LblGeoFencingLat2.Visible = False
            LblGeoFencingLong2.Visible = False
            LblGeoFencingRange2.Visible = False
            ' Raises the slot 2 reason handler when the index actually changes, which stores
            ' reason 0.
            CBXGeoFencingReason2.SelectedIndex = 0
            KX9Out.GeoFencingLocationSet2 = "0"

        ElseIf (CBXGeoFencingTyp2.SelectedIndex = 1) Then
            TxtGeoFencingBeacon2.Visible = False
            TxtGeoFencingBeacon2.Text = ""
            TxtGeoFencingGPSLong2.Visible = True
            TxtGeoFencingGPSLat2.Visible = True
            TxtGeoFencingRange2.Visible = True

            LblGeoFencingBeaconID2.Visible = False
            LblGeoFencingLat2.Visible = True
            LblGeoFencingLong2.Visible = True
            LblGeoFencingRange2.Visible = True

        ElseIf (CBXGeoFencingTyp2.SelectedIndex = 2) Then
            TxtGeoFencingBeacon2.Visible = True
            TxtGeoFencingGPSLong2.Visible = False
            TxtGeoFencingGPSLong2.Text = ""
            TxtGeoFencingGPSLat2.Visible = False
            TxtGeoFencingGPSLat2.Text = ""
            TxtGeoFencingRange2.Visible = False
            TxtGeoFencingRange2.Text = ""

            LblGeoFencingBeaconID2.Visible = True
            LblGeoFencingLat2.Visible = False
            LblGeoFencingLong2.Visible = False
            LblGeoFencingRange2.Visible = False

        End If


        ' Same index-to-type mapping as slot 1: 0 none, 1 GPS, 2 beacon.
        KX9Out.GeoFencingType2 = CBXGeoFencingTyp2.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)

    End Sub

    Private Sub CBXGeoFencingTyp3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingTyp3.SelectedIndexChanged

        ' Slot 3 follows the same three-way rule as slots 1 and 2.
        If (CBXGeoFencingTyp3.SelectedIndex = 0) Then
            TxtGeoFencingBeacon3.Visible = False
            TxtGeoFencingBeacon3.Text = ""
            TxtGeoFencingGPSLong3.Visible = False
            TxtGeoFencingGPSLong3.Text = ""
            TxtGeoFencingGPSLat3.Visible = False
            TxtGeoFencingGPSLat3.Text = ""
            TxtGeoFencingRange3.Visible = False
            TxtGeoFencingRange3.Text = ""

            LblGeoFencingBeaconID3.Visible = False
            LblGeoFencingLat3.Visible = False
            LblGeoFencingLong3.Visible = False
            LblGeoFencingRange3.Visible = False
            CBXGeoFencingReason3.SelectedIndex = 0
            ' The location resets to "0" only in the none branch; the other two branches leave it
            ' for the text handlers.
            KX9Out.GeoFencingLocationSet3 = "0"

        ElseIf (CBXGeoFencingTyp3.SelectedIndex = 1) Then
            TxtGeoFencingBeacon3.Visible = False
            TxtGeoFencingBeacon3.Text = ""
            TxtGeoFencingGPSLong3.Visible = True
            TxtGeoFencingGPSLat3.Visible = True
            TxtGeoFencingRange3.Visible = True

            LblGeoFencingBeaconID3.Visible = False
            LblGeoFencingLat3.Visible = True
            LblGeoFencingLong3.Visible = True
            LblGeoFencingRange3.Visible = True

        ElseIf (CBXGeoFencingTyp3.SelectedIndex = 2) Then
            TxtGeoFencingBeacon3.Visible = True
            TxtGeoFencingGPSLong3.Visible = False
            TxtGeoFencingGPSLong3.Text = ""
            TxtGeoFencingGPSLat3.Visible = False
            TxtGeoFencingGPSLat3.Text = ""
            TxtGeoFencingRange3.Visible = False
            TxtGeoFencingRange3.Text = ""

            LblGeoFencingBeaconID3.Visible = True
            LblGeoFencingLat3.Visible = False
            LblGeoFencingLong3.Visible = False
            LblGeoFencingRange3.Visible = False

        End If


        KX9Out.GeoFencingType3 = CBXGeoFencingTyp3.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)

    End Sub

    Private Sub CBXGeoFencingTyp4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingTyp4.SelectedIndexChanged

        ' Slot 4 follows the same rule. Its clears also trigger the slot 4 text handlers, which
        ' check CBXGeoFencingTyp4.
        If (CBXGeoFencingTyp4.SelectedIndex = 0) Then
            TxtGeoFencingBeacon4.Visible = False
            TxtGeoFencingBeacon4.Text = ""
            TxtGeoFencingGPSLong4.Visible = False
            TxtGeoFencingGPSLong4.Text = ""
            TxtGeoFencingGPSLat4.Visible = False
            TxtGeoFencingGPSLat4.Text = ""
            TxtGeoFencingRange4.Visible = False
            TxtGeoFencingRange4.Text = ""

            LblGeoFencingBeaconID4.Visible = False
            LblGeoFencingLat4.Visible = False
            LblGeoFencingLong4.Visible = False
            LblGeoFencingRange4.Visible = False
            CBXGeoFencingReason4.SelectedIndex = 0
            KX9Out.GeoFencingLocationSet4 = "0"

        ElseIf (CBXGeoFencingTyp4.SelectedIndex = 1) Then
            TxtGeoFencingBeacon4.Visible = False
            TxtGeoFencingBeacon4.Text = ""
            TxtGeoFencingGPSLong4.Visible = True
            TxtGeoFencingGPSLat4.Visible = True
            TxtGeoFencingRange4.Visible = True

            LblGeoFencingBeaconID4.Visible = False
            LblGeoFencingLat4.Visible = True
            LblGeoFencingLong4.Visible = True
            LblGeoFencingRange4.Visible = True

        ElseIf (CBXGeoFencingTyp4.SelectedIndex = 2) Then
            TxtGeoFencingBeacon4.Visible = True
            TxtGeoFencingGPSLong4.Visible = False
            TxtGeoFencingGPSLong4.Text = ""
            TxtGeoFencingGPSLat4.Visible = False
            TxtGeoFencingGPSLat4.Text = ""
            TxtGeoFencingRange4.Visible = False
            TxtGeoFencingRange4.Text = ""

            LblGeoFencingBeaconID4.Visible = True
            LblGeoFencingLat4.Visible = False
            LblGeoFencingLong4.Visible = False
            LblGeoFencingRange4.Visible = False

        End If


        ' Stored after the branch, so the text handlers triggered above ran while GeoFencingType4
        ' still held the old type.
        KX9Out.GeoFencingType4 = CBXGeoFencingTyp4.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)

    End Sub

    Private Sub CBXGeoFencingTyp5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingTyp5.SelectedIndexChanged

        ' Slot 5, the last of the five slots, uses the same rule.
        If (CBXGeoFencingTyp5.SelectedIndex = 0) Then
            TxtGeoFencingBeacon5.Visible = False
            TxtGeoFencingBeacon5.Text = ""
            TxtGeoFencingGPSLong5.Visible = False
            TxtGeoFencingGPSLong5.Text = ""
            TxtGeoFencingGPSLat5.Visible = False
            TxtGeoFencingGPSLat5.Text = ""
            TxtGeoFencingRange5.Visible = False
            TxtGeoFencingRange5.Text = ""

            LblGeoFencingBeaconID5.Visible = False
            LblGeoFencingLat5.Visible = False
            LblGeoFencingLong5.Visible = False
            LblGeoFencingRange5.Visible = False
            CBXGeoFencingReason5.SelectedIndex = 0
            KX9Out.GeoFencingLocationSet5 = "0"

        ElseIf (CBXGeoFencingTyp5.SelectedIndex = 1) Then
            TxtGeoFencingBeacon5.Visible = False
            TxtGeoFencingBeacon5.Text = ""
            TxtGeoFencingGPSLong5.Visible = True
            TxtGeoFencingGPSLat5.Visible = True
            TxtGeoFencingRange5.Visible = True

            LblGeoFencingBeaconID5.Visible = False
            LblGeoFencingLat5.Visible = True
            LblGeoFencingLong5.Visible = True
            LblGeoFencingRange5.Visible = True

        ElseIf (CBXGeoFencingTyp5.SelectedIndex = 2) Then
            TxtGeoFencingBeacon5.Visible = True
            TxtGeoFencingGPSLong5.Visible = False
            TxtGeoFencingGPSLong5.Text = ""
            TxtGeoFencingGPSLat5.Visible = False
            TxtGeoFencingGPSLat5.Text = ""
            TxtGeoFencingRange5.Visible = False
            TxtGeoFencingRange5.Text = ""

            LblGeoFencingBeaconID5.Visible = True
            LblGeoFencingLat5.Visible = False
            LblGeoFencingLong5.Visible = False
            LblGeoFencingRange5.Visible = False

        End If


        ' Ends the type handlers. As for the other slots, the type is flagged even when the index
        ' fell outside 0–2.
        KX9Out.GeoFencingType5 = CBXGeoFencingTyp5.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)

    End Sub

    Private Sub CBXGeoFencingReason1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingReason1.SelectedIndexChanged
        ' The reason is stored as the raw combo index. The type handler drives it to 0 whenever
        ' the slot is switched off.
        KX9Out.GeoFencingReason1 = CBXGeoFencingReason1.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub CBXGeoFencingReason2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingReason2.SelectedIndexChanged
        ' Slot 2 reason, same index storage as slot 1.
        KX9Out.GeoFencingReason2 = CBXGeoFencingReason2.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub CBXGeoFencingReason3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingReason3.SelectedIndexChanged
        ' Slot 3 reason, stored as the raw index.
        KX9Out.GeoFencingReason3 = CBXGeoFencingReason3.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub CBXGeoFencingReason4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingReason4.SelectedIndexChanged
        ' Slot 4 reason, stored as the raw index.
        KX9Out.GeoFencingReason4 = CBXGeoFencingReason4.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub CBXGeoFencingReason5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBXGeoFencingReason5.SelectedIndexChanged
        ' Slot 5 reason, stored as the raw index.
        KX9Out.GeoFencingReason5 = CBXGeoFencingReason5.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingBeacon1_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingBeacon1.TextChanged
        ' The beacon text becomes the location only in beacon mode (index 2). In any other mode,
        ' including when a type handler clears this box, only the KX9 flag call runs.
        If (CBXGeoFencingTyp1.SelectedIndex = 2) Then

            KX9Out.GeoFencingLocationSet1 = TxtGeoFencingBeacon1.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingBeacon2_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingBeacon2.TextChanged
        ' Same beacon-mode guard for slot 2. An empty box in beacon mode stores an empty location,
        ' not "0".
        If (CBXGeoFencingTyp2.SelectedIndex = 2) Then

            KX9Out.GeoFencingLocationSet2 = TxtGeoFencingBeacon2.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingBeacon3_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingBeacon3.TextChanged
        ' Slot 3 beacon text, guarded the same way.
        If (CBXGeoFencingTyp3.SelectedIndex = 2) Then

            KX9Out.GeoFencingLocationSet3 = TxtGeoFencingBeacon3.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingBeacon4_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingBeacon4.TextChanged
        ' Slot 4 beacon text, guarded the same way.
        If (CBXGeoFencingTyp4.SelectedIndex = 2) Then

            KX9Out.GeoFencingLocationSet4 = TxtGeoFencingBeacon4.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingBeacon5_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingBeacon5.TextChanged

        ' Slot 5 beacon text, guarded the same way.
        If (CBXGeoFencingTyp5.SelectedIndex = 2) Then

            KX9Out.GeoFencingLocationSet5 = TxtGeoFencingBeacon5.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLat1_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLat1.TextChanged
        ' In GPS mode the location is "latitude,longitude,range" built from the three boxes as
        ' typed, without validation. For example, "48.1", "11.5" and "100" give "48.1,11.5,100",
        ' and an empty longitude gives "48.1,,100".
        If (CBXGeoFencingTyp1.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet1 = TxtGeoFencingGPSLat1.Text + "," + TxtGeoFencingGPSLong1.Text + "," + TxtGeoFencingRange1.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLat2_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLat2.TextChanged
        ' Slot 2 builds the same comma-joined string from its own three boxes.
        If (CBXGeoFencingTyp2.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet2 = TxtGeoFencingGPSLat2.Text + "," + TxtGeoFencingGPSLong2.Text + "," + TxtGeoFencingRange2.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLat3_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLat3.TextChanged
        ' Slot 3 builds the same comma-joined string from its own three boxes.
        If (CBXGeoFencingTyp3.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet3 = TxtGeoFencingGPSLat3.Text + "," + TxtGeoFencingGPSLong3.Text + "," + TxtGeoFencingRange3.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLat4_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLat4.TextChanged
        ' Slot 4 builds the same comma-joined string from its own three boxes.
        If (CBXGeoFencingTyp4.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet4 = TxtGeoFencingGPSLat4.Text + "," + TxtGeoFencingGPSLong4.Text + "," + TxtGeoFencingRange4.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLat5_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLat5.TextChanged
        ' Slot 5 builds the same comma-joined string from its own three boxes.
        If (CBXGeoFencingTyp5.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet5 = TxtGeoFencingGPSLat5.Text + "," + TxtGeoFencingGPSLong5.Text + "," + TxtGeoFencingRange5.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLong1_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLong1.TextChanged
        ' Rebuilds exactly the latitude handler's string, so the result does not depend on which
        ' of the three boxes was edited last.
        If (CBXGeoFencingTyp1.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet1 = TxtGeoFencingGPSLat1.Text + "," + TxtGeoFencingGPSLong1.Text + "," + TxtGeoFencingRange1.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLong2_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLong2.TextChanged
        ' Slot 2 longitude edit rebuilds the full three-part string.
        If (CBXGeoFencingTyp2.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet2 = TxtGeoFencingGPSLat2.Text + "," + TxtGeoFencingGPSLong2.Text + "," + TxtGeoFencingRange2.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLong3_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLong3.TextChanged
        ' Slot 3 longitude edit rebuilds the full three-part string.
        If (CBXGeoFencingTyp3.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet3 = TxtGeoFencingGPSLat3.Text + "," + TxtGeoFencingGPSLong3.Text + "," + TxtGeoFencingRange3.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLong4_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLong4.TextChanged
        ' Slot 4 longitude edit rebuilds the full three-part string.
        If (CBXGeoFencingTyp4.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet4 = TxtGeoFencingGPSLat4.Text + "," + TxtGeoFencingGPSLong4.Text + "," + TxtGeoFencingRange4.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingGPSLong5_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingGPSLong5.TextChanged
        ' Slot 5 longitude edit rebuilds the full three-part string.
        If (CBXGeoFencingTyp5.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet5 = TxtGeoFencingGPSLat5.Text + "," + TxtGeoFencingGPSLong5.Text + "," + TxtGeoFencingRange5.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingRange1_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingRange1.TextChanged
        ' The range is the third comma-separated part. Typing only a range in a fresh GPS slot
        ' gives ",,100".
        If (CBXGeoFencingTyp1.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet1 = TxtGeoFencingGPSLat1.Text + "," + TxtGeoFencingGPSLong1.Text + "," + TxtGeoFencingRange1.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingRange2_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingRange2.TextChanged
        ' Slot 2 range edit rebuilds the string in the same order.
        If (CBXGeoFencingTyp2.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet2 = TxtGeoFencingGPSLat2.Text + "," + TxtGeoFencingGPSLong2.Text + "," + TxtGeoFencingRange2.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingRange3_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingRange3.TextChanged
        ' Slot 3 range edit rebuilds the string in the same order.
        If (CBXGeoFencingTyp3.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet3 = TxtGeoFencingGPSLat3.Text + "," + TxtGeoFencingGPSLong3.Text + "," + TxtGeoFencingRange3.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingRange4_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingRange4.TextChanged
        ' Slot 4 range edit rebuilds the string in the same order.
        If (CBXGeoFencingTyp4.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet4 = TxtGeoFencingGPSLat4.Text + "," + TxtGeoFencingGPSLong4.Text + "," + TxtGeoFencingRange4.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    Private Sub TxtGeoFencingRange5_TextChanged(sender As Object, e As EventArgs) Handles TxtGeoFencingRange5.TextChanged
        ' Slot 5 range edit rebuilds the string in the same order.
        If (CBXGeoFencingTyp5.SelectedIndex = 1) Then

            KX9Out.GeoFencingLocationSet5 = TxtGeoFencingGPSLat5.Text + "," + TxtGeoFencingGPSLong5.Text + "," + TxtGeoFencingRange5.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX9, False)
    End Sub

    '=============KXG=====================

    Private Sub UpDownDTMFTimeHuman_ValueChanged(sender As Object, e As EventArgs) Handles UpDownDTMFTimeHuman.ValueChanged
        ' The up-down's Decimal Value is assigned directly, so its Minimum, Maximum and
        ' DecimalPlaces settings bound what KXGOut can receive.
        KXGOut.WaitUntilHumanKeyPress = UpDownDTMFTimeHuman.Value
        SetKXAckOrUnackInvoker(KXTypes.KXG, False)
    End Sub

    Private Sub UpDownDTMFTimeMachine_ValueChanged(sender As Object, e As EventArgs) Handles UpDownDTMFTimeMachine.ValueChanged
        ' Same direct assignment for the second wait time, followed by the KXG flag call.
        KXGOut.WaitUntilMachinePlayedTone = UpDownDTMFTimeMachine.Value
        SetKXAckOrUnackInvoker(KXTypes.KXG, False)
    End Sub
End Class
