' Drives writing, reading and deleting a handset's configuration from the main form over two
' routes chosen by radio buttons: SMS messages queued into a database with InsertNewOutSMSintoDB,
' or the ISM routines. An SMS write is split into stages. Each TransmitStageN records its stage in
' MyConfigProcessState. Once its acknowledgement check passes, it either hands over to a next
' stage chosen by the device-type checkboxes or ends the job; otherwise it queues one SMS per
' record still flagged unacknowledged. Reading uses ReadOutStageN query messages instead.
' Operation buttons are disabled at the start and re-enabled through Invoke-marshalled helpers
' when a chain ends, on abort or on a cancelled prompt, while the remaining handlers manage the
' serial modem, persisted settings, XML files, PDF export and the template.
Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Buttons are disabled before validation, so every early exit below must call
    ''' ShowMessageBoxAndEnableButtons(False, "") to turn them back on. Unlike BtnSendConfigAll, the
    ''' SMS branch does not call SetAllSMSToUnAckOrUnack first, so records keep the acknowledgement
    ''' flags they already carry and TransmitStage1 queues only those still flagged unacknowledged.
    ''' </summary>
    Private Sub BtnSendConfig_Click(sender As Object, e As EventArgs) Handles BtnSendConfig.Click
        DisableButtons()
        If RadBtnUseSMS.Checked = True Then
            If (TxtConfigDestinationNumber.Text = "") Then
                MessageBox.Show("Destination number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ShowMessageBoxAndEnableButtons(False, "")
                Exit Sub
            End If


            If MessageBox.Show("Are you sure to send the configuration" & vbNewLine & "to phone number " & TxtConfigDestinationNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                ShowMessageBoxAndEnableButtons(False, "")
                Exit Sub
            End If

            TransmitStage1()

        Else
            ' Any state other than the SMS radio button being checked lands here and goes the ISM
            ' way, whereas BtnReadConfig tests RadBtnUseISM explicitly and does nothing when
            ' neither is checked.
            If (TxtDeviceSerialNumber.Text = "") Then
                MessageBox.Show("Destination serial number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ShowMessageBoxAndEnableButtons(False, "")
                Exit Sub
            End If

            If MessageBox.Show("Are you sure to send the configuration" & vbNewLine & "to Handset serial number " & TxtDeviceSerialNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
                ShowMessageBoxAndEnableButtons(False, "")
                Exit Sub
            End If

            ' The flags are reset only after confirmation, so a cancelled prompt leaves them
            ' untouched.
            SetAllSMSToUnAckOrUnack(False)

            SendConfigViaISM()
        End If

    End Sub


    ''' <summary>
    ''' Here buttons stay enabled through validation and are disabled only after confirmation, so
    ''' the empty-number exit needs no re-enable, and the cancel path's
    ''' ShowMessageBoxAndEnableButtons call only re-enables buttons that are already on. This path
    ''' always runs SetAllSMSToUnAckOrUnack(False) before TransmitStage1, which the SMS branch of
    ''' BtnSendConfig_Click does not.
    ''' </summary>
    Private Sub BtnSendConfigAll_Click(sender As Object, e As EventArgs) Handles BtnSendConfigAll.Click
        If (TxtConfigDestinationNumber.Text = "") Then
            MessageBox.Show("Destination number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure to send the configuration" & vbNewLine & "to phone number " & TxtConfigDestinationNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
            ShowMessageBoxAndEnableButtons(False, "")
            Exit Sub
        End If
        DisableButtons()

        SetAllSMSToUnAckOrUnack(False)

        TransmitStage1()
    End Sub


    ''' <summary>
    ''' First SMS stage. When CheckStage1Acknoledged passes, plaintext beacons take precedence and
    ''' lead to stage 5; otherwise the advanced phonebook leads to stage 2; with neither, the job is
    ''' reported successful and the state returns to NONE. When a next stage is entered, that call
    ''' returns here and execution still falls through to the queueing below, which then sends only
    ''' records whose IsAcknowledgedFromDevice is False.
    ''' </summary>
    Private Sub TransmitStage1()
        MyConfigProcessState = ConfigProcessState.TRANSMIT_STAGE1

        If CheckStage1Acknoledged() = True Then
            If chkUsePlaintextBeacons.Checked Then
                TransmitStage5()
            Else
                If ChkUseAdvPhonebook.Checked Then
                    TransmitStage2()
                Else
                    ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                    MyConfigProcessState = ConfigProcessState.NONE
                    Exit Sub
                End If
            End If
        End If


        ' Each record the device has not yet acknowledged becomes one SMS to
        ' TxtConfigDestinationNumber, built by BuildOutSMS with the device password; the SMSC,
        ' phonebook, Eco and EcoPlus checkboxes are passed in and change how individual records
        ' are encoded.
        If KX1Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX1OutSMS(KX1Out, PasswordToAccessDevice, ChkOverrideSMSC.Checked))
        End If

        If KX2Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX2OutSMS(KX2Out, PasswordToAccessDevice, ChkUseAdvPhonebook.Checked, ChkDeviceIsEcoPlus.Checked))
        End If

        If KX3Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX3OutSMS(KX3Out, PasswordToAccessDevice))
        End If

        If KX4Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX4OutSMS(KX4Out, PasswordToAccessDevice, ChkUseAdvPhonebook.Checked, ChkDeviceIsEcoPlus.Checked))
        End If

        If KX5Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX5OutSMS(KX5Out, PasswordToAccessDevice, ChkDeviceIsEcoPlus.Checked))
        End If

        If KX6Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX6OutSMS(KX6Out, PasswordToAccessDevice))
        End If

        If KX7Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX7OutSMS(KX7Out, PasswordToAccessDevice, ChkDeviceIsEco.Checked, ChkDeviceIsEcoPlus.Checked))
        End If

        ' GIT is not built from GITOut's contents: the message is the password followed by the
        ' ';#GIT' command, the same form the ReadOutStage methods use.
        If GITOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#GIT")
        End If

    End Sub

    ''' <summary>
    ''' Reached from stage 1 when the advanced phonebook is on, or from stage 5 on an Eco device.
    ''' Once acknowledged, it continues to stage 3 only for Eco devices and otherwise ends the job
    ''' with the success message and state NONE.
    ''' </summary>
    Private Sub TransmitStage2()
        MyConfigProcessState = ConfigProcessState.TRANSMIT_STAGE2

        If CheckStage2Acknoledged() = True Then
            If ChkDeviceIsEco.Checked = True Then
                TransmitStage3()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
                Exit Sub
            End If

        End If

        If KXP1Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXP1OutSMS(KXP1Out, PasswordToAccessDevice))
        End If


        If KXP7Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXP7OutSMS(KXP7Out, PasswordToAccessDevice))
        End If

        If KXP13Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXP13OutSMS(KXP13Out, PasswordToAccessDevice))
        End If

        If KXSOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXSOutSMS(KXSOut, PasswordToAccessDevice))
        End If

        If KXFOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXFOutSMS(KXFOut, PasswordToAccessDevice))
        End If

        If KXVCOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXVCOutSMS(KXVCOut, PasswordToAccessDevice))
        End If

    End Sub

    ''' <summary>
    ''' Once acknowledged, this stage continues to stage 4 only when EcoPlus is checked. Because
    ''' stage 3 is entered only from the Eco branch of stage 2, reaching stage 4 needs both the Eco
    ''' and EcoPlus boxes checked.
    ''' </summary>
    Private Sub TransmitStage3()
        MyConfigProcessState = ConfigProcessState.TRANSMIT_STAGE3

        If CheckStage3Acknoledged() = True Then
            If ChkDeviceIsEcoPlus.Checked = True Then
                TransmitStage4()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
                Exit Sub
            End If

        End If


        If KX8Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX8OutSMS(KX8Out, PasswordToAccessDevice))
        End If

        If KX9Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKX9OutSMS(KX9Out, PasswordToAccessDevice))
        End If

        If KXA1Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXA1OutSMS(KXA1Out, PasswordToAccessDevice))
        End If

        If KXGOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXGOutSMS(KXGOut, PasswordToAccessDevice))
        End If


    End Sub

    ''' <summary>
    ''' Last stage: an acknowledged stage 4 always ends the job with the success message and state
    ''' NONE, returning before anything is queued.
    ''' </summary>
    Private Sub TransmitStage4()
        MyConfigProcessState = ConfigProcessState.TRANSMIT_STAGE4

        If CheckStage4Acknoledged() = True Then
            ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
            MyConfigProcessState = ConfigProcessState.NONE

            Exit Sub
        End If


        If KXTOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXTOutSMS(KXTOut, PasswordToAccessDevice))
        End If

        If KXBOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXBOutSMS(KXBOut, PasswordToAccessDevice))
        End If

        If KXC1Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXC1OutSMS(KXC1Out, PasswordToAccessDevice))
        End If

        If KXC2Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXC2OutSMS(KXC2Out, PasswordToAccessDevice))
        End If

        If KXDOut.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXDOutSMS(KXDOut, PasswordToAccessDevice))
        End If

        If KXA2Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildKXA2OutSMS(KXA2Out, PasswordToAccessDevice))
        End If

       
    End Sub

    ''' <summary>
    ''' Plaintext-beacon stage, entered from stage 1 instead of stage 2. Once acknowledged, it goes
    ''' on to stage 2 only for Eco devices, so on a non-Eco device the phonebook records are not
    ''' sent through this path even when the advanced phonebook box is checked.
    ''' </summary>
    Private Sub TransmitStage5()
        MyConfigProcessState = ConfigProcessState.TRANSMIT_STAGE5

        If CheckStage5Acknoledged() = True Then
            If ChkDeviceIsEco.Checked = True Then
                TransmitStage2()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
                Exit Sub
            End If
        End If

        ' MK records travel in pairs: one message carries both members and is queued when either
        ' one is unacknowledged, so an already acknowledged partner is sent again. For example,
        ' MK0 acknowledged and MK1 not still yields one combined MK0/MK1 message.
        If MK0Out.IsAcknowledgedFromDevice = False Or MK1Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildMK0OutSMS(MK0Out, MK1Out, PasswordToAccessDevice))
        End If

        If MK2Out.IsAcknowledgedFromDevice = False Or MK3Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildMK2OutSMS(MK2Out, MK3Out, PasswordToAccessDevice))
        End If

        If MK4Out.IsAcknowledgedFromDevice = False Or MK5Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildMK4OutSMS(MK4Out, MK5Out, PasswordToAccessDevice))
        End If

        If MK6Out.IsAcknowledgedFromDevice = False Or MK7Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildMK6OutSMS(MK6Out, MK7Out, PasswordToAccessDevice))
        End If

        If MK8Out.IsAcknowledgedFromDevice = False Or MK9Out.IsAcknowledgedFromDevice = False Then
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, BuildOutSMS.BuildMK8OutSMS(MK8Out, MK9Out, PasswordToAccessDevice))
        End If

    End Sub

    ''' <summary>
    ''' Read-out requests are the device password followed by ';#'-prefixed commands naming the
    ''' wanted records, one stage per group written by the matching TransmitStage. Only stage 1 is
    ''' started from this file; these methods are Public, unlike the transmit stages.
    ''' </summary>
    Public Sub ReadOutStage1()
        MyConfigProcessState = ConfigProcessState.READOUT_STAGE1

        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#KX1;#KX2;#KX3;#KX4;#KX5;#KX6;#KX7;#GIT")
    End Sub

    Public Sub ReadOutStage2()
        MyConfigProcessState = ConfigProcessState.READOUT_STAGE2

        ' KXP entries are requested with an index and a trailing comma, matching the three KXP
        ' records (1, 7, 13) written in stage 2.
        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#KXP 1,;#KXP 7,;#KXP 13,;#KXS;#KXF;#KXVC")
    End Sub

    Public Sub ReadOutStage3()
        MyConfigProcessState = ConfigProcessState.READOUT_STAGE3

        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#KX8;#KX9;#KXA1;#KXG")
    End Sub

    Public Sub ReadOutStage4()
        MyConfigProcessState = ConfigProcessState.READOUT_STAGE4

        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#KXT;#KXB;#KXC1;#KXC2;#KXD;#KXA2")
    End Sub


    ''' <summary>
    ''' Five separate messages are queued, one per MK pair, mirroring the pairing used in
    ''' TransmitStage5.
    ''' </summary>
    Public Sub ReadOutStage5()
        MyConfigProcessState = ConfigProcessState.READOUT_STAGE5

        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#MK0;#MK1")
        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#MK2;#MK3")
        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#MK4;#MK5")
        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#MK6;#MK7")
        InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";#MK8;#MK9")
    End Sub

    ''' <summary>
    ''' Buttons are disabled only after validation passes, so the early exits need no re-enable; if
    ''' neither radio button is checked, the click does nothing at all.
    ''' </summary>
    Private Sub BtnReadConfig_Click(sender As Object, e As EventArgs) Handles BtnReadConfig.Click

        If RadBtnUseSMS.Checked = True Then
            If (TxtConfigDestinationNumber.Text = "") Then
                MessageBox.Show("Destination number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            SetAllSMSToUnAckOrUnack(False)

            DisableButtons()

            ReadOutStage1()
        ElseIf RadBtnUseISM.Checked = True Then
            If (TxtDeviceSerialNumber.Text = "") Then
                MessageBox.Show("Destination serial number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            SetAllSMSToUnAckOrUnack(False)

            DisableButtons()

            ReadConfigViaISM()
        End If
    End Sub


    ''' <summary>
    ''' Always reads via ISM regardless of the radio buttons, and checks only the serial number.
    ''' </summary>
    Private Sub ReadConfigToolStripMenuItem_Click() Handles ReadConfigToolStripMenuItem.Click
        If (TxtDeviceSerialNumber.Text = "") Then
            MessageBox.Show("Destination serial number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        SetAllSMSToUnAckOrUnack(False)

        DisableButtons()

        ReadConfigViaISM()
    End Sub


    ''' <summary>
    ''' Always writes via ISM. Buttons are never disabled on this path, so the
    ''' ShowMessageBoxAndEnableButtons calls on its exits only re-enable buttons that are already
    ''' on.
    ''' </summary>
    Private Sub WriteConfigToolStripMenuItem_Click() Handles WriteConfigToolStripMenuItem.Click
        If (TxtDeviceSerialNumber.Text = "") Then
            MessageBox.Show("Destination serial number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ShowMessageBoxAndEnableButtons(False, "")
            Exit Sub
        End If

        If MessageBox.Show("Are you sure to send the configuration" & vbNewLine & "to Handset serial number " & TxtDeviceSerialNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> DialogResult.OK Then
            ShowMessageBoxAndEnableButtons(False, "")
            Exit Sub
        End If

        SetAllSMSToUnAckOrUnack(False)

        SendConfigViaISM()
    End Sub


    ''' <summary>
    ''' ISM delete that leaves the buttons enabled; acknowledgement flags are reset only after the
    ''' user confirms.
    ''' </summary>
    Private Sub DeleteConfigToolStripMenuItem_Click() Handles DeleteConfigToolStripMenuItem.Click
        If (TxtDeviceSerialNumber.Text = "") Then
            MessageBox.Show("Destination serial number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure to DELETE the configuration" & vbNewLine & "in device serial number " & TxtDeviceSerialNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then
            Exit Sub
        End If

        SetAllSMSToUnAckOrUnack(False)

        DeleteConfigViaISM()
    End Sub


    ''' <summary>
    ''' Flags are reset before any validation or prompt, so even an empty-number exit or a cancelled
    ''' prompt leaves them set by SetAllSMSToUnAckOrUnack(False). Buttons are not disabled here. The
    ''' SMS delete is one message of '%'-prefixed commands covering KX1 through KX9.
    ''' </summary>
    Private Sub BtnDeleteConfig_Click(sender As Object, e As EventArgs) Handles BtnDeleteConfig.Click
        SetAllSMSToUnAckOrUnack(False)
        If RadBtnUseSMS.Checked = True Then
            If (TxtConfigDestinationNumber.Text = "") Then
                MessageBox.Show("Destination number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show("Are you sure to DELETE the configuration" & vbNewLine & "in phone number " & TxtConfigDestinationNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then
                Exit Sub
            End If

            'we have to delete the full config:
            InsertNewOutSMSintoDB(TxtConfigDestinationNumber.Text, PasswordToAccessDevice & ";%KX1;%KX2;%KX3;%KX4;%KX5;%KX6;%KX7;%KX8;%KX9")
        ElseIf RadBtnUseISM.Checked = True Then
            If (TxtDeviceSerialNumber.Text = "") Then
                MessageBox.Show("Destination serial number may not be empty.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If MessageBox.Show("Are you sure to DELETE the configuration" & vbNewLine & "in device serial number " & TxtDeviceSerialNumber.Text & " ?", "Are you sure ?", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) <> DialogResult.OK Then
                Exit Sub
            End If

            DeleteConfigViaISM()
        End If
    End Sub

    ''' <summary>
    ''' Abort only re-enables the buttons and sets MyConfigProcessState back to NONE; messages
    ''' already inserted into the database are not touched here.
    ''' </summary>
    Private Sub BtnAbortConfig_Click(sender As Object, e As EventArgs) Handles BtnAbortConfig.Click
        If MessageBox.Show("Are you sure to abort the current operation ?", "Are you sure ?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
            ShowMessageBoxAndEnableButtons(False, "")
            MyConfigProcessState = ConfigProcessState.NONE
        End If
    End Sub

    ''' <summary>
    ''' Runs _DisableButtons_ through Control.Invoke so the controls change on the form's thread;
    ''' Invoke waits until it has run, and from that thread it runs directly.
    ''' </summary>
    Private Sub DisableButtons()
        Dim MyDisableButtonsDelegate As DisableButtonsDelegate
        MyDisableButtonsDelegate = AddressOf _DisableButtons_
        Invoke(MyDisableButtonsDelegate)

    End Sub

    ''' <summary>
    ''' Re-enables the buttons on the form's thread and, when ShowMsgBox is True, shows
    ''' TextToDisplay from a separate thread so this caller does not wait for the user to close the
    ''' box. Passing False with an empty string is the plain re-enable used by the cancel paths.
    ''' </summary>
    Private Sub ShowMessageBoxAndEnableButtons(ShowMsgBox As Boolean, TextToDisplay As String)
        ' The thread object is created on every call but started only when a message is wanted;
        ' Start hands the text to ShowInfo as its argument.
        Dim MyThread As New Threading.Thread(AddressOf ShowInfo)
        Dim MyEnableButtonsDelegate As EnableButtonsDelegate
        MyEnableButtonsDelegate = AddressOf _EnableButtons_
        If ShowMsgBox Then
            MyThread.Start(TextToDisplay)
        End If
        Invoke(MyEnableButtonsDelegate)


    End Sub

    ''' <summary>
    ''' Same marshalling as DisableButtons, without any message.
    ''' </summary>
    Private Sub EnableButtons()
        Dim MyEnableButtonsDelegate As EnableButtonsDelegate
        MyEnableButtonsDelegate = AddressOf _EnableButtons_
        Invoke(MyEnableButtonsDelegate)
    End Sub


    ''' <summary>
    ''' Runs on the thread started by ShowMessageBoxAndEnableButtons and receives the text given to
    ''' Thread.Start.
    ''' </summary>
    Private Sub ShowInfo(ByVal text As String)
        ' The same text serves as both the body and the caption.
        ' Shown on the form's thread (this thread waits for it): under Mono a second thread's message loop takes the form's X events and hangs it.
        Invoke(New Action(Sub() MessageBox.Show(text, text, MessageBoxButtons.OK, MessageBoxIcon.Information)))
    End Sub

    ''' <summary>
    ''' Locks the four operation buttons and reveals the abort button; _EnableButtons_ is its exact
    ''' inverse, so a control added to one must be added to the other.
    ''' </summary>
    Private Sub _DisableButtons_()
        btnDeleteConfig.Enabled = False
        BtnReadConfig.Enabled = False
        BtnSendConfig.Enabled = False
        btnSendConfigAll.Enabled = False
        BtnAbortConfig.Visible = True
    End Sub

    Private Sub _EnableButtons_()
        btnDeleteConfig.Enabled = True
        BtnReadConfig.Enabled = True
        BtnSendConfig.Enabled = True
        btnSendConfigAll.Enabled = True
        BtnAbortConfig.Visible = False
    End Sub


    ''' <summary>
    ''' The port must close successfully before the chosen COM port and a fixed 115200 baud are
    ''' applied, and the PIN is handed over and RevokeModem called only if reopening succeeds. A
    ''' failed close or open ends the handler without any message.
    ''' </summary>
    Private Sub BtnInitModem_Click(sender As Object, e As EventArgs) Handles BtnInitModem.Click
        If Port.Closeport = True Then
            Port.Comport = ComportToUse
            Port.Baudrate = 115200
            If Port.Openport = True Then
                Port.PINModem = PINModem
                Port.RevokeModem("", True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' The list is rebuilt from the system's serial port names every time it drops down, so ports
    ''' attached since startup appear.
    ''' </summary>
    Private Sub CbxComPorts_DropDown(sender As Object, e As EventArgs) Handles cbxComPorts.DropDown
        Dim ComPorts As String()

        ComPorts = GetComPorts()
        cbxComPorts.Items.Clear()
        For Each ComPort In ComPorts
            cbxComPorts.Items.Add(ComPort)
        Next
    End Sub


    ''' <summary>
    ''' Fires on every text change, typing included, so each keystroke is saved under the 'ComPort'
    ''' setting and becomes the port used by the next modem initialisation.
    ''' </summary>
    Private Sub CbxComPorts_TextChanged(sender As Object, e As EventArgs) Handles cbxComPorts.TextChanged
        SaveSetting(myAppname, "Settings", "ComPort", cbxComPorts.Text)
        ComportToUse = cbxComPorts.Text
    End Sub


    Private Function GetComPorts() As String()
        Dim myPortArray As String()
        myPortArray = System.IO.Ports.SerialPort.GetPortNames
        Return myPortArray
    End Function


    ''' <summary>
    ''' Kept in PINModem and saved under the 'PIN' key on every change; BtnInitModem_Click passes it
    ''' to the port.
    ''' </summary>
    Private Sub TxtPINModem_TextChanged(sender As Object, e As EventArgs) Handles txtPINModem.TextChanged
        PINModem = txtPINModem.Text
        SaveSetting(myAppname, "Settings", "PIN", PINModem)
    End Sub


    ''' <summary>
    ''' Priorities are zeroed before the file is read, so they stay zeroed even when the read fails.
    ''' On success the records are flagged with SetAllSMSToUnAckOrUnack(True), the opposite value to
    ''' the send, read and delete paths, and the ISM handset search list is emptied.
    ''' </summary>
    Private Sub LoadConfigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadConfigToolStripMenuItem.Click
        Dim MyFileOperations As New FileOperations
        Dim myFilename As String = ""
        ' The dialog opens with an empty file name rather than the last file chosen.
        OpenFileDialog1.FileName = myFilename

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            myFilename = OpenFileDialog1.FileName
            SetAllPriosToZero()
            If MyFileOperations.ReadConfigFromXML(myFilename) = False Then
                MessageBox.Show(My.Resources.strFileCouldNotBeRead)
            Else
                SetAllSMSToUnAckOrUnack(True)
                CbxSearchForHandsetViaISM.Items.Clear()
                CbxSearchForHandsetViaISM.Text = ""
            End If
        End If
    End Sub


    ''' <summary>
    ''' Both the serial number and the own device number must be known, because both form part of
    ''' the suggested file name.
    ''' </summary>
    Private Sub SaveConfigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveConfigToolStripMenuItem.Click
        Dim MyFileOperations As New FileOperations
        If TxtDeviceSerialNumber.Text = "" Or txtOwnDeviceNumber.Text = "" Then
            MessageBox.Show(My.Resources.strNoPhoneNumberOrSerialKnown)
            Exit Sub
        End If

        ' The displayed timestamp is updated before the dialog opens, so it changes even if the
        ' save is cancelled; the Date is converted to text implicitly.
        txtTimeStamp.Text = Date.Now
        Dim timestamp As String = MyGetCurrentTimeStamp()
        ' Timestamp, own number, serial and device name are joined by underscores: own number 123,
        ' serial 456 and name Unit give '<timestamp>_123_456_Unit.xml'. The user may still change
        ' it in the dialog.
        Dim myFilename As String = timestamp & "_" & txtOwnDeviceNumber.Text & "_" & TxtDeviceSerialNumber.Text & "_" & txtDeviceName.Text & ".xml"
        SaveFileDialog1.FileName = myFilename
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            myFilename = SaveFileDialog1.FileName

            If MyFileOperations.SaveConfigToXML(myFilename) = True Then
                MessageBox.Show(My.Resources.strWriteSuccessful)
            Else
                MessageBox.Show(My.Resources.StrWriteNotSuccessful)
            End If
        End If

    End Sub


    ''' <summary>
    ''' The container holds the current Out records plus serial, firmware, time zone and charger
    ''' texts. A PDF is written only when the advanced phonebook box is checked; otherwise
    ''' confirming the dialog produces no file and no message.
    ''' </summary>
    Private Sub SavePDFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SavePDFToolStripMenuItem.Click
        Dim MyPdfWriter As New WritePDF
        Dim MyContainer As PDFWriterContainer

        MyContainer = New PDFWriterContainer
        MyContainer.KX1 = KX1Out
        MyContainer.KX2 = KX2Out
        MyContainer.KX3 = KX3Out
        MyContainer.KX4 = KX4Out
        MyContainer.KX5 = KX5Out
        MyContainer.KX6 = KX6Out
        MyContainer.KX7 = KX7Out
        MyContainer.KX8 = KX8Out
        MyContainer.KX9 = KX9Out
        MyContainer.KXS = KXSOut
        MyContainer.KXF = KXFOut
        MyContainer.KXVC = KXVCOut
        MyContainer.KXP1 = KXP1Out
        MyContainer.KXP7 = KXP7Out
        MyContainer.KXP13 = KXP13Out
        MyContainer.KXG = KXGOut
        MyContainer.KXA1 = KXA1Out
        MyContainer.MK0 = MK0Out
        MyContainer.MK1 = MK1Out
        MyContainer.MK2 = MK2Out
        MyContainer.MK3 = MK3Out
        MyContainer.MK4 = MK4Out
        MyContainer.MK5 = MK5Out
        MyContainer.MK6 = MK6Out
        MyContainer.MK7 = MK7Out
        MyContainer.MK8 = MK8Out
        MyContainer.MK9 = MK9Out
        MyContainer.GIT = GITOut

        MyContainer.Serialnumber = TxtDeviceSerialNumber.Text
        MyContainer.Firmware = TxtFirmwareHash.Text
        MyContainer.Timezone = CbxTimeZone.Text
        MyContainer.ChargerBehavior = cbxBehavCharger.Text

        MyContainer.KXC1 = KXC1Out
        MyContainer.KXC2 = KXC2Out

        ' The container is filled before this check, so an early exit simply discards it.
        If TxtDeviceSerialNumber.Text = "" Or txtOwnDeviceNumber.Text = "" Then
            MessageBox.Show(My.Resources.strNoPhoneNumberOrSerialKnown)
            Exit Sub
        End If

        Dim timestamp As String = MyGetCurrentTimeStamp()
        Dim myFilename As String = timestamp & "_" & txtOwnDeviceNumber.Text & "_" & TxtDeviceSerialNumber.Text & "_" & txtDeviceName.Text & ".pdf"
        SaveFileDialogPDF.FileName = myFilename
        If SaveFileDialogPDF.ShowDialog = Windows.Forms.DialogResult.OK Then
            MyContainer.filename = SaveFileDialogPDF.FileName

            If ChkUseAdvPhonebook.Checked Then
                If MyPdfWriter.GenerateConfigPDF_AdvPhonebook(MyContainer) = True Then
                    MessageBox.Show(My.Resources.strWriteSuccessful)
                Else
                    MessageBox.Show(My.Resources.StrWriteNotSuccessful)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Stored as '1' or '0' under the LoadTemplateOnStartup key.
    ''' </summary>
    Private Sub LoadTemplateOnStartupToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles LoadTemplateOnStartupToolStripMenuItem.CheckedChanged
        If LoadTemplateOnStartupToolStripMenuItem.Checked Then
            SaveSetting(myAppname, "Settings", "LoadTemplateOnStartup", "1")
        Else
            SaveSetting(myAppname, "Settings", "LoadTemplateOnStartup", "0")
        End If
    End Sub


    ''' <summary>
    ''' The dialog opens on the current template file; only a confirmed choice replaces
    ''' GlobalTemplateFilename and is saved.
    ''' </summary>
    Private Sub SearchTemplateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchTemplateToolStripMenuItem.Click
        OpenFileDialog2.FileName = GlobalTemplateFilename
        If OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            GlobalTemplateFilename = OpenFileDialog2.FileName
            SaveSetting(myAppname, "Settings", "GlobalTemplateFilename", GlobalTemplateFilename)
            MessageBox.Show(My.Resources.strGlobalTemplateSetTo & " " & GlobalTemplateFilename, My.Resources.strGlobalTemplate)
        End If
    End Sub


    ''' <summary>
    ''' Reuses the startup loader LoadTemplateOnStartup to overwrite the current values, and only
    ''' after the user confirms.
    ''' </summary>
    Private Sub ResetAllValuesToTemplateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetAllValuesToTemplateToolStripMenuItem.Click
        If (MessageBox.Show(My.Resources.strOKtoLoadTemplate, My.Resources.strAreYouSure, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK) Then
            LoadTemplateOnStartup()
        End If
    End Sub

End Class
