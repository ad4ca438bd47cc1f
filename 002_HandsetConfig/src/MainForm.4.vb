' Handles the device's SMS replies during the staged configuration transmit and read-out, and runs
' the modem's RSSI display and outgoing SMS queue. Each stage handler tests the incoming text
' against a fixed set of command tags. For each matching tag it parses the text with
' ParseIncommingKXdata, fills the form through an invoker, and passes True for that type to
' SetKXAckOrUnackInvoker. After every message, the stage's CheckStageNAcknoledged function reads
' the matching ...Out.IsAcknowledgedFromDevice flags. Once they are all set, the handler starts
' the next stage (chosen by the Eco, EcoPlus, plaintext-beacon and advanced-phonebook checkboxes)
' or reports success and sets MyConfigProcessState back to NONE. Separately, RSSI events are
' marshalled onto the UI thread, and the 10-second idle timer sends the head of SMSOutList or puts
' the modem into idle.
Imports Handset_Config.HelpingFunctions
Imports System.Linq
Imports System.Management
Imports Modem

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one incoming SMS during transmit stage 4. This stage covers KXT, KXB, KXC1, KXC2,
    ''' KXD and KXA2. It is the last stage of a transmit: once all six are acknowledged the job is
    ''' reported successful, and no further stage follows.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringTransmitStage4(SMS As SMSStructure)
        ' A reply must start with GXQ followed by ";" and contain the tag with its trailing space.
        ' The space keeps, for example, ";KXC1 " from matching ";KXC10". Each If is independent
        ' rather than ElseIf, so a text carrying several tags is parsed once per tag. Because And
        ' does not short-circuit, both tests always run.
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXT ") Then
            KXTIn = ParseIncommingKXdata.SplitKXT(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXTInvoker(KXTIn)
            SetKXAckOrUnackInvoker(KXTypes.KXT, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXB ") Then
            KXBIn = ParseIncommingKXdata.SplitKXB(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXBInvoker(KXBIn)
            SetKXAckOrUnackInvoker(KXTypes.KXB, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXC1 ") Then
            KXC1In = ParseIncommingKXdata.SplitKXC1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXC1Invoker(KXC1In)
            SetKXAckOrUnackInvoker(KXTypes.KXC1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXC2 ") Then
            KXC2In = ParseIncommingKXdata.SplitKXC2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXC2Invoker(KXC2In)
            SetKXAckOrUnackInvoker(KXTypes.KXC2, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXD ") Then
            KXDIn = ParseIncommingKXdata.SplitKXD(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXDInvoker(KXDIn)
            SetKXAckOrUnackInvoker(KXTypes.KXD, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXA2 ") Then
            KXA2In = ParseIncommingKXdata.SplitKXA2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXA2Invoker(KXA2In)
            SetKXAckOrUnackInvoker(KXTypes.KXA2, True)
        End If

        ' This runs after every SMS, including one that matched no tag. The stage therefore
        ' completes on whichever reply supplies the last missing acknowledgement, in any arrival
        ' order.
        If CheckStage4Acknoledged() Then 'Check that stage 4 is finished
            ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
            MyConfigProcessState = ConfigProcessState.NONE
        End If
    End Sub

    ''' <summary>
    ''' Handles one incoming SMS during transmit stage 5, which covers the ten MK0–MK9 replies.
    ''' Matching uses the same GXQ-prefix and tag-with-space test as the other stage handlers.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringTransmitStage5(SMS As SMSStructure)
        ' The trailing space separates single-digit tags such as ";MK1 " from any longer tag that
        ' begins with the same characters.
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK0 ") Then
            MK0In = ParseIncommingKXdata.SplitMK0(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK0Invoker(MK0In)
            SetKXAckOrUnackInvoker(KXTypes.MK0, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK1 ") Then
            MK1In = ParseIncommingKXdata.SplitMK1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK1Invoker(MK1In)
            SetKXAckOrUnackInvoker(KXTypes.MK1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK2 ") Then
            MK2In = ParseIncommingKXdata.SplitMK2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK2Invoker(MK2In)
            SetKXAckOrUnackInvoker(KXTypes.MK2, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK3 ") Then
            MK3In = ParseIncommingKXdata.SplitMK3(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK3Invoker(MK3In)
            SetKXAckOrUnackInvoker(KXTypes.MK3, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK4 ") Then
            MK4In = ParseIncommingKXdata.SplitMK4(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK4Invoker(MK4In)
            SetKXAckOrUnackInvoker(KXTypes.MK4, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK5 ") Then
            MK5In = ParseIncommingKXdata.SplitMK5(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK5Invoker(MK5In)
            SetKXAckOrUnackInvoker(KXTypes.MK5, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK6 ") Then
            MK6In = ParseIncommingKXdata.SplitMK6(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK6Invoker(MK6In)
            SetKXAckOrUnackInvoker(KXTypes.MK6, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK7 ") Then
            MK7In = ParseIncommingKXdata.SplitMK7(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK7Invoker(MK7In)
            SetKXAckOrUnackInvoker(KXTypes.MK7, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK8 ") Then
            MK8In = ParseIncommingKXdata.SplitMK8(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK8Invoker(MK8In)
            SetKXAckOrUnackInvoker(KXTypes.MK8, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK9 ") Then
            MK9In = ParseIncommingKXdata.SplitMK9(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK9Invoker(MK9In)
            SetKXAckOrUnackInvoker(KXTypes.MK9, True)
        End If

        ' When all ten MK flags are set, an Eco device goes on to TransmitStage2. Any other device
        ' ends the job here with the success message.
        If CheckStage5Acknoledged() Then 'Check that stage 5 is finished
            If ChkDeviceIsEco.Checked Then 'The Eco unit continues with stage 2
                TransmitStage2()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles one incoming SMS during read-out stage 1. It collects KX1–KX7 and GIT, then chooses
    ''' the next read-out stage from the form's checkboxes.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringReadOutStage1(SMS As SMSStructure)
        ' Each matched reply is parsed into its ...In field, shown on the form, and acknowledged.
        ' An SMS without the GXQ prefix is ignored by every block, but it still reaches the
        ' completion check below.
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX1 ") Then
            KX1In = ParseIncommingKXdata.SplitKX1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX1Invoker(KX1In)
            SetKXAckOrUnackInvoker(KXTypes.KX1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX2 ") Then
            KX2In = ParseIncommingKXdata.SplitKX2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX2Invoker(KX2In)
            SetKXAckOrUnackInvoker(KXTypes.KX2, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX3 ") Then
            KX3In = ParseIncommingKXdata.SplitKX3(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX3Invoker(KX3In)
            SetKXAckOrUnackInvoker(KXTypes.KX3, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX4 ") Then
            KX4In = ParseIncommingKXdata.SplitKX4(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX4Invoker(KX4In)
            SetKXAckOrUnackInvoker(KXTypes.KX4, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX5 ") Then
            KX5In = ParseIncommingKXdata.SplitKX5(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX5Invoker(KX5In)
            SetKXAckOrUnackInvoker(KXTypes.KX5, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX6 ") Then
            KX6In = ParseIncommingKXdata.SplitKX6(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX6Invoker(KX6In)
            SetKXAckOrUnackInvoker(KXTypes.KX6, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX7 ") Then
            KX7In = ParseIncommingKXdata.SplitKX7(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX7Invoker(KX7In)
            SetKXAckOrUnackInvoker(KXTypes.KX7, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";GIT ") Then
            GITIn = ParseIncommingKXdata.SplitGIT(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingGITInvoker(GITIn)
            SetKXAckOrUnackInvoker(KXTypes.GIT, True)
        End If

        ' Once stage 1 is fully acknowledged, the plaintext-beacon checkbox is tested first. It
        ' wins even when the advanced phonebook is also checked, giving the order 1 → 5 instead of
        ' 1 → 2. With neither box checked, the read-out ends after stage 1.
        If CheckStage1Acknoledged() Then 'Check that stage 1 is finished
            If chkUsePlaintextBeacons.Checked Then 'Plaintext beacons use only the MK settings, so the advanced phonebook commands are not used
                ReadOutStage5() 'Next stage is 5
            ElseIf ChkUseAdvPhonebook.Checked Then
                ReadOutStage2() 'The next readoutstage if use advanced phonebook adresses
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles one incoming SMS during read-out stage 2. It collects the three KXP phonebook
    ''' entries plus KXS, KXF and KXVC.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringReadOutStage2(SMS As SMSStructure)
        ' The KXP tags end in a comma instead of a space. This keeps the entries apart: ";KXP 1,"
        ' does not occur inside ";KXP 13,", because after "1" the next character there is "3", not
        ' ",". So the reply for entry 13 only triggers the KXP13 block.
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXP 1,") Then
            KXP1In = ParseIncommingKXdata.SplitKXP1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXP1Invoker(KXP1In)
            SetKXAckOrUnackInvoker(KXTypes.KXP1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXP 7,") Then
            KXP7In = ParseIncommingKXdata.SplitKXP7(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXP7Invoker(KXP7In)
            SetKXAckOrUnackInvoker(KXTypes.KXP7, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXP 13,") Then
            KXP13In = ParseIncommingKXdata.SplitKXP13(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXP13Invoker(KXP13In)
            SetKXAckOrUnackInvoker(KXTypes.KXP13, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXS ") Then
            KXSIn = ParseIncommingKXdata.SplitKXS(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXSInvoker(KXSIn)
            SetKXAckOrUnackInvoker(KXTypes.KXS, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXF ") Then
            KXFIn = ParseIncommingKXdata.SplitKXF(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXFInvoker(KXFIn)
            SetKXAckOrUnackInvoker(KXTypes.KXF, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXVC ") Then
            KXVCIn = ParseIncommingKXdata.SplitKXVC(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXVCInvoker(KXVCIn)
            SetKXAckOrUnackInvoker(KXTypes.KXVC, True)
        End If

        ' When all six stage-2 flags are set, an Eco device continues with read-out stage 3. Every
        ' other device finishes here.
        If CheckStage2Acknoledged() Then 'Check that stage 2 is finished
            If ChkDeviceIsEco.Checked Then 'The Eco unit continues with stage 3
                ReadOutStage3()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles one incoming SMS during read-out stage 3, which covers KX8, KX9, KXA1 and KXG.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringReadOutStage3(SMS As SMSStructure)
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX8 ") Then
            KX8In = ParseIncommingKXdata.SplitKX8(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX8Invoker(KX8In)
            SetKXAckOrUnackInvoker(KXTypes.KX8, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KX9 ") Then
            KX9In = ParseIncommingKXdata.SplitKX9(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKX9Invoker(KX9In)
            SetKXAckOrUnackInvoker(KXTypes.KX9, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXA1 ") Then
            KXA1In = ParseIncommingKXdata.SplitKXA1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXA1Invoker(KXA1In)
            SetKXAckOrUnackInvoker(KXTypes.KXA1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXG ") Then
            KXGIn = ParseIncommingKXdata.SplitKXG(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXGInvoker(KXGIn)
            SetKXAckOrUnackInvoker(KXTypes.KXG, True)
        End If

        ' This stage branches on the EcoPlus checkbox, not the Eco one. Only an EcoPlus device
        ' goes on to read-out stage 4; otherwise the job ends successfully after stage 3.
        If CheckStage3Acknoledged() Then 'Check that stage 3 is finished
            If ChkDeviceIsEcoPlus.Checked Then 'The EcoPlus unit continues with stage 4
                ReadOutStage4()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles one incoming SMS during read-out stage 4. It matches and parses the same six types
    ''' as transmit stage 4 (KXT, KXB, KXC1, KXC2, KXD, KXA2), and it is always the final read-out
    ''' stage.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringReadOutStage4(SMS As SMSStructure)
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXT ") Then
            KXTIn = ParseIncommingKXdata.SplitKXT(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXTInvoker(KXTIn)
            SetKXAckOrUnackInvoker(KXTypes.KXT, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXB ") Then
            KXBIn = ParseIncommingKXdata.SplitKXB(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXBInvoker(KXBIn)
            SetKXAckOrUnackInvoker(KXTypes.KXB, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXC1 ") Then
            KXC1In = ParseIncommingKXdata.SplitKXC1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXC1Invoker(KXC1In)
            SetKXAckOrUnackInvoker(KXTypes.KXC1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXC2 ") Then
            KXC2In = ParseIncommingKXdata.SplitKXC2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXC2Invoker(KXC2In)
            SetKXAckOrUnackInvoker(KXTypes.KXC2, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXD ") Then
            KXDIn = ParseIncommingKXdata.SplitKXD(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXDInvoker(KXDIn)
            SetKXAckOrUnackInvoker(KXTypes.KXD, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";KXA2 ") Then
            KXA2In = ParseIncommingKXdata.SplitKXA2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingKXA2Invoker(KXA2In)
            SetKXAckOrUnackInvoker(KXTypes.KXA2, True)
        End If

        ' Completion is judged by the same CheckStage4Acknoledged used during transmit, so both
        ' directions share the one set of KXT…KXA2 flags.
        If CheckStage4Acknoledged() Then 'Check that stage 4 is finished
            ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
            MyConfigProcessState = ConfigProcessState.NONE
        End If
    End Sub

    ''' <summary>
    ''' Handles one incoming SMS during read-out stage 5, which covers MK0–MK9. Stage 1 reaches it
    ''' when plaintext beacons are selected.
    ''' </summary>
    Private Sub SMSConfigReceiveHandlerDuringReadOutStage5(SMS As SMSStructure)
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK0 ") Then
            MK0In = ParseIncommingKXdata.SplitMK0(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK0Invoker(MK0In)
            SetKXAckOrUnackInvoker(KXTypes.MK0, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK1 ") Then
            MK1In = ParseIncommingKXdata.SplitMK1(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK1Invoker(MK1In)
            SetKXAckOrUnackInvoker(KXTypes.MK1, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK2 ") Then
            MK2In = ParseIncommingKXdata.SplitMK2(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK2Invoker(MK2In)
            SetKXAckOrUnackInvoker(KXTypes.MK2, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK3 ") Then
            MK3In = ParseIncommingKXdata.SplitMK3(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK3Invoker(MK3In)
            SetKXAckOrUnackInvoker(KXTypes.MK3, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK4 ") Then
            MK4In = ParseIncommingKXdata.SplitMK4(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK4Invoker(MK4In)
            SetKXAckOrUnackInvoker(KXTypes.MK4, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK5 ") Then
            MK5In = ParseIncommingKXdata.SplitMK5(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK5Invoker(MK5In)
            SetKXAckOrUnackInvoker(KXTypes.MK5, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK6 ") Then
            MK6In = ParseIncommingKXdata.SplitMK6(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK6Invoker(MK6In)
            SetKXAckOrUnackInvoker(KXTypes.MK6, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK7 ") Then
            MK7In = ParseIncommingKXdata.SplitMK7(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK7Invoker(MK7In)
            SetKXAckOrUnackInvoker(KXTypes.MK7, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK8 ") Then
            MK8In = ParseIncommingKXdata.SplitMK8(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK8Invoker(MK8In)
            SetKXAckOrUnackInvoker(KXTypes.MK8, True)
        End If
        If SMS.Text.StartsWith(GXQ & ";") And SMS.Text.Contains(";MK9 ") Then
            MK9In = ParseIncommingKXdata.SplitMK9(SMS.Text, ConfigReplyType.SMS)
            FillFormFromIncommingMK9Invoker(MK9In)
            SetKXAckOrUnackInvoker(KXTypes.MK9, True)
        End If

        ' For an Eco device, read-out continues at stage 2 after the MK block. A full Eco path is
        ' therefore 1 → 5 → 2 → 3, plus stage 4 if EcoPlus is also checked. A non-Eco device stops
        ' here.
        If CheckStage5Acknoledged() Then 'Check that stage 5 is finished
            If ChkDeviceIsEco.Checked Then 'The Eco unit continues with stage 2
                ReadOutStage2()
            Else
                ShowMessageBoxAndEnableButtons(True, My.Resources.Resources.strJobsuccessful)
                MyConfigProcessState = ConfigProcessState.NONE
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stage-1 completion test used by SMSConfigReceiveHandlerDuringReadOutStage1.
    ''' </summary>
    Private Function CheckStage1Acknoledged() As Boolean
        'Checks if all KX1-7 and GIT is acknowledged
        'Return true if all is acknowleged, other way return false
        Dim Result As Boolean
        ' The If/Else returns the value of this condition. And evaluates every operand, so each
        ' flag is read even after one is found False. The result is True only if KX1–KX7 and GIT
        ' are all acknowledged.
        If KX1Out.IsAcknowledgedFromDevice And KX2Out.IsAcknowledgedFromDevice And KX2Out.IsAcknowledgedFromDevice And KX3Out.IsAcknowledgedFromDevice And
            KX4Out.IsAcknowledgedFromDevice And KX5Out.IsAcknowledgedFromDevice And KX6Out.IsAcknowledgedFromDevice And KX7Out.IsAcknowledgedFromDevice And
            GITOut.IsAcknowledgedFromDevice Then
            Result = True
        Else
            Result = False
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Stage-2 completion test. It returns True only when all six flags KXP1, KXP7, KXP13, KXF, KXS
    ''' and KXVC are set, and False if any one is still unset.
    ''' </summary>
    Private Function CheckStage2Acknoledged() As Boolean
        'Checks if all KXP1-7-13, KXF, KXS and KXVC is acknowledged
        'Return true if all is acknowleged, other way return false
        Dim Result As Boolean
        If KXP1Out.IsAcknowledgedFromDevice And KXP7Out.IsAcknowledgedFromDevice And KXP13Out.IsAcknowledgedFromDevice And
            KXFOut.IsAcknowledgedFromDevice And KXSOut.IsAcknowledgedFromDevice And KXVCOut.IsAcknowledgedFromDevice Then
            Result = True
        Else
            Result = False
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Stage-3 completion test over KX8, KX9, KXA1 and KXG. All four must be acknowledged before
    ''' the stage-3 handler moves on.
    ''' </summary>
    Private Function CheckStage3Acknoledged() As Boolean
        'Checks if all KX8, KX9, KXA1 and KXG is acknowledged
        'Return true if all is acknowleged, other way return false
        Dim Result As Boolean
        If KX8Out.IsAcknowledgedFromDevice And KX9Out.IsAcknowledgedFromDevice And KXA1Out.IsAcknowledgedFromDevice And KXGOut.IsAcknowledgedFromDevice Then
            Result = True
        Else
            Result = False
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Stage-4 completion test shared by transmit and read-out stage 4. It requires KXT, KXC1,
    ''' KXC2, KXD, KXB and KXA2. The order of the operands has no effect, since And evaluates them
    ''' all.
    ''' </summary>
    Private Function CheckStage4Acknoledged() As Boolean
        'Checks if all KXT, KXC1, KXC2, KXD, KXB and KXA2 is acknowledged
        'Return true if all is acknowleged, other way return false
        Dim Result As Boolean
        If KXTOut.IsAcknowledgedFromDevice And KXC1Out.IsAcknowledgedFromDevice And KXC2Out.IsAcknowledgedFromDevice And
            KXDOut.IsAcknowledgedFromDevice And KXBOut.IsAcknowledgedFromDevice And KXA2Out.IsAcknowledgedFromDevice Then
            Result = True
        Else
            Result = False
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Stage-5 completion test over the ten MK flags. A single unacknowledged MK entry keeps it
    ''' False, so the stage-5 handlers keep waiting for further replies.
    ''' </summary>
    Private Function CheckStage5Acknoledged() As Boolean
        'Checks if all MK0-1-2-3-4-5-6-7-8-9 is acknowledged
        'Return true if all is acknowleged, other way return false
        Dim Result As Boolean
        If MK0Out.IsAcknowledgedFromDevice And MK1Out.IsAcknowledgedFromDevice And MK2Out.IsAcknowledgedFromDevice And MK3Out.IsAcknowledgedFromDevice And
        MK4Out.IsAcknowledgedFromDevice And MK5Out.IsAcknowledgedFromDevice And MK6Out.IsAcknowledgedFromDevice And MK7Out.IsAcknowledgedFromDevice And
        MK8Out.IsAcknowledgedFromDevice And MK9Out.IsAcknowledgedFromDevice Then
            Result = True
        Else
            Result = False
        End If
        Return Result
    End Function
    ''' <summary>
    ''' Runs when Port raises RSSIReceived. It builds a delegate to DisplayRSSI so the status-strip
    ''' controls are updated on the form's UI thread and not on the thread that raised the event.
    ''' </summary>
    Private Sub RSSIInfoHandler(ByVal RSSI As String) Handles Port.RSSIReceived
        Dim NewDelegate = New RSSIDelegate(AddressOf DisplayRSSI)
        Try
            ' Invoke runs DisplayRSSI synchronously on the UI thread. Any exception is caught and
            ' discarded, for instance when the form has no window handle, so a failed RSSI update
            ' never reaches Port's event code.
            Invoke(NewDelegate, RSSI)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Shows the first comma-separated field of the RSSI text as both the progress-bar value and
    ''' the status label. For example, "17,0" shows 17 and "RSSI : 17".
    ''' </summary>
    Private Sub DisplayRSSI(ByVal RSSI As String)
        ' Only field 0 is used; any later fields in the split are ignored.
        Dim myarray() As String = RSSI.Split(",")
        ' The string field is converted to a number for these comparisons. A reading such as 45
        ' fails the upper bound and is replaced by 0, so only values 0–32 ever reach the progress
        ' bar.
        If (myarray(0) < 0 Or myarray(0) > 32) Then
            myarray(0) = 0 'Set to 0 (00 BER RSSI<-113 dBm) if invalid
        End If
        ' The progress bar's Value setter rejects values outside its Minimum–Maximum range. This
        ' is why the range check above must come first.
        ToolStripProgressBar1.Value = myarray(0)
        ToolStripStatusLabel1.Text = String.Format("RSSI : {0}", myarray(0))
    End Sub
    ''' <summary>
    ''' Fires every 10 seconds of modem idleness. Nothing is done while ModemBusy is True, so a
    ''' queued SMS is only sent when the modem is free.
    ''' </summary>
    Private Sub IdleTimer10sElapsedHandler() Handles Port.IdleTimer10sElapsed
        If ModemBusy = False Then
            ' Port.ModemIdle is called only when no outgoing SMS was started. A send and the idle
            ' call never happen on the same tick.
            If CheckForPendingOutSMS() = False Then
                Port.ModemIdle("", True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts sending the first entry of SMSOutList and returns True, or returns False when the
    ''' list is empty. The entry is read but not removed here, so it stays at index 0 after this
    ''' call.
    ''' </summary>
    Private Function CheckForPendingOutSMS() As Boolean
        Dim Destination As String
        Dim Config As String
        Dim ErrorCount As Integer 'Not in use yet
        Destination = ""
        Config = ""
        ErrorCount = 0
        ' The empty check comes first because ElementAt(0) would throw on an empty list.
        If SMSOutList.Count > 0 Then
            'Something in the list -> Get first in list
            Destination = SMSOutList.ElementAt(0).destination
            Config = SMSOutList.ElementAt(0).text
            ErrorCount = SMSOutList.ElementAt(0).errorcount
            ' The message goes to the field SMSC as service centre. The queued destination and
            ' text are passed unchanged.
            SendSMS(SMSC, Destination, Config)
            ' True here means a send was started, not that it succeeded. The idle handler uses it
            ' only to skip ModemIdle.
            Return True
        Else
            'Nothing left in the list!
            Return False
        End If
    End Function

    ''' <summary>
    ''' Logs the outgoing message to the form's textbox, PDU-encodes it through Port, and hands it
    ''' to Port.SendSMS.
    ''' </summary>
    Private Function SendSMS(ByVal SMSC As String, ByVal DestinationNr As String, ByVal ConfigSMS As String) As Boolean
        Dim SMSOut As SMSStructure = New SMSStructure
        Dim str As String
        str = String.Format("Generate new out SMS: Destination : {0} , Content: {1}", DestinationNr, ConfigSMS)
        UpdateTextbox(str & vbCrLf)
        ' This replaces the empty SMSStructure created above with the encoded PDU form of the
        ' destination and text.
        SMSOut = Port.EncodePDUSMS(SMSC, DestinationNr, ConfigSMS)
        Port.SendSMS("", True, True, SMSOut)
        ' The result is always True, whatever Port.SendSMS did, so callers cannot use it to detect
        ' a failed send.
        Return True
    End Function

    ''' <summary>
    ''' Applies one flag value to all 34 message types through SetKXAckOrUnackInvoker. These are
    ''' KX1–KX9, the three KXP entries, KXS, KXF, KXVC, KXT, KXG, KXA1, KXA2, KXB, KXC1, KXC2, KXD,
    ''' GIT and MK0–MK9, which covers every type examined by the five stage checks.
    ''' </summary>
    Private Sub SetAllSMSToUnAckOrUnack(ByVal Checked As Boolean)
        'Will Acknowledge all or unAcknowledge all
        SetKXAckOrUnackInvoker(KXTypes.KX1, Checked)
        ' Each call is independent, so the order of the list does not matter. Adding a new message
        ' type to any stage check also requires adding it here, or it will not be set or cleared
        ' with the others.
        SetKXAckOrUnackInvoker(KXTypes.KX2, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX3, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX4, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX5, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX6, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX7, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX8, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KX9, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXP1, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXP7, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXP13, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXS, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXF, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXVC, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXT, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXG, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXA1, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXA2, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXB, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXC1, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXC2, Checked)
        SetKXAckOrUnackInvoker(KXTypes.KXD, Checked)
        SetKXAckOrUnackInvoker(KXTypes.GIT, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK0, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK1, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK2, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK3, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK4, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK5, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK6, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK7, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK8, Checked)
        SetKXAckOrUnackInvoker(KXTypes.MK9, Checked)
    End Sub

End Class
