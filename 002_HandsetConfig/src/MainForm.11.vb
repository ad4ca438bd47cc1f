' Turns edits on the handset configuration form into values in the outgoing KX settings objects,
' and passes False for the edited block to SetKXAckOrUnackInvoker after each change. Alarm routing
' works as a loop. Selecting a tab rebuilds ListBox1 with 19 destinations: 16 phone numbers, then
' HTTP, TCP and ISM. Selecting a destination reads its stored bitmask and ticks the matching
' checkboxes, and ticking a box rebuilds the mask from all boxes and writes it back to that
' destination's field. Three methods share the list's index order, and
' FillingAlarmRoutingCheckboxes stops the refill from being read back as user edits; most other
' handlers copy one control value into one field, storing "%" for empty text.
Imports System.IO.Ports
Imports System.Reflection
Imports System.Runtime.InteropServices
Partial Public Class MainForm

#Region "GUI Events - OL"

    ' --------KXC categories  KXC Formated
    Private Sub ChkAlarmRoutingCheckedChange(sender As Object, e As EventArgs) Handles _
            ChkRouteBat20Percent.CheckedChanged, ChkRouteAlarmReset.CheckedChanged, _
            ChkRouteBeaconBatLow.CheckedChanged, ChkRouteBlackButton.CheckedChanged, _
            ChkRouteCrashAlarm.CheckedChanged, ChkRouteDeviceInCharger.CheckedChanged, _
            ChkRouteDeviceLost.CheckedChanged, ChkRouteDeviceOff.CheckedChanged, _
            ChkRouteDeviceOn.CheckedChanged, ChkRouteDeviceOutOfCharger.CheckedChanged, _
            ChkRouteEscapeAlarm.CheckedChanged, ChkRouteGeofencing.CheckedChanged, _
            ChkRouteGreenButton.CheckedChanged, ChkRouteLifecheck.CheckedChanged, _
            ChkRouteNoMotionAlarm.CheckedChanged, ChkRoutePanicButton.CheckedChanged, _
            ChkRouteRedButtonAlarm.CheckedChanged, ChkRouteSensorTestFailed.CheckedChanged, _
            ChkRouteShaloshBatEmpty.CheckedChanged, ChkRouteSOSDialed.CheckedChanged, _
            ChkRouteTiltAlarm.CheckedChanged, ChkRouteTimeAlarm.CheckedChanged, _
            ChkRouteWatchmenMode.CheckedChanged, ChkReppollinoLifecheck.CheckedChanged
        ' Refilling the boxes sets Checked on each one and so raises this handler many times; the
        ' guard stops those calls from rebuilding a mask out of a half-updated set of boxes.
        If FillingAlarmRoutingCheckboxes Then Return
        ' The mask is rebuilt from all 24 boxes rather than by flipping one bit, so the stored
        ' value for the destination is replaced whole and bits 0, 4, 5, 19 and 20, which no box
        ' sets, end up zero. Each box owns a distinct power of two, so += works like a bitwise Or.
        ' The largest weight is 2^28, so the sum always fits in an Integer.
        Dim RoutingMask As Integer = 0 ' bitmask routing
        'KX layout 1
        If ChkRouteBat20Percent.Checked = True Then
            ' Example: with Bat20Percent, PanicButton and Lifecheck ticked, the mask is 2 + 8 +
            ' 131072 = 131082.
            RoutingMask += 2
        End If

        If ChkRouteAlarmReset.Checked = True Then
            RoutingMask += 4
        End If

        If ChkRoutePanicButton.Checked = True Then
            RoutingMask += 8
        End If

        If ChkRouteGreenButton.Checked = True Then
            RoutingMask += 64
        End If

        If ChkRouteBlackButton.Checked = True Then
            RoutingMask += 128
        End If
        If ChkRouteRedButtonAlarm.Checked = True Then
            RoutingMask += 256
        End If
        If ChkRouteTimeAlarm.Checked = True Then
            RoutingMask += 512
        End If
        If ChkRouteNoMotionAlarm.Checked = True Then
            RoutingMask += 1024
        End If
        If ChkRouteTiltAlarm.Checked = True Then
            RoutingMask += 2048
        End If
        If ChkRouteWatchmenMode.Checked = True Then
            RoutingMask += 4096
        End If
        'KX layout 2
        If ChkRouteBeaconBatLow.Checked = True Then
            RoutingMask += 8192
        End If
        If ChkRouteDeviceOff.Checked = True Then
            RoutingMask += 32768
        End If
        If ChkRouteDeviceOn.Checked = True Then
            RoutingMask += 65536
        End If
        If ChkRouteLifecheck.Checked = True Then
            RoutingMask += 131072
        End If
        ' This test is out of numeric order, since 16384 lies between 8192 and 32768; the order of
        ' the additions does not change the sum.
        If ChkRouteSensorTestFailed.Checked = True Then
            RoutingMask += 16384
        End If
        If ChkRouteShaloshBatEmpty.Checked = True Then
            RoutingMask += 262144
        End If
        If ChkRouteSOSDialed.Checked = True Then
            RoutingMask += 2097152
        End If
        If ChkRouteCrashAlarm.Checked = True Then
            RoutingMask += 8388608
        End If
        If ChkRouteDeviceLost.Checked = True Then
            RoutingMask += 16777216
        End If
        If ChkRouteGeofencing.Checked = True Then
            RoutingMask += 4194304
        End If
        If ChkRouteDeviceOutOfCharger.Checked = True Then
            RoutingMask += 33554432
        End If
        If ChkRouteDeviceInCharger.Checked = True Then
            RoutingMask += 67108864
        End If
        If ChkRouteEscapeAlarm.Checked = True Then
            RoutingMask += 134217728
        End If
        If ChkReppollinoLifecheck.Checked = True Then
            ' Bit 28 is the highest weight used here; it matches the &H10000000 test used when the
            ' boxes are refilled.
            RoutingMask += 268435456 ' = BD 28
        End If

        ' get what telephone number is selected 
        If ListBox1.SelectedIndex = 0 Then
            ' Indexes 0 to 9 write to KXC1Out and indexes 10 to 18 write to KXC2Out. This follows
            ' the item order built by FillAlarmRoutingListBox and the mapping read by
            ' GetKXCBitmaskFromSelectedIndex. With nothing selected (-1), no field is written.
            KXC1Out.AlarmReason1 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 1 Then
            KXC1Out.AlarmReason2 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 2 Then
            KXC1Out.AlarmReason3 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 3 Then
            KXC1Out.AlarmReason4 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 4 Then
            KXC1Out.AlarmReason5 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 5 Then
            KXC1Out.AlarmReason6 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 6 Then
            KXC1Out.AlarmReason7 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 7 Then
            KXC1Out.AlarmReason8 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 8 Then
            KXC1Out.AlarmReason9 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 9 Then
            KXC1Out.AlarmReason10 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 10 Then
            ' From index 10 on, the masks go to the second block, KXC2Out.
            KXC2Out.AlarmReason11 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 11 Then
            KXC2Out.AlarmReason12 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 12 Then
            KXC2Out.AlarmReason13 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 13 Then
            KXC2Out.AlarmReason14 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 14 Then
            KXC2Out.AlarmReason15 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 15 Then
            KXC2Out.AlarmReason16 = RoutingMask
        End If
        If ListBox1.SelectedIndex = 16 Then
            ' Indexes 16 to 18 are the HTTP, TCP and ISM entries that FillAlarmRoutingListBox adds
            ' last.
            KXC2Out.AlarmReasonHTTP = RoutingMask
        End If
        If ListBox1.SelectedIndex = 17 Then
            KXC2Out.AlarmReasonTCP = RoutingMask
        End If
        If ListBox1.SelectedIndex = 18 Then
            KXC2Out.AlarmReasonISM = RoutingMask
        End If

        ' Both blocks are marked unacknowledged whichever destination changed. This also happens
        ' when nothing is selected.
        SetKXAckOrUnackInvoker(KXTypes.KXC1, False)
        SetKXAckOrUnackInvoker(KXTypes.KXC2, False)

    End Sub

    ' Tab selected 
    Private Sub TabControlTabChanged(sender As Object, e As EventArgs) Handles TabControl1.Selected
        ' fill listbox with phonenumbers and http
        FillAlarmRoutingListBox()
        ' set pointer to first index in Listbox1 
        ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Every change of selection loads the chosen destination's mask into the boxes, including the
    ''' change forced by the tab handler. Nothing is written back to the mask from here.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        FillAlarmRoutingCheckboxesFromKXCBitmask(ListBox1.SelectedIndex)
    End Sub

    ''' <summary>
    ''' True only while FillAlarmRoutingCheckboxesFromKXCBitmask sets the boxes.
    ''' ChkAlarmRoutingCheckedChange reads it to ignore those changes made by code.
    ''' </summary>
    Private FillingAlarmRoutingCheckboxes As Boolean = False

    ''' <summary>
    ''' ListBoxIndex uses the same 0 to 18 numbering as ListBox1 and the mask setters in
    ''' ChkAlarmRoutingCheckedChange.
    ''' </summary>
    Private Sub FillAlarmRoutingCheckboxesFromKXCBitmask(ByVal ListBoxIndex As Integer)

        ' The mask is read once, before any box changes. While the boxes are refilled,
        ' ChkAlarmRoutingCheckedChange returns at once, so the stored value, including any bits
        ' that no box covers, stays as it is and no block is marked as changed.
        Dim bin As String = GetKXCBitmaskFromSelectedIndex(ListBoxIndex)

        FillingAlarmRoutingCheckboxes = True
        Try
            ' bin is a String, so each And converts it to a number at run time, and the field must
            ' hold a decimal integer in text form. The hex masks are the same weights as the
            ' decimal values added when the mask is built, e.g. &H20000 = 131072. Example:
            ' "131082" ticks Bat20Percent (&H2), PanicButton (&H8) and Lifecheck (&H20000) and
            ' clears every other box.
            ChkRouteBat20Percent.Checked = ( _
                (bin And &H2) <> 0)
            ChkRouteBeaconBatLow.Checked = ( _
                (bin And &H2000) <> 0)
            ChkRouteCrashAlarm.Checked = ( _
                (bin And &H800000) <> 0)
            ChkRouteDeviceLost.Checked = ( _
                (bin And &H1000000) <> 0)
            ChkRouteDeviceOff.Checked = ( _
                (bin And &H8000) <> 0)
            ChkRouteDeviceOn.Checked = ( _
                (bin And &H10000) <> 0)
            ChkRouteGeofencing.Checked = ( _
                (bin And &H400000) <> 0)
            ChkRouteLifecheck.Checked = ( _
                (bin And &H20000) <> 0)
            ChkRouteNoMotionAlarm.Checked = ( _
                (bin And &H400) <> 0)
            ChkRouteRedButtonAlarm.Checked = ( _
                (bin And &H100) <> 0)
            ChkRouteSensorTestFailed.Checked = ( _
                (bin And &H4000) <> 0)
            ChkRouteShaloshBatEmpty.Checked = ( _
                (bin And &H40000) <> 0)
            ChkRouteSOSDialed.Checked = ( _
                (bin And &H200000) <> 0)
            ChkRouteTiltAlarm.Checked = ( _
                (bin And &H800) <> 0)
            ChkRouteTimeAlarm.Checked = ( _
                (bin And &H200) <> 0)
            ChkRouteWatchmenMode.Checked = ( _
                (bin And &H1000) <> 0)
            ChkRouteAlarmReset.Checked = ( _
                (bin And &H4) <> 0)
            ChkRoutePanicButton.Checked = ( _
                (bin And &H8) <> 0)
            ChkRouteGreenButton.Checked = ( _
                (bin And &H40) <> 0)
            ChkRouteBlackButton.Checked = ( _
                (bin And &H80) <> 0)
            ChkRouteDeviceOutOfCharger.Checked = ( _
                (bin And &H2000000) <> 0)
            ChkRouteDeviceInCharger.Checked = ( _
                (bin And &H4000000) <> 0)
            ChkRouteEscapeAlarm.Checked = ( _
                (bin And &H8000000) <> 0)
            ChkReppollinoLifecheck.Checked = ( _
                (bin And &H10000000) <> 0)
        Finally
            ' The flag is reset in Finally so that an exception while converting the mask cannot
            ' leave it set; a flag left set would make every later box click be ignored.
            FillingAlarmRoutingCheckboxes = False
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored mask for a list position as a String. The branches mirror the setters in
    ''' ChkAlarmRoutingCheckedChange, so a destination added to one must be added to both.
    ''' </summary>
    Private Function GetKXCBitmaskFromSelectedIndex(ByVal Index As Integer) As String
        If Index = 0 Then
            Return KXC1Out.AlarmReason1
        ElseIf Index = 1 Then
            Return KXC1Out.AlarmReason2
        ElseIf Index = 2 Then
            Return KXC1Out.AlarmReason3
        ElseIf Index = 3 Then
            Return KXC1Out.AlarmReason4
        ElseIf Index = 4 Then
            Return KXC1Out.AlarmReason5
        ElseIf Index = 5 Then
            Return KXC1Out.AlarmReason6
        ElseIf Index = 6 Then
            Return KXC1Out.AlarmReason7
        ElseIf Index = 7 Then
            Return KXC1Out.AlarmReason8
        ElseIf Index = 8 Then
            Return KXC1Out.AlarmReason9
        ElseIf Index = 9 Then
            Return KXC1Out.AlarmReason10
        ElseIf Index = 10 Then
            ' Index 10 is the first destination held in KXC2Out rather than KXC1Out.
            Return KXC2Out.AlarmReason11
        ElseIf Index = 11 Then
            Return KXC2Out.AlarmReason12
        ElseIf Index = 12 Then
            Return KXC2Out.AlarmReason13
        ElseIf Index = 13 Then
            Return KXC2Out.AlarmReason14
        ElseIf Index = 14 Then
            Return KXC2Out.AlarmReason15
        ElseIf Index = 15 Then
            Return KXC2Out.AlarmReason16
        ElseIf Index = 16 Then
            ' Index 16 is the HTTP entry, and 17 and 18 are the fixed TCP and ISM entries.
            Return KXC2Out.AlarmReasonHTTP
        ElseIf Index = 17 Then
            Return KXC2Out.AlarmReasonTCP
        ElseIf Index = 18 Then
            Return KXC2Out.AlarmReasonISM
        Else
            ' Any index outside 0 to 18, such as -1 when nothing is selected, falls back to the
            ' first destination's mask, so the boxes then show AlarmReason1.
            Return KXC1Out.AlarmReason1
        End If
    End Function

    ' Alarm routing phonenumbers and HTTP 
    Private Sub FillAlarmRoutingListBox()
        ' Empty listbox 
        ListBox1.Items.Clear()

        ' phonenumbers
        ' Number 1
        If KXP1Out.PhoneNumber1 <> "%" Then
            ' The order of items fixes what each index means to the routing handlers. A field
            ' holding "%" counts as unset and is shown as a dashed placeholder, so every slot is
            ' still added and later positions never shift.
            ListBox1.Items.Add(KXP1Out.PhoneNumber1) 'Index 0
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 2 
        If KXP1Out.PhoneNumber2 <> "%" Then
            ListBox1.Items.Add(KXP1Out.PhoneNumber2) 'Index 1
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 3 
        If KXP1Out.PhoneNumber3 <> "%" Then
            ListBox1.Items.Add(KXP1Out.PhoneNumber3) 'Index 2
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 4
        If KXP1Out.PhoneNumber4 <> "%" Then
            ListBox1.Items.Add(KXP1Out.PhoneNumber4) 'Index 3
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 5
        If KXP1Out.PhoneNumber5 <> "%" Then
            ListBox1.Items.Add(KXP1Out.PhoneNumber5) 'Index 4
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 6
        If KXP1Out.PhoneNumber6 <> "%" Then
            ListBox1.Items.Add(KXP1Out.PhoneNumber6) 'Index5
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 7
        If KXP7Out.PhoneNumber7 <> "%" Then
            ' Numbers 1 to 6 come from KXP1Out, 7 to 12 from KXP7Out and 13 to 16 from KXP13Out.
            ListBox1.Items.Add(KXP7Out.PhoneNumber7) 'Index 6
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 8 
        If KXP7Out.PhoneNumber8 <> "%" Then
            ListBox1.Items.Add(KXP7Out.PhoneNumber8) 'Index 7
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 9 
        If KXP7Out.PhoneNumber9 <> "%" Then
            ListBox1.Items.Add(KXP7Out.PhoneNumber9) 'Index 8
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 10
        If KXP7Out.PhoneNumber10 <> "%" Then
            ListBox1.Items.Add(KXP7Out.PhoneNumber10) 'Index 9
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 11
        If KXP7Out.PhoneNumber11 <> "%" Then
            ListBox1.Items.Add(KXP7Out.PhoneNumber11) 'Index 10
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 12
        If KXP7Out.PhoneNumber12 <> "%" Then
            ListBox1.Items.Add(KXP7Out.PhoneNumber12) 'Index 11
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 13
        If KXP13Out.PhoneNumber13 <> "%" Then
            ListBox1.Items.Add(KXP13Out.PhoneNumber13) 'Index 12
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 14
        If KXP13Out.PhoneNumber14 <> "%" Then
            ListBox1.Items.Add(KXP13Out.PhoneNumber14) 'Index 13
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 15
        If KXP13Out.PhoneNumber15 <> "%" Then
            ListBox1.Items.Add(KXP13Out.PhoneNumber15) 'Index 14
        Else
            ListBox1.Items.Add("----------")
        End If
        ' Number 16
        If KXP13Out.PhoneNumber16 <> "%" Then
            ListBox1.Items.Add(KXP13Out.PhoneNumber16) 'Index 15
        Else
            ListBox1.Items.Add("----------")
        End If

        ' http 
        ' http 1
        If KXA1Out.URI1 <> "%" Then
            ' Only the first URI is listed, with the prefix "HTTP: "; an unset URI still takes
            ' index 16.
            ListBox1.Items.Add(String.Format("HTTP: {0}", KXA1Out.URI1)) 'Index 16 
        Else
            ListBox1.Items.Add("HTTP: ----------")
        End If
        ' TCP Ip 
        ListBox1.Items.Add("TCP") 'Index 17 
        ' ISM Ip 
        ListBox1.Items.Add("ISM") 'Index 18 

    End Sub

#End Region

#Region "GUI Events - FX"
    '-------KXF categories KXF Formated
    'KX2 ------------------ QF2

    ' SMS Plain text ASCI
    Private Sub ChkPlaintextSMS_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPlaintextSMS.CheckedChanged
        ' The destination is checked only when this box is toggled. With no destination, SMSType
        ' becomes an empty string, not the "%" used by the text handlers. Typing a destination
        ' afterwards does not recompute the value here.
        If txtSMSDestination.Text = "" Then 'Enable seting only if there is a number entered in the destinetion
            KX2Out.SMSType = ""
        Else
            If ChkPlaintextSMS.Checked = True Then
                ' The setting is stored as the text "1" or "0" rather than as a Boolean.
                KX2Out.SMSType = "1"
            Else
                KX2Out.SMSType = "0"
            End If
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    ' Config SMS destination same as own device 
    Private Sub chkUseSameNumber_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseSameNumber.CheckedChanged
        ' Copying into TxtConfigDestinationNumber raises its TextChanged handler, which mirrors
        ' the text back, fills txtFreeSMSDestination and saves the setting. txtOwnDeviceNumber is
        ' then disabled, so it can change only through the destination field.
        If chkUseSameNumber.Checked = True Then
            TxtConfigDestinationNumber.Text = txtOwnDeviceNumber.Text
            txtOwnDeviceNumber.Enabled = False
        Else
            ' Unticking only re-enables the field; both numbers keep their current text.
            txtOwnDeviceNumber.Enabled = True
        End If
    End Sub

    ' Config and Freesms destination same as way 
    Private Sub txtConfigDestinationNumber_TextChanged(sender As Object, e As EventArgs) Handles TxtConfigDestinationNumber.TextChanged
        ' While the two are linked, the own device number follows every change to the destination.
        If chkUseSameNumber.Checked Then
            txtOwnDeviceNumber.Text = TxtConfigDestinationNumber.Text
        End If
        ' The free-SMS destination always follows the destination number, whether or not the
        ' numbers are linked. The value is then stored with SaveSetting on every change, so each
        ' keystroke writes the setting; no KX block is flagged here.
        txtFreeSMSDestination.Text = TxtConfigDestinationNumber.Text
        ' save to SystemSettings
        SaveSetting(myAppname, "Settings", "LastConfigDestinationNumber", TxtConfigDestinationNumber.Text)
    End Sub


    ' KX3  ------------------- KF3

    ' Setting Beacon expected function
    Private Sub cbxGPSMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxGPSMode.SelectedIndexChanged
        ' SelectedIndex is stored as the value, so the combo's item order defines what is stored;
        ' a cleared selection would store -1.
        KX4Out.BeaconFilterGPS_GEO = cbxGPSMode.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    ' Settings Beacon behaviour and function
    Private Sub cbxBeaconMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxBeaconMode.SelectedIndexChanged
        ' The same index-as-value rule applies here, but this setting goes to KX3, while the two
        ' beacon filter combos write to KX4.
        KX3Out.BeaconReceiver = cbxBeaconMode.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' Setting Beacon expected state
    Private Sub cbxBeaconFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxBeaconFilter.SelectedIndexChanged
        KX4Out.BeaconFilterGSO = cbxBeaconFilter.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    'GSM  ---------------------KF5

    ' AP Name
    Private Sub TxtGPRSAPN_TextChanged(sender As Object, e As EventArgs) Handles txtGPRSAPN.TextChanged
        ' Empty text is stored as "%", the same marker FillAlarmRoutingListBox treats as unset, so
        ' clearing the box stores the marker rather than an empty string.
        If txtGPRSAPN.Text = "" Then
            KX5Out.ManualAPN = "%"
        Else
            KX5Out.ManualAPN = txtGPRSAPN.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX5, False)
    End Sub

    'AP username manual APN 
    Private Sub TxtManualAPNUsername_TextChanged(sender As Object, e As EventArgs) Handles TxtManualAPNUsername.TextChanged
        If TxtManualAPNUsername.Text = "" Then
            KX5Out.ManualAPNUsername = "%"
        Else
            KX5Out.ManualAPNUsername = TxtManualAPNUsername.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX5, False)
    End Sub

    'AP passsword manual APN 
    Private Sub TxtManualAPNPassword_TextChanged(sender As Object, e As EventArgs) Handles TxtManualAPNPassword.TextChanged
        If TxtManualAPNPassword.Text = "" Then
            KX5Out.ManualAPNPassword = "%"
        Else
            KX5Out.ManualAPNPassword = TxtManualAPNPassword.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX5, False)
    End Sub

    ' Manual and ICCID apn
    Private Sub ChkUseManualAPNOnly_CheckedChanged(sender As Object, e As EventArgs) Handles ChkUseManualAPNOnly.CheckedChanged
        If ChkUseManualAPNOnly.Checked = True Then
            ' Like the SMS type, this is stored as the text "1" or "0".
            KX5Out.UseOnlyManualAPN = "1"
        Else
            KX5Out.UseOnlyManualAPN = "0"
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX5, False)
    End Sub

    ' ----------------------KF6
    ' GreenButton call number
    Private Sub txtGreenbuttonVoicecall_TextChanged(sender As Object, e As EventArgs) Handles txtGreenbuttonVoicecall.TextChanged
        ' The same empty-to-"%" rule applies as for the APN fields; the three button numbers all
        ' belong to KX2.
        If txtGreenbuttonVoicecall.Text = "" Then
            KX2Out.VoiceCallGreenKey = "%"
        Else
            KX2Out.VoiceCallGreenKey = txtGreenbuttonVoicecall.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    ' BlackButton call number
    Private Sub txtBlackbuttonVoicecall_TextChanged(sender As Object, e As EventArgs) Handles txtBlackbuttonVoicecall.TextChanged
        If txtBlackbuttonVoicecall.Text = "" Then
            KX2Out.VoiceCallBlackKey = "%"
        Else
            KX2Out.VoiceCallBlackKey = txtBlackbuttonVoicecall.Text
        End If

        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    ' RedButton call number
    Private Sub txtRedbuttonVoicecall_TextChanged(sender As Object, e As EventArgs) Handles txtRedbuttonVoicecall.TextChanged
        If txtRedbuttonVoicecall.Text = "" Then
            KX2Out.VoiceCallRedKey = "%"
        Else
            KX2Out.VoiceCallRedKey = txtRedbuttonVoicecall.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    'KX2 ---------------------QF2
    ' SMS text template
    Private Sub TxtSMSTemplate_TextChanged(sender As Object, e As EventArgs) Handles TxtSMSTemplate.TextChanged
        If TxtSMSTemplate.Text = "" Then
            ' The template has its own block, KXTOut, and flags KXT rather than KX2.
            KXTOut.SMSTemplate = "%"
        Else
            KXTOut.SMSTemplate = TxtSMSTemplate.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KXT, False)
    End Sub

    'KX3------------------------KF3
    ' Posdown period
    Private Sub UpDownPosDownAlarm_TextChanged(sender As Object, e As EventArgs) Handles UpDownPosDownAlarm.ValueChanged
        ' Convert.ToInt32 rounds the Decimal value to the nearest integer, with ties going to the
        ' even number, so the field always holds a whole number.
        KX3Out.TimeLimitPosDownAlarm = Convert.ToInt32(UpDownPosDownAlarm.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' No motion period Noo OK
    Private Sub UpDownNoMotionAlarm_TextChanged(sender As Object, e As EventArgs) Handles UpDownNoMotionAlarm.ValueChanged
        KX3Out.TimeLimitNoMotionAlarm = Convert.ToInt32(UpDownNoMotionAlarm.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' Time alarm
    Private Sub UpDownTimeAlarm_TextChanged(sender As Object, e As EventArgs) Handles UpDownTimeAlarm.ValueChanged
        KX3Out.TimeLimitTimeAlarm = Convert.ToInt32(UpDownTimeAlarm.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' Pre alarm
    Private Sub UpDownPreAlarm_TextChanged(sender As Object, e As EventArgs) Handles UpDownPreAlarm.ValueChanged
        KX3Out.DurationPreAlarm = Convert.ToInt32(UpDownPreAlarm.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    'KX4 ------------------KF4
    'FacilityID
    Private Sub UpDownFacilityID_TextChanged(sender As Object, e As EventArgs) Handles UpDownFacilityID.ValueChanged
        ' update label with decimal facility 
        Dim strFacilityID As String = ""
        ' Pads the value to four digits: 7 gives "0007", 42 gives "0042", 123 gives "0123" and
        ' 1234 stays "1234". The ranges do not overlap, so only one branch assigns.
        If UpDownFacilityID.Value > 999 Then
            strFacilityID = UpDownFacilityID.Value
        End If
        If UpDownFacilityID.Value <= 999 And UpDownFacilityID.Value > 99 Then
            strFacilityID = "0" & UpDownFacilityID.Value
        End If
        If UpDownFacilityID.Value <= 99 And UpDownFacilityID.Value > 9 Then
            strFacilityID = "00" & UpDownFacilityID.Value
        End If
        If UpDownFacilityID.Value <= 9 Then
            strFacilityID = "000" & UpDownFacilityID.Value
        End If
        ' The label shows the padded text in brackets, and the same padded text is what gets
        ' stored.
        lblFacilityID.Text = "( = " & strFacilityID & " )"
        ' save kxf value
        KX4Out.BeaconFacilityID = strFacilityID
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    Private Sub cbxPlainTextSMSLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxPlainTextSMSLanguage.SelectedIndexChanged
        ' The index is stored directly, as with the other combo handlers.
        KX4Out.SMSLanguage = cbxPlainTextSMSLanguage.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    ' Setting Behaviour in the charger
    Private Sub cbxBehavCharger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxBehavCharger.SelectedIndexChanged
        ' The index is stored as the charger behaviour setting in KX4.
        KX4Out.KeepOnInCharger = cbxBehavCharger.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub

    'KX7  -----------------QF7
    ' Allways Handsfree watchmen audio output
    Private Sub ChkAllwaysHandsFree_CheckedChanged(sender As Object, e As EventArgs) Handles ChkAllwaysHandsFree.CheckedChanged
        If ChkAllwaysHandsFree.Checked = True Then
            ' The value is text, "1" or "0", as with the other check boxes in this file.
            KX7Out.AllwaysHandsfree = "1"
        Else
            KX7Out.AllwaysHandsfree = "0"
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX7, False)
    End Sub

    'Setting voice announce language
    Private Sub cbxSpeechLang_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxSpeechLang.SelectedIndexChanged
        ' Matching is done on the displayed, localized text, so the combo items must be these
        ' resource strings. Text that matches none of the eight languages leaves
        ' LanguageVoiceAnnounces unchanged, yet KX4 is still flagged.
        If cbxSpeechLang.Text = My.Resources.Resources.strDutch Then
            KX4Out.LanguageVoiceAnnounces = "nl"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strGerman Then
            KX4Out.LanguageVoiceAnnounces = "de"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strEnglish Then
            KX4Out.LanguageVoiceAnnounces = "en"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strFrench Then
            KX4Out.LanguageVoiceAnnounces = "fr"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strSpanish Then
            KX4Out.LanguageVoiceAnnounces = "es"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strItalian Then
            KX4Out.LanguageVoiceAnnounces = "it"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strTurkish Then
            KX4Out.LanguageVoiceAnnounces = "tr"
        ElseIf cbxSpeechLang.Text = My.Resources.Resources.strPolish Then
            KX4Out.LanguageVoiceAnnounces = "pl"
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)
    End Sub


    ' Alternative call number voicecall
    Private Sub txtVoiceAlternativeNumber_TextChanged(sender As Object, e As EventArgs) Handles txtVoiceAlternativeNumber.TextChanged
        ' The same "%" rule applies; the alternative number and its delay both belong to KX2.
        If txtVoiceAlternativeNumber.Text = "" Then
            KX2Out.VoiceCallAlternativeNumber = "%"
        Else
            KX2Out.VoiceCallAlternativeNumber = txtVoiceAlternativeNumber.Text
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    ' Alternative call delay
    Private Sub UpDownAlternativeCallDelay_ValueChanged(sender As Object, e As EventArgs) Handles UpDownAlternativeCallDelay.ValueChanged
        KX2Out.MaxDelayAlternativeCall = Convert.ToInt32(UpDownAlternativeCallDelay.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

    ' KX3 ----------------KF3
    ' setting remote call detection 
    Private Sub CbxSwitchGSF_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSwitchGSF.SelectedIndexChanged
        ' The index is stored as the remote switch setting in KX3.
        KX3Out.RemoteSwitch = CbxSwitchGSF.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' Crash Alarm function state
    Private Sub CbxCrashAlarm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxCrashAlarm.SelectedIndexChanged
        KX3Out.FallDetection = CbxCrashAlarm.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' LifeCheckInterval
    Private Sub NumLifeCheckInterval_ValueChanged(sender As Object, e As EventArgs) Handles UpDownLifeCheckInterval.ValueChanged
        KX3Out.LifeCheckInterval = Convert.ToInt32(UpDownLifeCheckInterval.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' Lifecheck setting
    Private Sub cbxLifeCheckMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxLifeCheckMode.SelectedIndexChanged
        KX3Out.LifeCheckModus = cbxLifeCheckMode.SelectedIndex
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    'Manual initiated Life/GPRSCheck  
    Private Sub cbxManualLifecheck_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxManualLifecheck.SelectedIndexChanged
        KX3Out.LifeCheckManual = cbxManualLifecheck.SelectedIndex
        ' Index 0 hides the attention label and any other choice shows it. The index itself is
        ' stored whatever the label state.
        If cbxManualLifecheck.SelectedIndex = 0 Then
            LblAttentionLiveCheckVoice.Visible = False
        Else
            LblAttentionLiveCheckVoice.Visible = True
        End If
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    ' LifeCheckPrealarm
    Private Sub UpDownLifecheckPrealarm_ValueChanged(sener As Object, e As EventArgs) Handles UpDownLifecheckPrealarm.ValueChanged
        ' Rounded to a whole number in the same way as the other up-down handlers.
        KX3Out.LifeCheckPreAlarm = Convert.ToInt32(UpDownLifecheckPrealarm.Value)
        SetKXAckOrUnackInvoker(KXTypes.KX3, False)
    End Sub

    'KX4 -------------------KF4
    ' Damping Output Volume
    Private Sub VolumeBar_ValueChanged(sender As Object, e As EventArgs) Handles VolumeBar.ValueChanged
        ' The bar value is inverted: 20 minus the value, so 15 on the bar stores 5 and 20 stores
        ' 0. The label shows the bar value, not the stored damping.
        KX4Out.Damping = 20 - VolumeBar.Value
        lblDamping.Text = VolumeBar.Value
        SetKXAckOrUnackInvoker(KXTypes.KX4, False)

    End Sub

#End Region

End Class
