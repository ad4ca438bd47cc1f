' Fills the form's option lists and default selections, keeps a status-bar clock running, and
' reacts to events raised by the modem object Port. Outgoing SMS wait in SMSOutList. New messages
' are appended to the end, and the send-result handlers always act on element 0, so the queue is
' handled head-first. Modem status events set the shared ModemBusy flag and the status-strip text.
' Each received SMS is logged and then sent to one stage handler, chosen by MyConfigProcessState.
' A stage handler parses the reply blocks it recognises, writes them into the form and marks them
' acknowledged; once its whole set is acknowledged, it either starts the next transmit stage or
' ends the job by resetting the state to NONE.
Option Strict On
Imports Modem
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Management.ManagementClass
Imports System.Management
Imports System.Linq
Imports System.Security.Cryptography
Imports System.Threading.Thread
Imports System.Data.SqlClient

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' An item's index is its position in this sequence of Add calls, so moving a call changes
    ''' which option a given SelectedIndex stands for in each box filled here.
    ''' </summary>
    Private Sub FillCheckBoxes()

        cbxBeaconMode.Items.Add(My.Resources.strBeaconModeOff)
        cbxBeaconMode.Items.Add(My.Resources.strDetectBeacons)
        cbxBeaconMode.Items.Add(My.Resources.strBeaconModeWatchman)
        cbxBeaconMode.Items.Add(My.Resources.strBeaconWatchmanAtAlarm)

        cbxGPSMode.Items.Add(My.Resources.strGPSModeGPS)
        cbxGPSMode.Items.Add(My.Resources.strGPSModeAGPS)
        ' The "---" entry occupies index 2, which pushes the Off option to index 3 instead of 2.
        cbxGPSMode.Items.Add("---")
        cbxGPSMode.Items.Add(My.Resources.strGPSModeOff)

        cbxBeaconFilter.Items.Add(My.Resources.BeaconFilterAcceptAllBeacons)
        cbxBeaconFilter.Items.Add(My.Resources.BeaconFilterOnlySpecFacilityID)
        ' As in the GPS list, the "---" entry at index 2 puts the accept-no-beacons option at
        ' index 3.
        cbxBeaconFilter.Items.Add("---")
        cbxBeaconFilter.Items.Add(My.Resources.BeaconFilterAcceptNoBeacons)

        ' This list and the speech list below use different orders. Index 0 is German here but
        ' English in cbxSpeechLang, and index 7 is free text here but Polish there.
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strGerman)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strEnglish)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strFrench)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strDutch)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strItalian)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strSpanish)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strTurkish)
        cbxPlainTextSMSLanguage.Items.Add(My.Resources.strFreeText)

        cbxSpeechLang.Items.Add(My.Resources.strEnglish)
        cbxSpeechLang.Items.Add(My.Resources.strGerman)
        cbxSpeechLang.Items.Add(My.Resources.strSpanish)
        cbxSpeechLang.Items.Add(My.Resources.strFrench)
        cbxSpeechLang.Items.Add(My.Resources.strDutch)
        cbxSpeechLang.Items.Add(My.Resources.strItalian)
        cbxSpeechLang.Items.Add(My.Resources.strTurkish)
        cbxSpeechLang.Items.Add(My.Resources.strPolish)

        CbxSwitchGSF.Items.Add(My.Resources.strSwitchGSFNo)
        CbxSwitchGSF.Items.Add(My.Resources.strSwitchGSFNoNetwork)
        CbxSwitchGSF.Items.Add(My.Resources.strSwitchGSFAlways)

        CbxCrashAlarm.Items.Add(My.Resources.strCrashOff)
        CbxCrashAlarm.Items.Add(My.Resources.strCrashHigh)
        CbxCrashAlarm.Items.Add(My.Resources.strCrashModerate)
        CbxCrashAlarm.Items.Add(My.Resources.strCrashLow)

        cbxLifeCheckMode.Items.Add(My.Resources.strLifeCheckOff)
        cbxLifeCheckMode.Items.Add(My.Resources.strLifeCheckSMS)
        cbxLifeCheckMode.Items.Add(My.Resources.strLifeCheckVoiceCall)

        cbxManualLifecheck.Items.Add(My.Resources.strManLifeCheckDeactivated)
        cbxManualLifecheck.Items.Add(My.Resources.strManLifeCheckLikeRegular)
        cbxManualLifecheck.Items.Add(My.Resources.strManLifeCheckSMS)

        cbxVibratorMode.Items.Add(My.Resources.strVibratorModeOnCallsAndSystemTones)
        cbxVibratorMode.Items.Add(My.Resources.strVibratorModeOnCallsOnly)
        cbxVibratorMode.Items.Add(My.Resources.strVibratorModeOnSystemTonesOnly)
        cbxVibratorMode.Items.Add(My.Resources.strVibratorModeOff)

        cbxResetAlarm.Items.Add(My.Resources.strResetAutomaticAfterCenterHangup)
        cbxResetAlarm.Items.Add(My.Resources.strResetEveryTime)
        cbxResetAlarm.Items.Add(My.Resources.strResetWhenCallIsBuildWithBlackButton)
        cbxResetAlarm.Items.Add(My.Resources.strResetAfterCenterHangupWithBlackButton)

        CbxSensorTest.Items.Add(My.Resources.strSensorTestWithoutBeacon)
        CbxSensorTest.Items.Add(My.Resources.strSensorTestWithBeacon)
        CbxSensorTest.Items.Add(My.Resources.strSensorTestOff)

        cbxBehavCharger.Items.Add(My.Resources.strBehavChargerSwitchOffInCharger)
        cbxBehavCharger.Items.Add(My.Resources.strBehavChargerKeepOnInCharger)
        cbxBehavCharger.Items.Add(My.Resources.strBehavChargerAutomatic)

        cbxAudioMuting.Items.Add(My.Resources.strAudioMutingAllTonesActive)
        cbxAudioMuting.Items.Add(My.Resources.strAudioMutingNoSystemTones)
        cbxAudioMuting.Items.Add(My.Resources.strAudioMutingNoSystemNoRingtones)
        cbxAudioMuting.Items.Add(My.Resources.strAudioMutingNoBeaconTones)

        ' All five geofencing type boxes get the same three options in the same order, so index 0
        ' means unused, 1 a GPS square and 2 a beacon in each one.
        CBXGeoFencingTyp1.Items.Add(My.Resources.strGeoFencingUnused)
        CBXGeoFencingTyp1.Items.Add(My.Resources.strGeoFencingGPSSquare)
        CBXGeoFencingTyp1.Items.Add(My.Resources.strGeoFencingBeacon)

        CBXGeoFencingTyp2.Items.Add(My.Resources.strGeoFencingUnused)
        CBXGeoFencingTyp2.Items.Add(My.Resources.strGeoFencingGPSSquare)
        CBXGeoFencingTyp2.Items.Add(My.Resources.strGeoFencingBeacon)

        CBXGeoFencingTyp3.Items.Add(My.Resources.strGeoFencingUnused)
        CBXGeoFencingTyp3.Items.Add(My.Resources.strGeoFencingGPSSquare)
        CBXGeoFencingTyp3.Items.Add(My.Resources.strGeoFencingBeacon)

        CBXGeoFencingTyp4.Items.Add(My.Resources.strGeoFencingUnused)
        CBXGeoFencingTyp4.Items.Add(My.Resources.strGeoFencingGPSSquare)
        CBXGeoFencingTyp4.Items.Add(My.Resources.strGeoFencingBeacon)

        CBXGeoFencingTyp5.Items.Add(My.Resources.strGeoFencingUnused)
        CBXGeoFencingTyp5.Items.Add(My.Resources.strGeoFencingGPSSquare)
        CBXGeoFencingTyp5.Items.Add(My.Resources.strGeoFencingBeacon)

        ' Each reason box holds two options: index 0 is outside and index 1 is inside.
        CBXGeoFencingReason1.Items.Add(My.Resources.strGeoFencingOutside)
        CBXGeoFencingReason1.Items.Add(My.Resources.strGeoFencingInside)

        CBXGeoFencingReason2.Items.Add(My.Resources.strGeoFencingOutside)
        CBXGeoFencingReason2.Items.Add(My.Resources.strGeoFencingInside)

        CBXGeoFencingReason3.Items.Add(My.Resources.strGeoFencingOutside)
        CBXGeoFencingReason3.Items.Add(My.Resources.strGeoFencingInside)

        CBXGeoFencingReason4.Items.Add(My.Resources.strGeoFencingOutside)
        CBXGeoFencingReason4.Items.Add(My.Resources.strGeoFencingInside)

        CBXGeoFencingReason5.Items.Add(My.Resources.strGeoFencingOutside)
        CBXGeoFencingReason5.Items.Add(My.Resources.strGeoFencingInside)

        CbxVoiceCallSpamFilter.Items.Add(My.Resources.strVoiceSpamFilterAllowAll)
        CbxVoiceCallSpamFilter.Items.Add(My.Resources.strVoiceSpamFilterAllowKnownAndAnonymous)
        CbxVoiceCallSpamFilter.Items.Add(My.Resources.strVoiceSpamFilterAllowOnlyKnown)


        ' Setting SelectedIndex to 0 needs at least one item; on an empty ComboBox it throws
        ' ArgumentOutOfRangeException. Each assignment can also raise that box's
        ' SelectedIndexChanged event.
        cbxGPSMode.SelectedIndex = 0
        cbxBeaconMode.SelectedIndex = 0
        cbxBeaconFilter.SelectedIndex = 0
        cbxPlainTextSMSLanguage.SelectedIndex = 0
        cbxSpeechLang.SelectedIndex = 0

        CbxSwitchGSF.SelectedIndex = 0
        CbxCrashAlarm.SelectedIndex = 0
        cbxLifeCheckMode.SelectedIndex = 0
        cbxManualLifecheck.SelectedIndex = 0
        cbxVibratorMode.SelectedIndex = 0
        cbxResetAlarm.SelectedIndex = 0

        CbxSensorTest.SelectedIndex = 0

        cbxBehavCharger.SelectedIndex = 0

        cbxAudioMuting.SelectedIndex = 0

        CbxVoiceCallSpamFilter.SelectedIndex = 0

        ' The SMS type and language boxes, the HTTP/TCP/ISM gateway boxes, the time zone box, the
        ' hostage mute box and the panic button boxes get no items in this method. They must
        ' already hold items when it runs, or these assignments throw.
        CbxSMSType1.SelectedIndex = 0
        CbxSMSType2.SelectedIndex = 0
        CbxSMSType3.SelectedIndex = 0
        CbxSMSType4.SelectedIndex = 0
        CbxSMSType5.SelectedIndex = 0
        CbxSMSType6.SelectedIndex = 0
        CbxSMSType7.SelectedIndex = 0
        CbxSMSType8.SelectedIndex = 0
        CbxSMSType9.SelectedIndex = 0
        CbxSMSType10.SelectedIndex = 0
        CbxSMSType11.SelectedIndex = 0
        CbxSMSType12.SelectedIndex = 0
        CbxSMSType13.SelectedIndex = 0
        CbxSMSType14.SelectedIndex = 0
        CbxSMSType15.SelectedIndex = 0
        CbxSMSType16.SelectedIndex = 0

        cbxHTTPType.SelectedIndex = 0
        cbxTCPType.SelectedIndex = 0
        cbxISMGatewayType.SelectedIndex = 0

        CbxSMSLang1.SelectedIndex = 0
        CbxSMSLang2.SelectedIndex = 0
        CbxSMSLang3.SelectedIndex = 0
        CbxSMSLang4.SelectedIndex = 0
        CbxSMSLang5.SelectedIndex = 0
        CbxSMSLang6.SelectedIndex = 0
        CbxSMSLang7.SelectedIndex = 0
        CbxSMSLang8.SelectedIndex = 0
        CbxSMSLang9.SelectedIndex = 0
        CbxSMSLang10.SelectedIndex = 0
        CbxSMSLang11.SelectedIndex = 0
        CbxSMSLang12.SelectedIndex = 0
        CbxSMSLang13.SelectedIndex = 0
        CbxSMSLang14.SelectedIndex = 0
        CbxSMSLang15.SelectedIndex = 0
        CbxSMSLang16.SelectedIndex = 0


        cbxHTTPLang.SelectedIndex = 0
        cbxTCPLang.SelectedIndex = 0
        cbxISMGatewayLang.SelectedIndex = 0


        CbxTimeZone.SelectedIndex = 0

        CBXGeoFencingTyp1.SelectedIndex = 0
        CBXGeoFencingTyp2.SelectedIndex = 0
        CBXGeoFencingTyp3.SelectedIndex = 0
        CBXGeoFencingTyp4.SelectedIndex = 0
        CBXGeoFencingTyp5.SelectedIndex = 0

        CBXGeoFencingReason1.SelectedIndex = 0
        CBXGeoFencingReason2.SelectedIndex = 0
        CBXGeoFencingReason3.SelectedIndex = 0
        CBXGeoFencingReason4.SelectedIndex = 0
        CBXGeoFencingReason5.SelectedIndex = 0

        CbxHostageMuteMode.SelectedIndex = 0

        ' The track bar and its label are set separately, so both must be changed together to keep
        ' the shown number equal to the bar value.
        VolumeBar.Value = 5
        lblDamping.Text = "5"


        ' Each phonebook voice box mode starts at index 2 instead of 0, so each of these sixteen
        ' boxes needs at least three items.
        CbxPhonebookVoiceBoxMode1.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode2.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode3.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode4.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode5.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode6.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode7.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode8.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode9.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode10.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode11.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode12.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode13.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode14.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode15.SelectedIndex = 2
        CbxPhonebookVoiceBoxMode16.SelectedIndex = 2

        CbxHowToReactToPanicButtons.SelectedIndex = 0
        CbxReactToPanicButtons.SelectedIndex = 0

        ' The panic button group starts hidden, whatever defaults its two boxes get just above.
        GrpPanicButton.Visible = False


    End Sub

    ''' <summary>
    ''' Shows the current local time in the default culture format on every tick; the update rate
    ''' depends only on the timer interval.
    ''' </summary>
    Private Sub ClockTimer_Tick(sender As Object, e As EventArgs) Handles ClockTimer.Tick
        ToolStripClock.Text = DateTime.Now.ToString
    End Sub

#Region "SMSLogic"

    ''' <summary>
    ''' Queues the message in memory by appending it to SMSOutList with a zero error count. It
    ''' returns True on every call, so the result cannot tell a caller whether anything failed.
    ''' </summary>
    Public Function InsertNewOutSMSintoDB(ByVal Destination As String, ByVal Text As String) As Boolean


        Dim newsms As New SMSOutStructure
        newsms.destination = Destination
        newsms.text = Text
        newsms.errorcount = 0


        SMSOutList.Add(newsms)

        Return True
    End Function

    Private Function InsertNewInSMSintoDB(ByVal Sender As String, ByVal Text As String, ByVal SentDate As String) As Boolean

        Return True
    End Function

    Private Function UpdateSentStatusinDB(ByVal ID As String, ByVal NewStatus As String, ByVal SentDate As String) As Boolean

        Return True
    End Function

    ''' <summary>
    ''' Treats the head of SMSOutList as the message just sent and removes it. The list must hold at
    ''' least one entry, because RemoveAt(0) on an empty list throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub SMSSentOKHandler() Handles Port.SMSSentOK
        SMSOutList.RemoveAt(0)

    End Sub

    ''' <summary>
    ''' A failed send keeps the head message for another try until its errorcount reaches 4. The
    ''' next failure after that removes it, so one failing message never blocks the queue for good.
    ''' </summary>
    Private Sub SMSSentNotOKHandler() Handles Port.SMSSentNotOK

        If SMSOutList.ElementAt(0).errorcount >= 4 Then
            SMSOutList.RemoveAt(0)
        Else
            SMSOutList.ElementAt(0).errorcount += 1
        End If
    End Sub

    ''' <summary>
    ''' The Port events on these lines only switch ModemBusy and the strip text. Busy is set by
    ''' ModemNotInitialized, SMSSendBusy, TimeoutOccured and PINWrong, and cleared only by
    ''' ModemInitialized and SMSSendFree.
    ''' </summary>
    Private Sub ModemNotReadyHandler() Handles Port.ModemNotInitialized
        ModemBusy = True
        UpdateStripModemText("Modem busy.")
    End Sub

    Private Sub ModemReadyHandler() Handles Port.ModemInitialized
        ModemBusy = False
        UpdateStripModemText("Modem ready.")
    End Sub

    Private Sub SMSBusyHandler() Handles Port.SMSSendBusy
        ModemBusy = True
        UpdateStripModemText("Modem busy (SMS transmit).")
    End Sub

    Private Sub SMSFreeHandler() Handles Port.SMSSendFree
        ModemBusy = False
        UpdateStripModemText("Modem ready.")
    End Sub

    ''' <summary>
    ''' A timeout leaves ModemBusy True until a later ModemInitialized or SMSSendFree event, and it
    ''' reports a signal value of "0".
    ''' </summary>
    Private Sub TimeOutHandler() Handles Port.TimeoutOccured
        ModemBusy = True
        UpdateStripModemText("Modem TIMEOUT !!!")
        RSSIInfoHandler("0")
    End Sub
    ''' <summary>
    ''' A wrong PIN or missing SIM is handled like a timeout: the modem is marked busy and the
    ''' signal value is set to "0".
    ''' </summary>
    Private Sub PINWrongHandler() Handles Port.PINWrong
        ModemBusy = True
        UpdateStripModemText("SIM PIN WRONG OR SIM MISSING !!!")
        RSSIInfoHandler("0")
    End Sub
    ''' <summary>
    ''' Port error messages go to the log text box, each on its own line.
    ''' </summary>
    Private Sub ErrorOccuredHandler(ByVal message As String) Handles Port.ErrorOccured
        UpdateTextbox(message & vbNewLine)
    End Sub

    ''' <summary>
    ''' Keeps the service centre number that Port read, replacing any earlier value.
    ''' </summary>
    Private Sub SMSCReceivedHandler(ByVal Number As String) Handles Port.SMSCNumberRead
        SMSC = Number
    End Sub

    ''' <summary>
    ''' Runs the update on the form's UI thread through Control.Invoke, which blocks the calling
    ''' thread until the text box has been changed. When called on the UI thread, it runs directly.
    ''' </summary>
    Private Sub SyncPasswords(UseABCDE As Boolean)
        Dim PasswordSyncDelegate As New PasswordSyncDelegate(AddressOf SyncPasswordsInvoker)
        Me.Invoke(PasswordSyncDelegate, New Object() {UseABCDE})
    End Sub

    ''' <summary>
    ''' With UseABCDE the device access field gets the literal ABCDE. Otherwise the direction is new
    ''' password → device access field.
    ''' </summary>
    Private Sub SyncPasswordsInvoker(UseABCDE As Boolean)

        If UseABCDE = True Then
            TxtDeviceAccessPW.Text = "ABCDE"
        Else
            TxtDeviceAccessPW.Text = txtNewPassword.Text
        End If

    End Sub

    ''' <summary>
    ''' Same marshalling as SyncPasswords, but it calls the ISM variant, which copies the passwords
    ''' the other way.
    ''' </summary>
    Private Sub SyncPasswordsISM(UseABCDE As Boolean)
        Dim PasswordSyncDelegate As New PasswordSyncDelegate(AddressOf SyncPasswordsInvokerISM)
        Me.Invoke(PasswordSyncDelegate, New Object() {UseABCDE})
    End Sub

    ''' <summary>
    ''' The True branch matches SyncPasswordsInvoker. In the False branch the copy runs device
    ''' access field → new password, the reverse of the non-ISM version.
    ''' </summary>
    Private Sub SyncPasswordsInvokerISM(UseABCDE As Boolean)

        If UseABCDE = True Then
            TxtDeviceAccessPW.Text = "ABCDE"
        Else
            txtNewPassword.Text = TxtDeviceAccessPW.Text
        End If

    End Sub


    ''' <summary>
    ''' Every SMS is logged to the text box and list box first, whatever the state. After that, only
    ''' the handler for the current MyConfigProcessState sees it, so a reply arriving in the wrong
    ''' stage is logged but not applied.
    ''' </summary>
    Private Sub SMSReceivedHandlerNew(ByVal SMS As SMSStructure) Handles Port.SMSReceived

        ' For example, a message "GXQ;…" from +49123 would be written as a blank line, then "New
        ' SMS received : Sender : +49123, SentDate : …, Content :", then the text on its own line.
        UpdateTextbox(String.Format("{0}New SMS received : Sender : {1}, SentDate : {2} , Content : {3}{4}{5}", vbNewLine, SMS.sender, SMS.xdate, vbNewLine, SMS.Text, vbNewLine))
        UpdateListboxWithNewSMS(String.Format("Sent Date: {0} : Sender: {1} : {2}", SMS.xdate, SMS.sender, SMS.Text))
        InsertNewInSMSintoDB(SMS.sender, SMS.Text, SMS.xdate.ToString)

        Select Case MyConfigProcessState
            Case ConfigProcessState.TRANSMIT_STAGE1
                SMSConfigReceiveHandlerDuringTransmitStage1(SMS)
            Case ConfigProcessState.TRANSMIT_STAGE2
                SMSConfigReceiveHandlerDuringTransmitStage2(SMS)
            Case ConfigProcessState.TRANSMIT_STAGE3
                SMSConfigReceiveHandlerDuringTransmitStage3(SMS)
            Case ConfigProcessState.TRANSMIT_STAGE4
                SMSConfigReceiveHandlerDuringTransmitStage4(SMS)
            Case ConfigProcessState.TRANSMIT_STAGE5
                SMSConfigReceiveHandlerDuringTransmitStage5(SMS)

            Case ConfigProcessState.READOUT_STAGE1
                SMSConfigReceiveHandlerDuringReadOutStage1(SMS)
            Case ConfigProcessState.READOUT_STAGE2
                SMSConfigReceiveHandlerDuringReadOutStage2(SMS)
            Case ConfigProcessState.READOUT_STAGE3
                SMSConfigReceiveHandlerDuringReadOutStage3(SMS)
            Case ConfigProcessState.READOUT_STAGE4
                SMSConfigReceiveHandlerDuringReadOutStage4(SMS)
            Case ConfigProcessState.READOUT_STAGE5
                SMSConfigReceiveHandlerDuringReadOutStage5(SMS)

            Case Else
                ' This branch covers NONE and any other state, such as after a job has finished.
                UpdateTextbox(String.Format("Actually no config process is active, so do nothing with this SMS.{0}", vbNewLine))
        End Select
    End Sub

    ''' <summary>
    ''' Each If below is tested separately, so one SMS that carries several markers is parsed once
    ''' for each marker it contains. The trailing space in each marker keeps, for example, ";KX1 "
    ''' from matching ";KX12 ".
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringTransmitStage1(ByVal SMS As SMSStructure)

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX1 ") Then
            ' The reply is parsed into the shared KX1In field and then written into the form. The
            ' same parse → fill → acknowledge order repeats for each block type in every stage
            ' handler.
            KX1In = ParseIncommingKXdata.SplitKX1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX1Invoker(KX1In)
            SetKXAckOrUnackInvoker(KXTypes.KX1, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX2 ") Then
            KX2In = ParseIncommingKXdata.SplitKX2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX2Invoker(KX2In)
            Dim Acknowledgement As KXAcknowledgement
            Acknowledgement.KXType = KXTypes.KX2
            Acknowledgement.Checked = True
            SetKXAckOrUnackInvoker(KXTypes.KX2, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX3 ") Then
            KX3In = ParseIncommingKXdata.SplitKX3(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX3Invoker(KX3In)
            SetKXAckOrUnackInvoker(KXTypes.KX3, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX4 ") Then
            KX4In = ParseIncommingKXdata.SplitKX4(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX4Invoker(KX4In)
            SetKXAckOrUnackInvoker(KXTypes.KX4, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX5 ") Then
            KX5In = ParseIncommingKXdata.SplitKX5(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX5Invoker(KX5In)
            SetKXAckOrUnackInvoker(KXTypes.KX5, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX6 ") Then
            KX6In = ParseIncommingKXdata.SplitKX6(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX6Invoker(KX6In)
            SetKXAckOrUnackInvoker(KXTypes.KX6, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX7 ") Then
            KX7In = ParseIncommingKXdata.SplitKX7(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX7Invoker(KX7In)
            SetKXAckOrUnackInvoker(KXTypes.KX7, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";GIT ") Then
            GITIn = ParseIncommingKXdata.SplitGIT(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingGITInvoker(GITIn)
            SetKXAckOrUnackInvoker(KXTypes.GIT, True)
        End If

        ' This check runs after every reply in this stage, so it fires on the reply that completes
        ' the set. Plaintext beacons take precedence: when both boxes are ticked, stage 5 is
        ' started and stage 2 is not.
        If CheckStage1Acknoledged() = True Then

            If chkUsePlaintextBeacons.Checked = True Then
                TransmitStage5()
            ElseIf ChkUseAdvPhonebook.Checked = True Then
                TransmitStage2()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                ' Resetting to NONE ends the job, so any later replies fall through to the Case
                ' Else log line.
                MyConfigProcessState = ConfigProcessState.NONE
            End If
        End If


    End Sub

    ''' <summary>
    ''' The comma in ";KXP 1," ensures that a ";KXP 13," reply is not also taken as KXP1. ";KXP 7,"
    ''' cannot match ";KXP 13," either.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringTransmitStage2(ByVal SMS As SMSStructure)

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXP 1,") Then
            KXP1In = ParseIncommingKXdata.SplitKXP1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXP1Invoker(KXP1In)
            SetKXAckOrUnackInvoker(KXTypes.KXP1, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXP 7,") Then
            KXP7In = ParseIncommingKXdata.SplitKXP7(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXP7Invoker(KXP7In)
            SetKXAckOrUnackInvoker(KXTypes.KXP7, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXP 13,") Then
            KXP13In = ParseIncommingKXdata.SplitKXP13(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXP13Invoker(KXP13In)
            SetKXAckOrUnackInvoker(KXTypes.KXP13, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXS ") Then
            KXSIn = ParseIncommingKXdata.SplitKXS(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXSInvoker(KXSIn)
            SetKXAckOrUnackInvoker(KXTypes.KXS, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXF ") Then
            KXFIn = ParseIncommingKXdata.SplitKXF(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXFInvoker(KXFIn)
            SetKXAckOrUnackInvoker(KXTypes.KXF, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXVC ") Then
            KXVCIn = ParseIncommingKXdata.SplitKXVC(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXVCInvoker(KXVCIn)
            SetKXAckOrUnackInvoker(KXTypes.KXVC, True)
        End If


        ' For a device that is not marked Eco, the job ends here. For an Eco device, stage 3
        ' follows.
        If CheckStage2Acknoledged() = True Then

            If ChkDeviceIsEco.Checked = False Then
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
            Else
                TransmitStage3()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Stage 3 expects four blocks: KX8, KX9, KXA1 and KXG. The marker ";KXA1 " is distinct from
    ''' ";KX1 ", so stage 1 markers do not match it.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringTransmitStage3(ByVal SMS As SMSStructure)

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX8 ") Then
            KX8In = ParseIncommingKXdata.SplitKX8(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX8Invoker(KX8In)
            SetKXAckOrUnackInvoker(KXTypes.KX8, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KX9 ") Then
            KX9In = ParseIncommingKXdata.SplitKX9(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX9Invoker(KX9In)
            SetKXAckOrUnackInvoker(KXTypes.KX9, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXA1 ") Then
            KXA1In = ParseIncommingKXdata.SplitKXA1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXA1Invoker(KXA1In)
            SetKXAckOrUnackInvoker(KXTypes.KXA1, True)
        End If

        If SMS.Text.StartsWith("GXQ;") And SMS.Text.Contains(";KXG ") Then
            KXGIn = ParseIncommingKXdata.SplitKXG(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXGInvoker(KXGIn)
            SetKXAckOrUnackInvoker(KXTypes.KXG, True)
        End If


        ' A device that is not Eco Plus finishes after stage 3. An Eco Plus device continues with
        ' stage 4.
        If CheckStage3Acknoledged() = True Then

            If ChkDeviceIsEcoPlus.Checked = False Then
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                ' The job-done message is shown before the state is reset, the same order used at
                ' the end of stages 1 and 2.
                MyConfigProcessState = ConfigProcessState.NONE
            Else
                TransmitStage4()
            End If

        End If

    End Sub


#End Region

End Class
