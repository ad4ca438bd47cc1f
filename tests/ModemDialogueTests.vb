Imports Modem

''' <summary>
''' MyCserial against the modem stand-in (stubs/modem/gsm_modem.py on a pty), wired the way
''' HandsetConfig wires it: every line goes back into CommandHandler, and each idle tick either
''' sends the next queued SMS (EncodePDUSMS + SendSMS) or polls (ModemIdle).
''' The test host runs with stubs/ptyshim preloaded (see Tests.vbproj), or Mono cannot open the pty.
''' </summary>
Public Class ModemDialogueTests

    ''' <summary>
    ''' Destination of every queued SMS, checked again in the stub's sent file.
    ''' </summary>
    Private Const Number As String = "+491701234567"

    ''' <summary>
    ''' Owns one gsm_modem.py process and its temporary folder: the pty link the port opens, the
    ''' sent.jsonl log and the inbox that Drop writes to.
    ''' </summary>
    Private Class StandIn
        Implements IDisposable
        Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "modem-" & Path.GetRandomFileName())
        Public ReadOnly Link As String = Path.Combine(Folder, "modem")
        Private ReadOnly Proc As Process

        Public Sub New(pin As String)
            Directory.CreateDirectory(Path.Combine(Folder, "inbox"))
            Dim script = Path.Combine(RepoRoot(), "stubs", "modem", "gsm_modem.py")
            Dim args = String.Format("""{0}"" --link ""{1}"" --sent ""{2}"" --inbox ""{3}""", script, Link, SentFile, Path.Combine(Folder, "inbox"))
            ' When pin is Nothing the stub is started without a PIN, as in the first half of the
            ' test.
            If pin IsNot Nothing Then args &= " --pin " & pin
            Dim info As New ProcessStartInfo("python3", args) With {.UseShellExecute = False}
            ' The shim preloaded into the test host is taken out of python3's environment; only
            ' the Mono host needs it to open the pty.
            info.EnvironmentVariables.Remove("LD_PRELOAD")
            Proc = Process.Start(info)
            ' The link appears once the stub has its pty, so the port is never opened before then.
            WaitFor(Function() File.Exists(Link), "the stand-in's pty link")
        End Sub

        Public ReadOnly Property SentFile As String
            Get
                Return Path.Combine(Folder, "sent.jsonl")
            End Get
        End Property

        Public Sub Drop(json As String)
            Dim tmp = Path.Combine(Folder, "inbox", "sms.tmp")
            File.WriteAllText(tmp, json)
            ' The file is written under another name and then renamed, so the stub never finds a
            ' half-written sms.json. Move throws if an earlier sms.json is still there.
            File.Move(tmp, Path.Combine(Folder, "inbox", "sms.json"))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Not Proc.HasExited Then Proc.Kill()
            Proc.WaitForExit()
            ' Deletes the log and the inbox together with the folder once the process is gone.
            Directory.Delete(Folder, True)
        End Sub
    End Class

    <Fact>
    Public Sub InitWithAndWithoutPin_SendAndReceive()
        Using modem As New StandIn(Nothing)
            Dim port As New MyCserial With {.Comport = modem.Link, .Baudrate = 115200, .ModemType = ModemType.ISMS100}
            Dim ready As Boolean
            AddHandler port.Linereceived, Sub(l) port.CommandHandler(l, MessageType.Received)
            AddHandler port.ModemInitialized, Sub() ready = True
            Assert.True(port.Openport())
            ' Starts the init; ModemInitialized sets ready when it finishes.
            port.RevokeModem("", True)
            WaitFor(Function() ready, "init without PIN")
            ' An init command after a finished init runs the whole init again.
            ready = False
            port.CommandHandler("", MessageType.InitCommand)
            WaitFor(Function() ready, "a second init")
            port.Closeport()
        End Using

        Using modem As New StandIn("1234")
            Dim port As New MyCserial With {.Comport = modem.Link, .Baudrate = 115200, .PINModem = "1234", .ModemType = ModemType.TELIT}
            Dim ready, busy As Boolean
            Dim sentOK, sentNotOK As Integer
            Dim received As SMSStructure = Nothing
            ' A concurrent queue, because the port's event handler takes items from it while the
            ' test thread filled it.
            Dim outbox As New Concurrent.ConcurrentQueue(Of String)
            ' 200 characters cycling through the 27-character pattern: seven full rounds and 11
            ' more. Each full round holds "{" and "}", which the GSM default alphabet sends as
            ' escape pairs, so the text needs 214 septets and cannot fit in one part.
            Dim text200 = String.Concat(Enumerable.Range(0, 200).Select(Function(i) "KXS;field=1234567890 abc{x}"(i Mod 27)))
            outbox.Enqueue("hello")
            outbox.Enqueue(text200)
            AddHandler port.Linereceived, Sub(l) port.CommandHandler(l, MessageType.Received)
            AddHandler port.ModemInitialized, Sub() ready = True
            AddHandler port.SMSSendBusy, Sub() busy = True
            AddHandler port.SMSSendFree, Sub() busy = False
            AddHandler port.SMSSentOK, Sub() sentOK += 1
            AddHandler port.SMSSentNotOK, Sub() sentNotOK += 1
            AddHandler port.SMSReceived, Sub(s) received = s
            AddHandler port.IdleTimer10sElapsed,
                Sub()
                    Dim text As String = Nothing
                    ' Neither a new SMS nor a poll is started while a send is under way;
                    ' SMSSendFree clears busy again.
                    If busy Then Return
                    If outbox.TryDequeue(text) Then
                        port.SendSMS("", True, True, port.EncodePDUSMS("+491710760000", Number, text))
                    Else
                        port.ModemIdle("", True)
                    End If
                End Sub
            Assert.True(port.Openport())
            port.RevokeModem("", True)
            WaitFor(Function() ready, "init with SIM PIN")

            ' Waits until two results have arrived, then requires that none of them failed.
            WaitFor(Function() sentOK + sentNotOK = 2, "two sends")
            Assert.Equal(0, sentNotOK)
            Dim sent = File.ReadAllText(modem.SentFile)
            Assert.Contains("""destination"": """ & Number & """", sent)
            Assert.Contains("""message"": ""hello""", sent)
            ' The whole 200-character text must appear as one message in the sent log, so the
            ' parts that were sent must join up to it.
            Assert.Contains("""message"": """ & text200 & """", sent)

            ' A message the stub delivers. Its sender, its time and its umlauts must come back
            ' unchanged through SMSReceived.
            modem.Drop("{""sender"": ""+4915112345678"", ""time"": ""2024-03-15 14:30:45"", ""text"": ""Äpfel, Öl und Übermut: schön grün""}")
            WaitFor(Function() received IsNot Nothing, "the SMS from the stand-in")
            Assert.Equal("+4915112345678", received.sender)
            Assert.Equal(New Date(2024, 3, 15, 14, 30, 45), received.xdate)
            Assert.Equal("Äpfel, Öl und Übermut: schön grün", received.Text)
            port.Closeport()
        End Using
    End Sub

End Class
