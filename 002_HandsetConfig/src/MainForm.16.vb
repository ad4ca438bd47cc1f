' Runs handset configuration jobs through ISM. Each action builds one command string that starts
' with the device password and separates items with semicolons, packs it with Configurl and
' SerialNumber into ISMConfigParameters, and starts an ISMConfig method on a new thread. Writes
' use records from BuildOutSMS, reads put '#' before each record name, deletes put '%' before it,
' and a reset sends '&KXE R'. While a job runs, Configreadbacktimer or GITReadbackTimer polls the
' readback URL. ISMConfig raises events for progress and for each received line; the handlers here
' update the status strip, parse lines by prefix into the matching In fields, and stop both timers
' when progress reaches 100.
Imports System.Threading

Imports System.Net.Mail
Imports System.Drawing.Imaging


Imports System.IO.Ports
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO
Imports System.Management
Imports System.Timers



Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the whole configuration in one job, one BuildOutSMS record per line. After the last
    ''' record it appends a bare GIT read request with no line break, so the job also reads GIT
    ''' back. ISMConfigProgressUpdateHandler can then count the job as acknowledged through GITIn
    ''' even if KX1In has no reply.
    ''' </summary>
    Private Sub SendConfigViaISM()
        Dim cfgstring As String = ""
        ' Every record ends with vbCrLf, which keeps each record on its own line of the string
        ' passed to Configureviaism.
        cfgstring += BuildOutSMS.BuildKX1OutSMS(KX1Out, PasswordToAccessDevice, chkOverrideSMSC.Checked) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX2OutSMS(KX2Out, PasswordToAccessDevice, chkUseAdvPhonebook.Checked, chkDeviceIsEcoPlus.Checked) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX3OutSMS(KX3Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX4OutSMS(KX4Out, PasswordToAccessDevice, chkUseAdvPhonebook.Checked, chkDeviceIsEcoPlus.Checked) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX5OutSMS(KX5Out, PasswordToAccessDevice, chkDeviceIsEcoPlus.Checked) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX6OutSMS(KX6Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX7OutSMS(KX7Out, PasswordToAccessDevice, chkDeviceIsEco.Checked, chkDeviceIsEcoPlus.Checked) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX8OutSMS(KX8Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKX9OutSMS(KX9Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildGP1OutSMS(GP1Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKXP1OutSMS(KXP1Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKXP7OutSMS(KXP7Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKXP13OutSMS(KXP13Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKXFOutSMS(KXFOut, PasswordToAccessDevice) + vbCrLf
        ' KXT goes out only when the EcoPlus box is ticked. Without it the device gets no KXT
        ' record at all, rather than an empty one.
        If (chkDeviceIsEcoPlus.Checked = True) Then
            cfgstring += BuildOutSMS.BuildKXTOutSMS(KXTOut, PasswordToAccessDevice) + vbCrLf
        End If
        cfgstring += BuildOutSMS.BuildKXSOutSMS(KXSOut, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKXVCOutSMS(KXVCOut, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildKXA1OutSMS(KXA1Out, PasswordToAccessDevice) + vbCrLf
        ' This whole group (KXA2, KXB, KXC1, KXC2, KXD) is also limited to EcoPlus devices. It is
        ' built in the same order as the read and delete lists below.
        If (chkDeviceIsEcoPlus.Checked = True) Then
            cfgstring += BuildOutSMS.BuildKXA2OutSMS(KXA2Out, PasswordToAccessDevice) + vbCrLf
            cfgstring += BuildOutSMS.BuildKXBOutSMS(KXBOut, PasswordToAccessDevice) + vbCrLf
            cfgstring += BuildOutSMS.BuildKXC1OutSMS(KXC1Out, PasswordToAccessDevice) + vbCrLf
            cfgstring += BuildOutSMS.BuildKXC2OutSMS(KXC2Out, PasswordToAccessDevice) + vbCrLf
            cfgstring += BuildOutSMS.BuildKXDOutSMS(KXDOut, PasswordToAccessDevice) + vbCrLf


        End If
        cfgstring += BuildOutSMS.BuildKXGOutSMS(KXGOut, PasswordToAccessDevice) + vbCrLf
        ' Each MK builder takes a pair of records, so these five calls cover MK0 to MK9 and the
        ' three calls in the EcoPlus block cover MK10 to MK15.
        cfgstring += BuildOutSMS.BuildMK0OutSMS(MK0Out, MK1Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildMK2OutSMS(MK2Out, MK3Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildMK4OutSMS(MK4Out, MK5Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildMK6OutSMS(MK6Out, MK7Out, PasswordToAccessDevice) + vbCrLf
        cfgstring += BuildOutSMS.BuildMK8OutSMS(MK8Out, MK9Out, PasswordToAccessDevice) + vbCrLf
        If (chkDeviceIsEcoPlus.Checked = True) Then
            cfgstring += BuildOutSMS.BuildMK10OutSMS(MK10Out, MK11Out, PasswordToAccessDevice) + vbCrLf
            cfgstring += BuildOutSMS.BuildMK12OutSMS(MK12Out, MK13Out, PasswordToAccessDevice) + vbCrLf
            cfgstring += BuildOutSMS.BuildMK14OutSMS(MK14Out, MK15Out, PasswordToAccessDevice) + vbCrLf
        End If
        'hier die GIT anfügen
        cfgstring += String.Format("{0};#GIT;", PasswordToAccessDevice)

        ' The check leaves a timer that is already polling from an earlier job as it is; the
        ' progress handlers stop it once the job ends.
        If Configreadbacktimer.Enabled = False Then
            Configreadbacktimer.Start()
        End If

        ' One ISMConfigParameters object carries everything the worker needs, because a
        ' ParameterizedThreadStart passes only a single Object argument.
        Dim ThreadParameters As New ISMConfigParameters

        ThreadParameters.Configurl = Configurl
        ThreadParameters.SerialNumber = SerialNumber
        ThreadParameters.configSMS = cfgstring


        ' Configureviaism runs on its own thread so the form stays responsive. Results come back
        ' through ISMConfig events, which the handlers below marshal onto the UI thread.
        Dim ISMconfigThreadstart As Threading.ParameterizedThreadStart = New Threading.ParameterizedThreadStart(AddressOf ISMConfig.Configureviaism)

        Dim ismconfigthrd As Threading.Thread = New Threading.Thread(ISMconfigThreadstart)
        ismconfigthrd.Start(ThreadParameters)

    End Sub
    ''' <summary>
    ''' Sends only the GIT read request and polls with GITReadbackTimer instead of the config timer.
    ''' It hands the string to ISMReadGITback rather than Configureviaism.
    ''' </summary>
    Private Sub ReadGITviaISM()
        ' Clears the flag first so that a reset requested earlier cannot be sent when a later job
        ' reaches JOB_SUCCESS in ISMConfigProgressUpdateHandler.
        ResetAfterConfigWanted = False
        Dim cfgstring As String = ""

        'hier die GIT anfügen
        cfgstring = String.Format("{0};#GIT;", PasswordToAccessDevice)

        ' Uses the GIT timer, whose Elapsed handler calls ReadGITback rather than Readconfigback.
        If GITReadbackTimer.Enabled = False Then
            GITReadbackTimer.Start()
        End If

        Dim ThreadParameters As New ISMConfigParameters

        ThreadParameters.Configurl = Configurl
        ThreadParameters.SerialNumber = SerialNumber
        ThreadParameters.configSMS = cfgstring


        Dim ISMGITReadThreadstart As Threading.ParameterizedThreadStart = New Threading.ParameterizedThreadStart(AddressOf ISMConfig.ISMReadGITback)

        Dim ismgitreadthrd As Threading.Thread = New Threading.Thread(ISMGITReadThreadstart)
        ismgitreadthrd.Start(ThreadParameters)

    End Sub

    ''' <summary>
    ''' Builds one read request for every record the handset can report. The base list is always
    ''' sent, and newer records are added according to the selected handset's Firmwaredate.
    ''' </summary>
    Private Sub ReadConfigViaISM()
        ResetAfterConfigWanted = False
        ' Record names here must match the prefixes tested in ISMConfigReceived. For example,
        ' '#KXP 1,' keeps its comma so the reply starts with 'KXP 1,'.
        Dim cfgstring As String = String.Format("{0};#KX1;#KX2;#KX3;#KX4;#KX5;#KX6;#KX7;#KX8;#KX9;#KXP 1,;#KXP 7,;#KXP 13,;#KXS;#KXF;#KXVC;#KXG;#KXA1;#GP1;#GIT;#MK0;#MK1;#MK2;#MK3;#MK4;#MK5;#MK6;#MK7;#MK8;#MK9;", PasswordToAccessDevice)


        ' The three thresholds build on each other. A Firmwaredate at or above the third value
        ' gets #KXA2, then the KXB to MK15 group, then #KXD. A value between the first and second
        ' thresholds gets only #KXA2.
        If (SelectedHandSetFromISMList.Firmwaredate >= 1528905399) Then
            cfgstring += "#KXA2;"
        End If
        If SelectedHandSetFromISMList.Firmwaredate >= 1535724906 Then
            cfgstring += "#KXB;#KXC1;#KXC2;#KXT;#MK10;#MK11;#MK12;#MK13;#MK14;#MK15;"
        End If
        If SelectedHandSetFromISMList.Firmwaredate >= 1545212467 Then
            cfgstring += "#KXD;"
        End If
        ' When the ISM list gives no Firmwaredate, the EcoPlus checkbox decides instead. Ticked
        ' adds all three extra groups; unticked sends only the base list.
        If SelectedHandSetFromISMList.Firmwaredate = vbNullString Then
            If chkDeviceIsEcoPlus.Checked = True Then
                cfgstring += "#KXB;#KXC1;#KXC2;#KXT;#MK10;#MK11;#MK12;#MK13;#MK14;#MK15;"
                cfgstring += "#KXD;"
                cfgstring += "#KXA2;"
            End If
        End If

        ' A read uses the same timer and the same progress handler as a write, so success is
        ' judged the same way, by KX1 or GIT being acknowledged.
        If Configreadbacktimer.Enabled = False Then
            Configreadbacktimer.Start()
        End If

        Dim ThreadParameters As New ISMConfigParameters
        ThreadParameters.Configurl = Configurl
        ThreadParameters.SerialNumber = SerialNumber
        ThreadParameters.configSMS = cfgstring


        Dim ISMconfigReadThreadstart As Threading.ParameterizedThreadStart = New Threading.ParameterizedThreadStart(AddressOf ISMConfig.Readconfigback)

        Dim ismconfigreadthrd As Threading.Thread = New Threading.Thread(ISMconfigReadThreadstart)
        ismconfigreadthrd.Start(ThreadParameters)

    End Sub
    ''' <summary>
    ''' Clears the stored records by sending '%' plus each record name through the same
    ''' Configureviaism worker used for writing. The EcoPlus list also includes MK10 to MK15, KXT,
    ''' KXC1 and KXC2.
    ''' </summary>
    Private Sub DeleteConfigViaISM()
        Dim cfgstring As String = ""
        If chkDeviceIsEcoPlus.Checked = True Then
            cfgstring = String.Format("{0};%KX1;%KX2;%KX3;%KX4;%KX5;%KX6;%KX7;%KX8;%KX9;%MK0;%MK1;%MK2;%MK3;%MK4;%MK5;%MK6;%MK7;%MK8;%MK9;%MK10;%MK11;%MK12;%MK13;%MK14;%MK15;%KXF;%KXG;%KXS;%KXT;%KXA1;%KXVC;%KXC1;%KXC2;%KXP 1,;%KXP 7,;%KXP 13,;%GP1;", PasswordToAccessDevice)
        Else
            cfgstring = String.Format("{0};%KX1;%KX2;%KX3;%KX4;%KX5;%KX6;%KX7;%KX8;%KX9;%MK0;%MK1;%MK2;%MK3;%MK4;%MK5;%MK6;%MK7;%MK8;%MK9;%KXF;%KXG;%KXS;%KXA1;%KXVC;%KXP 1,;%KXP 7,;%KXP 13,;%GP1;", PasswordToAccessDevice)

        End If

        ' Polling runs during a delete as well, so the job's final state reaches
        ' ISMConfigProgressUpdateHandler, which stops the timer and shows the result.
        If Configreadbacktimer.Enabled = False Then
            Configreadbacktimer.Start()
        End If

        Dim ThreadParameters As New ISMConfigParameters
        ThreadParameters.Configurl = Configurl
        ThreadParameters.SerialNumber = SerialNumber
        ThreadParameters.configSMS = cfgstring

        Dim ISMconfigThreadstart As Threading.ParameterizedThreadStart = New Threading.ParameterizedThreadStart(AddressOf ISMConfig.Configureviaism)

        Dim ismconfigthrd As Threading.Thread = New Threading.Thread(ISMconfigThreadstart)
        ismconfigthrd.Start(ThreadParameters)

    End Sub
    ''' <summary>
    ''' Sends the '&amp;KXE R' command on its own. It is called from ISMConfigProgressUpdateHandler
    ''' after a successful job when ResetAfterConfigWanted is set.
    ''' </summary>
    Private Sub SendResetViaISM()

        ' No readback timer is started here. The reset is sent after the timers have already been
        ' stopped by the success branch.
        Dim cfgstring As String = String.Format("{0};&KXE R;", PasswordToAccessDevice)

        Dim ThreadParameters As New ISMConfigParameters
        ThreadParameters.Configurl = Configurl
        ThreadParameters.SerialNumber = SerialNumber
        ThreadParameters.configSMS = cfgstring


        Dim ISMconfigThreadstart As Threading.ParameterizedThreadStart = New Threading.ParameterizedThreadStart(AddressOf ISMConfig.Configureviaism)

        Dim ismconfigthrd As Threading.Thread = New Threading.Thread(ISMconfigThreadstart)
        ismconfigthrd.Start(ThreadParameters)

    End Sub

    ''' <summary>
    ''' Fires on each tick of Configreadbacktimer while a config, read or delete job is running. It
    ''' asks ISMConfig for the readback at Configreadbackurl for this SerialNumber.
    ''' </summary>
    Private Sub ConfigreadbacktimerHandler() Handles Configreadbacktimer.Elapsed

        Try
            ISMConfig.Readconfigback(Configreadbackurl, SerialNumber)

        Catch ex As Exception
            MessageBox.Show(ex.StackTrace)
        End Try

    End Sub

    ''' <summary>
    ''' Polls the GIT readback on each GITReadbackTimer tick. Any exception is discarded, so a
    ''' failed poll leaves the timer running for its next tick.
    ''' </summary>
    Private Sub GITReadbackTimerHandler() Handles GITReadbackTimer.Elapsed

        Try
            ISMConfig.ReadGITback(Configreadbackurl, SerialNumber)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Handles progress events for config jobs. Me.Invoke runs both status-strip updates on the UI
    ''' thread and waits until they finish. Only when progress is exactly the string '100' does the
    ''' state decide the outcome.
    ''' </summary>
    Private Sub ISMConfigProgressUpdateHandler(progressinfo As ISMConfigProgressInformation) Handles ISMConfig.ProgressUpdated

        Dim UpdateISMConfigDelegate As ISMProgressbarUpdateDelegate = AddressOf UpdateISMConfigProgress
        Dim UpdateISMStateDelegate As ISMStateUpdateDelegate = AddressOf UpdateISMStateLabel

        Dim state As String = progressinfo.state
        Dim ProgressToSet As String = progressinfo.progress
        Me.Invoke(UpdateISMStateDelegate, state)
        Me.Invoke(UpdateISMConfigDelegate, ProgressToSet)
        ' The comparison is on text, so progress must arrive as exactly '100'; values such as
        ' '100.0' would not end the job here.
        If ProgressToSet = "100" Then
            If state = "JOB_SUCCESS" Then


                ' Both timers are stopped in every terminal state, whichever one the job started,
                ' so no polling continues after the result is shown.
                Configreadbacktimer.Stop()
                GITReadbackTimer.Stop()

                ' JOB_SUCCESS alone does not count as success: at least one of KX1 or GIT must
                ' have been received and marked acknowledged. If neither was, the job is reported
                ' as a password failure.
                If KX1In.IsAcknowledgedFromDevice = True Or GITIn.IsAcknowledgedFromDevice = True Then
                    ' The reset is sent only after an acknowledged success, and the success
                    ' message is shown whether or not a reset was sent.
                    If ResetAfterConfigWanted Then
                        SendResetViaISM()
                    End If
                    ShowMessageBoxAndEnableButtons(True, My.Resources.strJobsuccessful)
                Else
                    ShowMessageBoxAndEnableButtons(True, My.Resources.strJobFailedPassword)

                End If

            ElseIf state = "JOB_FAIL" Then
                Configreadbacktimer.Stop()
                GITReadbackTimer.Stop()
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobNotSuccessful)
            ElseIf state = "JOB_INVALID" Then
                Configreadbacktimer.Stop()
                GITReadbackTimer.Stop()
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobAbborted)

            End If

        End If

    End Sub
    ''' <summary>
    ''' Handles progress events for the GIT-only job. It updates the same status strip and stops
    ''' both timers in every terminal state, but it never sends a reset.
    ''' </summary>
    Private Sub ISMGITProgressUpdateHandler(progressinfo As ISMConfigProgressInformation) Handles ISMConfig.ProgressGITUpdated

        Dim UpdateISMConfigDelegate As ISMProgressbarUpdateDelegate = AddressOf UpdateISMConfigProgress
        Dim UpdateISMStateDelegate As ISMStateUpdateDelegate = AddressOf UpdateISMStateLabel

        Dim state As String = progressinfo.state
        Dim ProgressToSet As String = progressinfo.progress
        Me.Invoke(UpdateISMStateDelegate, state)
        Me.Invoke(UpdateISMConfigDelegate, ProgressToSet)
        If ProgressToSet = "100" Then


            ' On JOB_SUCCESS a message appears only when GIT was not acknowledged, and that
            ' message reports a password failure.
            If state = "JOB_SUCCESS" Then
                Configreadbacktimer.Stop()
                GITReadbackTimer.Stop()
                If GITIn.IsAcknowledgedFromDevice = True Then
                Else
                    ShowMessageBoxAndEnableButtons(True, My.Resources.strJobFailedPassword)
                End If

            ElseIf state = "JOB_FAIL" Then
                Configreadbacktimer.Stop()
                GITReadbackTimer.Stop()
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobNotSuccessful)
            ElseIf state = "JOB_INVALID" Then
                Configreadbacktimer.Stop()
                GITReadbackTimer.Stop()
                ShowMessageBoxAndEnableButtons(True, My.Resources.strJobAbborted)

            End If

        End If

    End Sub
    Private Sub UpdateISMStateLabel(state As String)

        ' Shows the raw job state string from ISMConfig, for example 'ISM config job state :
        ' JOB_SUCCESS'.
        ISMToolStripStateLabel.Text = String.Format("ISM config job state : {0}", state)

    End Sub
    ''' <summary>
    ''' Shows the job progress on the progress bar and as a percentage label.
    ''' </summary>
    Private Sub UpdateISMConfigProgress(progress As String)
        Try
            ' If CInt fails or the value is outside the bar's range, the exception skips the label
            ' line too, so both keep their previous values. For example, 'abc' leaves the bar and
            ' the label unchanged.
            ISMToolStripProgressbar.Value = CInt(progress)
            ISMToolStripLabel.Text = progress + " %"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each received line is written to the ISM log with a timestamp and then sent to the first
    ''' branch whose prefix it starts with. The line is parsed into its In field, pushed to the
    ''' form, and marked acknowledged. A line that matches no prefix is only logged.
    ''' </summary>
    Private Sub ISMConfigReceived(ISMConfigDataset As String) Handles ISMConfig.ConfigReceived
        UpdateISMLog(String.Format("{0} : {1}", Date.Now, ISMConfigDataset))
        ' Prefixes are chosen so that no record name catches another. 'KXP 1,' does not match 'KXP
        ' 13,' because of the comma. 'KXA1' does not match 'KX1'. 'MK1 ' with its trailing space
        ' does not match 'MK12', so MK10 to MK15 fall through to their own branches.
        If ISMConfigDataset.StartsWith("KX1") Then
            'Inbound KX1
            KX1In = ParseIncommingKXdata.SplitKX1(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX1Invoker(KX1In)
            SetKXAckOrUnackInvoker(KXTypes.KX1, True)
            ' Only a KX1 reply triggers password syncing, which fits KX1 being one of the two
            ' records that decide whether a job counts as acknowledged.
            SyncPasswordsISM(False)
        ElseIf ISMConfigDataset.StartsWith("KX2") Then
            'Inbound KX2
            KX2In = ParseIncommingKXdata.SplitKX2(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX2Invoker(KX2In)
            SetKXAckOrUnackInvoker(KXTypes.KX2, True)
        ElseIf ISMConfigDataset.StartsWith("KX3") Then
            'Inbound KX3
            KX3In = ParseIncommingKXdata.SplitKX3(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX3Invoker(KX3In)
            SetKXAckOrUnackInvoker(KXTypes.KX3, True)
        ElseIf ISMConfigDataset.StartsWith("KX4") Then
            'Inbound KX4
            KX4In = ParseIncommingKXdata.SplitKX4(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX4Invoker(KX4In)
            SetKXAckOrUnackInvoker(KXTypes.KX4, True)
        ElseIf ISMConfigDataset.StartsWith("KX5") Then
            'Inbound KX5
            KX5In = ParseIncommingKXdata.SplitKX5(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX5Invoker(KX5In)
            SetKXAckOrUnackInvoker(KXTypes.KX5, True)
        ElseIf ISMConfigDataset.StartsWith("KX6") Then
            'Inbound KX6
            KX6In = ParseIncommingKXdata.SplitKX6(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX6Invoker(KX6In)
            SetKXAckOrUnackInvoker(KXTypes.KX6, True)
        ElseIf ISMConfigDataset.StartsWith("KX7") Then
            'Inbound KX7
            KX7In = ParseIncommingKXdata.SplitKX7(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX7Invoker(KX7In)
            SetKXAckOrUnackInvoker(KXTypes.KX7, True)
        ElseIf ISMConfigDataset.StartsWith("KX8") Then
            'Inbound KX8
            KX8In = ParseIncommingKXdata.SplitKX8(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX8Invoker(KX8In)
            SetKXAckOrUnackInvoker(KXTypes.KX8, True)
        ElseIf ISMConfigDataset.StartsWith("KX9") Then
            'Inbound KX9
            KX9In = ParseIncommingKXdata.SplitKX9(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKX9Invoker(KX9In)
            SetKXAckOrUnackInvoker(KXTypes.KX9, True)
        ElseIf ISMConfigDataset.StartsWith("KXP 1,") Then
            'Incomming
            KXP1In = ParseIncommingKXdata.SplitKXP1(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXP1Invoker(KXP1In)
            SetKXAckOrUnackInvoker(KXTypes.KXP1, True)
        ElseIf ISMConfigDataset.StartsWith("KXP 7,") Then
            'Incomming
            KXP7In = ParseIncommingKXdata.SplitKXP7(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXP7Invoker(KXP7In)
            SetKXAckOrUnackInvoker(KXTypes.KXP7, True)
        ElseIf ISMConfigDataset.StartsWith("KXP 13,") Then
            'Incomming
            KXP13In = ParseIncommingKXdata.SplitKXP13(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXP13Invoker(KXP13In)
            SetKXAckOrUnackInvoker(KXTypes.KXP13, True)
        ElseIf ISMConfigDataset.StartsWith("KXF") Then
            'Incomming
            KXFIn = ParseIncommingKXdata.SplitKXF(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXFInvoker(KXFIn)
            SetKXAckOrUnackInvoker(KXTypes.KXF, True)
        ElseIf ISMConfigDataset.StartsWith("KXG") Then
            'Incomming
            KXGIn = ParseIncommingKXdata.SplitKXG(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXGInvoker(KXGIn)
            SetKXAckOrUnackInvoker(KXTypes.KXG, True)
        ElseIf ISMConfigDataset.StartsWith("KXS") Then
            'Incomming
            KXSIn = ParseIncommingKXdata.SplitKXS(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXSInvoker(KXSIn)
            SetKXAckOrUnackInvoker(KXTypes.KXS, True)
        ElseIf ISMConfigDataset.StartsWith("KXT") Then
            'Incomming
            KXTIn = ParseIncommingKXdata.SplitKXT(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXTInvoker(KXTIn)
            SetKXAckOrUnackInvoker(KXTypes.KXT, True)
        ElseIf ISMConfigDataset.StartsWith("KXVC") Then
            'Incomming
            KXVCIn = ParseIncommingKXdata.SplitKXVC(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXVCInvoker(KXVCIn)
            SetKXAckOrUnackInvoker(KXTypes.KXVC, True)
        ElseIf ISMConfigDataset.StartsWith("GP1") Then
            'Incomming
            GP1In = ParseIncommingKXdata.SplitGP1(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingGP1Invoker(GP1In)
            SetKXAckOrUnackInvoker(KXTypes.GP1, True)
        ElseIf ISMConfigDataset.StartsWith("MK0 ") Then
            'Incomming
            MK0In = ParseIncommingKXdata.SplitMK0(ISMConfigDataset, ConfigReplyType.ISM)
            ' The trailing space after MK0 to MK9 is required: without it, 'MK1' would also match
            ' replies for MK10 to MK15 and send them to SplitMK1.
            FillFormFromIncommingMK0Invoker(MK0In)
            SetKXAckOrUnackInvoker(KXTypes.MK0, True)
        ElseIf ISMConfigDataset.StartsWith("MK1 ") Then
            'Incomming
            MK1In = ParseIncommingKXdata.SplitMK1(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK1Invoker(MK1In)
            SetKXAckOrUnackInvoker(KXTypes.MK1, True)
        ElseIf ISMConfigDataset.StartsWith("MK2 ") Then
            'Incomming
            MK2In = ParseIncommingKXdata.SplitMK2(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK2Invoker(MK2In)
            SetKXAckOrUnackInvoker(KXTypes.MK2, True)
        ElseIf ISMConfigDataset.StartsWith("MK3 ") Then
            'Incomming
            MK3In = ParseIncommingKXdata.SplitMK3(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK3Invoker(MK3In)
            SetKXAckOrUnackInvoker(KXTypes.MK3, True)
        ElseIf ISMConfigDataset.StartsWith("MK4 ") Then
            'Incomming
            MK4In = ParseIncommingKXdata.SplitMK4(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK4Invoker(MK4In)
            SetKXAckOrUnackInvoker(KXTypes.MK4, True)
        ElseIf ISMConfigDataset.StartsWith("MK5 ") Then
            'Incomming
            MK5In = ParseIncommingKXdata.SplitMK5(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK5Invoker(MK5In)
            SetKXAckOrUnackInvoker(KXTypes.MK5, True)
        ElseIf ISMConfigDataset.StartsWith("MK6 ") Then
            'Incomming
            MK6In = ParseIncommingKXdata.SplitMK6(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK6Invoker(MK6In)
            SetKXAckOrUnackInvoker(KXTypes.MK6, True)
        ElseIf ISMConfigDataset.StartsWith("MK7 ") Then
            'Incomming
            MK7In = ParseIncommingKXdata.SplitMK7(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK7Invoker(MK7In)
            SetKXAckOrUnackInvoker(KXTypes.MK7, True)
        ElseIf ISMConfigDataset.StartsWith("MK8 ") Then
            'Incomming
            MK8In = ParseIncommingKXdata.SplitMK8(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK8Invoker(MK8In)
            SetKXAckOrUnackInvoker(KXTypes.MK8, True)
        ElseIf ISMConfigDataset.StartsWith("MK9 ") Then
            'Incomming
            MK9In = ParseIncommingKXdata.SplitMK9(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK9Invoker(MK9In)
            SetKXAckOrUnackInvoker(KXTypes.MK9, True)
        ElseIf ISMConfigDataset.StartsWith("MK10") Then
            'Incomming
            MK10In = ParseIncommingKXdata.SplitMK10(ISMConfigDataset, ConfigReplyType.ISM)
            ' Reached only because the earlier 'MK1 ' test needs a space after the digit. A reply
            ' such as 'MK10 ...' fails that test and lands here.
            FillFormFromIncommingMK10Invoker(MK10In)
            SetKXAckOrUnackInvoker(KXTypes.MK10, True)
        ElseIf ISMConfigDataset.StartsWith("MK11") Then
            'Incomming
            MK11In = ParseIncommingKXdata.SplitMK11(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK11Invoker(MK11In)
            SetKXAckOrUnackInvoker(KXTypes.MK11, True)
        ElseIf ISMConfigDataset.StartsWith("MK12") Then
            'Incomming
            MK12In = ParseIncommingKXdata.SplitMK12(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK12Invoker(MK12In)
            SetKXAckOrUnackInvoker(KXTypes.MK12, True)
        ElseIf ISMConfigDataset.StartsWith("MK13") Then
            'Incomming
            MK13In = ParseIncommingKXdata.SplitMK13(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK13Invoker(MK13In)
            SetKXAckOrUnackInvoker(KXTypes.MK13, True)
        ElseIf ISMConfigDataset.StartsWith("MK14") Then
            'Incomming
            MK14In = ParseIncommingKXdata.SplitMK14(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK14Invoker(MK14In)
            SetKXAckOrUnackInvoker(KXTypes.MK14, True)
        ElseIf ISMConfigDataset.StartsWith("MK15") Then
            'Incomming
            MK15In = ParseIncommingKXdata.SplitMK15(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingMK15Invoker(MK15In)
            SetKXAckOrUnackInvoker(KXTypes.MK15, True)
        ElseIf ISMConfigDataset.StartsWith("KXA1") Then
            'Incomming
            KXA1In = ParseIncommingKXdata.SplitKXA1(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXA1Invoker(KXA1In)
            SetKXAckOrUnackInvoker(KXTypes.KXA1, True)

        ElseIf ISMConfigDataset.StartsWith("KXA2") Then
            'Incomming
            KXA2In = ParseIncommingKXdata.SplitKXA2(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXA2Invoker(KXA2In)
            SetKXAckOrUnackInvoker(KXTypes.KXA2, True)

        ElseIf ISMConfigDataset.StartsWith("KXC1") Then
            'Incomming
            KXC1In = ParseIncommingKXdata.SplitKXC1(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXC1Invoker(KXC1In)
            SetKXAckOrUnackInvoker(KXTypes.KXC1, True)

        ElseIf ISMConfigDataset.StartsWith("KXC2") Then
            'Incomming
            KXC2In = ParseIncommingKXdata.SplitKXC2(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXC2Invoker(KXC2In)
            SetKXAckOrUnackInvoker(KXTypes.KXC2, True)

        ElseIf ISMConfigDataset.StartsWith("KXD") Then
            'Incomming
            KXDIn = ParseIncommingKXdata.SplitKXD(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXDInvoker(KXDIn)
            SetKXAckOrUnackInvoker(KXTypes.KXD, True)
        ElseIf ISMConfigDataset.StartsWith("KXB") Then
            'Incomming
            KXBIn = ParseIncommingKXdata.SplitKXB(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingKXBInvoker(KXBIn)
            SetKXAckOrUnackInvoker(KXTypes.KXB, True)
        ElseIf ISMConfigDataset.StartsWith("GIT") Then
            'Incomming
            GITIn = ParseIncommingKXdata.SplitGIT(ISMConfigDataset, ConfigReplyType.ISM)
            ' Setting GITIn here lets a config job's success check pass even when KX1 was never
            ' returned.
            FillFormFromIncommingGITInvoker(GITIn)
            SetKXAckOrUnackInvoker(KXTypes.GIT, True)
        End If

    End Sub
    ''' <summary>
    ''' Used by the GIT-only read. It logs every line but parses only lines that start with GIT, so
    ''' any other record is ignored apart from the log entry.
    ''' </summary>
    Private Sub ISMGITReceived(ISMConfigDataset As String) Handles ISMConfig.GITReceived
        UpdateISMLog(String.Format("{0} : {1}", Date.Now, ISMConfigDataset))
        If ISMConfigDataset.StartsWith("GIT") Then
            'Incomming
            GITIn = ParseIncommingKXdata.SplitGIT(ISMConfigDataset, ConfigReplyType.ISM)
            FillFormFromIncommingGITInvoker(GITIn)
            SetKXAckOrUnackInvoker(KXTypes.GIT, True)
        End If

    End Sub

    ''' <summary>
    ''' Appends to the ISM log from any thread. When called off the UI thread, it calls itself again
    ''' through Me.Invoke, and that second call takes the Else branch.
    ''' </summary>
    Private Sub UpdateISMLog(text As String)
        If TxtLogISM.InvokeRequired Then
            Dim d As New UpdateTextBoxISMLogDelegate(AddressOf UpdateISMLog)
            Me.Invoke(d, New Object() {text})
        Else
            ' Each entry is followed by a line break, a dashed separator and another line break,
            ' so entries stay visually separate in TxtLogISM.
            TxtLogISM.AppendText([String].Format("{0}{1}-------------------------------------------{2}", text, vbCrLf, vbCrLf))
        End If
    End Sub

End Class
