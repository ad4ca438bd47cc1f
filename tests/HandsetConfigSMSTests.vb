Imports Handset_Config

''' <summary>
''' HandsetConfig's SMS jobs as its window runs them: the program's own MainForm (its default instance, in this
''' process, on the UI thread FormHost runs it on) with its Port on the modem stand-in's pty, the handset stand-in behind it.
''' The test host runs with stubs/ptyshim preloaded (see Tests.vbproj).
''' </summary>
Public Class HandsetConfigSMSTests

    ''' <summary>
    ''' The program name under which GetSetting reads what the program stored. FormHost gives the
    ''' test host a HOME of its own, so this registry belongs to the tests.
    ''' </summary>
    Private Const App = "IxsavelHandsetConfig"
    ''' <summary>
    ''' The same number is passed to gsm_modem.py and typed as the destination number.
    ''' </summary>
    Private Const Handset = "+491701234567"

    <Fact>
    Public Sub WritingAllStagesBySMSAndReadingThemBackFillsTheFormFromTheHandset()
        Dim root = RepoRoot()
        Dim folder = NewHome()
        Dim link = Path.Combine(folder, "modem")
        Dim info As New ProcessStartInfo("python3", String.Format("""{0}"" --link ""{1}"" --handset {2}", Path.Combine(root, "stubs", "modem", "gsm_modem.py"), link, Handset)) With {.UseShellExecute = False}
        ' The test host runs with the pty shim preloaded. Removing LD_PRELOAD keeps the Python
        ' process from inheriting it.
        info.EnvironmentVariables.Remove("LD_PRELOAD")
        Dim standIn = Process.Start(info)
        Dim form As Windows.Forms.Form = Nothing
        Try
            ' gsm_modem.py creates the pty link at this path. Opening the port before the link
            ' exists would fail.
            WaitFor(Function() File.Exists(link), "the modem stand-in's pty", 20)
            form = FormHost.MainForm()
            ' Job 1 (Modem tab): the pty path typed as COM port, no PIN, "Init modem".
            form.Invoke(Sub()
                            Member(form, "TabControl1").SelectedTab = Member(form, "TabModem")
                            Member(form, "cbxComPorts").Text = link
                            Member(form, "txtPINModem").Text = ""
                            Member(form, "BtnInitModem").PerformClick()
                        End Sub)
            ' Both the status text and the progress value are set during init, so waiting for both
            ' means init has finished.
            WaitFor(Function() form.Invoke(Function() Member(form, "stripModemBusy").Text = "Modem ready." AndAlso Member(form, "ToolStripProgressBar1").Value = 17), "Modem ready. and RSSI 17", 30)
            ' A successful init stores the typed port, here the pty path, under Settings/ComPort.
            Assert.Equal(link, GetSetting(App, "Settings", "ComPort"))

            ' Job 5 (write all) with every variant on, so that all five stages go out: one value in a block of each stage.
            Dim written = {"Erika Muster", "Kantine", "0791234567", "7", "Info"}
            ' These run parallel to written. A name starting with "Num" marks a NumericUpDown,
            ' which is read and set through Value, and through Text otherwise.
            Dim fields = {"txtDeviceName", "txtPlainTextBeacon1Plaintext", "TXTPhonebookVoiceSlot1", "NumUpDownEcoNetworkID", "TxtClassInformation"}
            ' Reads the fields on the UI thread as strings. CStr of the decimal 7 gives "7", so
            ' the result compares directly with written.
            Dim values = Function() form.Invoke(Function() fields.Select(Function(f) CStr(If(f.StartsWith("Num"), Member(form, f).Value, Member(form, f).Text))).ToArray())
            form.Invoke(Sub()
                            ' With every variant box checked, all five stages are sent, not just
                            ' the first.
                            For Each box In {"ChkDeviceIsEcoPlus", "ChkDeviceIsEco", "chkUsePlaintextBeacons", "ChkUseAdvPhonebook"}
                                Member(form, box).Checked = True
                            Next
                            Member(form, "RadBtnUseSMS").Checked = True
                            Member(form, "TxtConfigDestinationNumber").Text = Handset
                            Member(form, "TxtDeviceAccessPW").Text = "ABCDE"
                            Member(form, "txtPlainTextBeacon1ID").Text = "4711"
                            For i = 0 To fields.Length - 1
                                If fields(i).StartsWith("Num") Then Member(form, fields(i)).Value = CDec(written(i)) Else Member(form, fields(i)).Text = written(i)
                            Next
                            ' What BtnSendConfigAll does after its question.
                            Member(form, "DisableButtons")
                            Member(form, "SetAllSMSToUnAckOrUnack", False)
                            ' Only stage 1 is started here. The wait of up to 120 s below covers
                            ' the whole write.
                            Member(form, "TransmitStage1")
                        End Sub)
            Assert.Equal("The job was successful.", JobEndMessage(120))
            ' The serial number shown after the write comes from the handset's side, not from
            ' anything typed in this test.
            Assert.Equal("30010001", form.Invoke(Function() Member(form, "TxtDeviceSerialNumber").Text))

            ' Job 6 (read): values changed here only come back as the handset holds them.
            form.Invoke(Sub()
                            For Each f In fields
                                ' Every field is changed so that the read has to overwrite each
                                ' one for the final assert to pass.
                                If f.StartsWith("Num") Then Member(form, f).Value = 3D Else Member(form, f).Text = "changed"
                            Next
                            Member(form, "BtnReadConfig").PerformClick()
                        End Sub)
            Assert.Equal("The job was successful.", JobEndMessage(60))
            Assert.Equal(written, CType(values(), String()))
        Finally
            ' The form's own Port is closed on the UI thread before the Python process is killed.
            If form IsNot Nothing Then form.Invoke(Sub() Member(form, "Port").Closeport())
            standIn.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub AWrongSimPinIsReportedAsSuch()
        Dim folder = NewHome()
        Dim link = Path.Combine(folder, "modem")
        Dim root = RepoRoot()
        Dim info As New ProcessStartInfo("python3", String.Format("""{0}"" --link ""{1}"" --pin 1234", Path.Combine(root, "stubs", "modem", "gsm_modem.py"), link)) With {.UseShellExecute = False}
        info.EnvironmentVariables.Remove("LD_PRELOAD")
        Dim standIn = Process.Start(info)
        ' The port is driven directly, without the form. The PIN given here differs from the 1234
        ' that gsm_modem.py was started with.
        Dim port As New Modem.MyCserial With {.Baudrate = 115200, .PINModem = "9999", .ModemType = Modem.ModemType.ISMS100}
        Dim report = ""
        ' Received lines reach the port's CommandHandler only through this handler, tagged as
        ' Received.
        AddHandler port.Linereceived, Sub(l) port.CommandHandler(l, Modem.MessageType.Received)
        ' Keeps only the first event that arrives, so a later timeout cannot overwrite a PIN
        ' report.
        AddHandler port.PINWrong, Sub() report = If(report = "", "PINWrong", report)
        AddHandler port.TimeoutOccured, Sub() report = If(report = "", "TimeoutOccured", report)
        Try
            WaitFor(Function() File.Exists(link), "the modem stand-in's pty", 20)
            port.Comport = link
            Assert.True(port.Openport())
            port.RevokeModem("", True)
            WaitFor(Function() report <> "", "a report", 30)
            Assert.Equal("PINWrong", report)
        Finally
            port.Closeport()
            standIn.Kill()
            Directory.Delete(folder, True)
        End Try
    End Sub

End Class
