Imports Handset_Config

''' <summary>
''' HandsetConfig's ISM jobs as its window runs them: the program's own MainForm (its default instance, in this
''' process, on a UI thread of its own) against the Service Stick driver stand-in.
''' </summary>
Public Class HandsetConfigISMTests

    <Fact>
    Public Sub WritingAConfigurationOverISMAndReadingItBackFillsTheFormFromTheHandset()
        Dim port = FreePort()
        Dim script = Path.Combine(RepoRoot(), "stubs", "servicestick", "ServiceStick.py")
        Dim stick = Process.Start(New ProcessStartInfo("python3", String.Format("""{0}"" --port {1} --handset 30010001:1556193397:-61:3 --step 0.01", script, port)) With {.UseShellExecute = False})
        Dim listening = Date.Now.AddSeconds(20)
        Do
            Try
                Using client As New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException When Date.Now < listening
                Threading.Thread.Sleep(200)
            End Try
        Loop
        Dim form As MainForm = Nothing
        Try
            form = FormHost.MainForm()
            ' Job 1: ISM mode, the stick's address, the General tab's list of handsets in range (what its DropDown does), pick one.
            form.Invoke(Sub()
                            Member(form, "RadBtnUseISM").Checked = True
                            Member(form, "TxtISMStickIP").Text = "127.0.0.1:" & port
                            Member(form, "ISMConfig").ReadHandsetList(Member(form, "Handsetupdateurl"))
                        End Sub)
            Dim until = Date.Now.AddSeconds(20)
            Do While form.Invoke(Function() Member(form, "CbxSearchForHandsetViaISM").Items.Count) = 0 AndAlso Date.Now < until
                Threading.Thread.Sleep(200)
            Loop
            form.Invoke(Sub() Member(form, "CbxSearchForHandsetViaISM").SelectedIndex = 0)
            Assert.Equal({"30010001", "-61", "3"}, form.Invoke(Function() {Member(form, "TxtDeviceSerialNumber").Text, Member(form, "LblSelectedDeviceRSSI").Text, Member(form, "LblSelectedDeviceHWRev").Text}))

            ' Job 2: write (what the Send button does in ISM mode after its question), then read back into the form.
            form.Invoke(Sub()
                            Member(form, "TxtDeviceAccessPW").Text = "ABCDE"
                            Member(form, "txtDeviceName").Text = "Erika Muster"
                            Member(form, "KX7Out").PosixTimeZone = "NDEF-02"
                            Member(form, "DisableButtons")
                            Member(form, "SetAllSMSToUnAckOrUnack", False)
                            Member(form, "SendConfigViaISM")
                        End Sub)
            Assert.Equal("The job was successful.", JobEndMessage(60))
            form.Invoke(Sub()
                            Member(form, "txtDeviceName").Text = "changed here"
                            Member(form, "SetAllSMSToUnAckOrUnack", False)
                            Member(form, "DisableButtons")
                            Member(form, "ReadConfigViaISM")
                        End Sub)
            Assert.Equal("The job was successful.", JobEndMessage(60))
            Assert.Equal({"Erika Muster", "ISM config job state : JOB_SUCCESS", "100 %", "6"},
                         form.Invoke(Function() {Member(form, "txtDeviceName").Text, Member(form, "ISMToolStripStateLabel").Text, Member(form, "ISMToolStripLabel").Text,
                                                 Member(form, "CbxTimeZone").SelectedIndex.ToString()}))
            ' A setting changed after the read is marked for sending again.
            Assert.False(form.Invoke(Function()
                                         Member(form, "ChkAllwaysHandsFree").Checked = Not Member(form, "ChkAllwaysHandsFree").Checked
                                         Return Member(form, "ChkProgressKX7").Checked
                                     End Function))

            ' Job 3: Service Stick > Delete config, OK: the handset ignores a wrong password, then deletes with the right one.
            For Each pair In {({"WRONG2", "The job failed. Is the password right?"}), ({"ABCDE", "The job was successful."})}
                form.Invoke(Sub() Member(form, "TxtDeviceAccessPW").Text = pair(0))
                form.BeginInvoke(Sub() Member(form, "DeleteConfigToolStripMenuItem").PerformClick())
                Assert.Equal("Are you sure ?", JobEndMessage(20))
                Assert.Equal(pair(1), JobEndMessage(60))
            Next
        Finally
            stick.Kill()
        End Try
    End Sub

End Class
