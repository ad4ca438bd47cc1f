' Drives a GSM modem over a serial port with AT commands. Bytes read from the port are cut into
' lines, and each line handed back through CommandHandler as an answer advances one state machine,
' chosen by MyStatus: initialisation, idle polling, SMS sending or the revoke loop. Each machine
' keeps its current step in Static locals, sends its next command through CommandHandler and
' reports progress through public events. Idle polling is entered automatically only at the end of
' initialisation. A timer started at each step raises TimeoutOccured if no sequence completes in
' time. Outgoing texts become linked PDU parts in EncodePDUSMS for SendSMS, and listed PDUs are
' decoded into SMSReceived events.
Imports System.IO.Ports
Imports System.Text
Imports System.Timers
Imports Modem.SMS.Encoder
Imports Modem.SMS.Decoder
Public Class MyCserial

#Region "Events"
    ''' <summary>
    ''' WithEvents lets DatareceivedFromSerialPortHandler attach through Handles; under Mono the
    ''' same handler is driven by PollPort instead.
    ''' </summary>
    Private WithEvents Port As New SerialPort               'The serial port object for communication with the modem
    ''' <summary>
    ''' Private: raised with each raw chunk read from the port and consumed only by
    ''' Bufferreceivedhandler, which turns the chunks into Linereceived lines.
    ''' </summary>
    Private Event Bufferreceived(ByVal buffer As String)    'Event to occure if the Port is reporting data
    ''' <summary>
    ''' Also raised for the bare "&gt;" send prompt, not only for CRLF-terminated lines; the raised
    ''' text keeps its CRLF.
    ''' </summary>
    Public Event Linereceived(ByVal buffer As String)       'Event to occure if a greeting line was detected
    Public Event ErrorOccured(ByVal buffer As String)       'Event to occure if the serial port was complaining
    Public Event SMSSendBusy()                              'Event to occure if the modem is busy with send process
    Public Event SMSSendFree()                              'Event to occure if the SMS send process is complete
    Public Event ModemNotInitialized()                      'Event to occure at init if the modem isn't known
    Public Event ModemInitialized()                         'Event to occure if the modem were initialized
    Public Event PINWrong()                                 'Event to occure if the PIN seems to be wrong
    Public Event RSSIReceived(ByVal RSSI As String)         'Event to occure if the RSSI-Value is known
    Public Event SMSCNumberRead(ByVal SMSC As String)       'Event to occure if the SMS-Center is known
    Public Event TimeoutOccured()                           'Event to occure if any waiting process is running longer than 10 sec
    Public Event SMSReceived(ByVal SMS As SMSStructure)     'Event to occure if a new SMS is received
    Public Event SMSSentOK()                                'Event to occure if a SMS was sent successfully
    Public Event SMSSentNotOK()                             'Event to occure if a SMS wasn't be sent properly
    ''' <summary>
    ''' Raised by IdleTimer10sHandler each time the idle timer fires while MyStatus is IDLE.
    ''' </summary>
    Public Event IdleTimer10sElapsed()
#End Region

#Region "Properties"
    'Port-properties
    Public Property Comport
        Get
            Return _Comport
        End Get
        Set(value)
            _Comport = value
        End Set
    End Property
    ''' <summary>
    ''' Like Comport, declared without a type, so it is Object and converts on assignment into the
    ''' typed backing field; the value takes effect only at the next Openport.
    ''' </summary>
    Public Property Baudrate
        Get
            Return _Baudrate
        End Get
        Set(value)
            _Baudrate = value
        End Set
    End Property
    ''' <summary>
    ''' Sent in AT+CPIN only when the modem reports that a SIM PIN is needed.
    ''' </summary>
    Public Property PINModem
        Get
            Return _PINModem
        End Get
        Set(value)
            _PINModem = value
        End Set
    End Property
    ''' <summary>
    ''' Selects which idle and send state machines run; ModemIdle and SendSMS act only for the two
    ''' types they list, and the PIN format also depends on it.
    ''' </summary>
    Public Property ModemType
        Get
            Return _Modemtype
        End Get
        Set(value)
            _Modemtype = value
        End Set
    End Property

    Public Function GetPortNames() As String()
        Return SerialPort.GetPortNames
    End Function
#End Region

#Region "Serial communication"
    ''' <summary>
    ''' Applies the settings from the backing fields at call time, then opens; any failure raises
    ''' ErrorOccured with the exception text and returns False, so True means the port is open.
    ''' </summary>
    Public Function Openport() As Boolean
        'In this procedure the serial port will be opened with the properties given via the properties
        Try
            Me.Port.PortName = _Comport
            Me.Port.BaudRate = _Baudrate
            Me.Port.DtrEnable = True
            Me.Port.RtsEnable = True
            Me.Port.DataBits = 8
            Me.Port.StopBits = StopBits.One
            Me.Port.Parity = Parity.None
        Catch ex As Exception
            RaiseEvent ErrorOccured(ex.Message)
            Return False
        End Try
        Try
            Me.Port.Open()
        Catch ex As Exception
            RaiseEvent ErrorOccured(ex.Message)
            Return False
        End Try
        ' Each successful open takes a new generation number; a poll thread from an earlier open
        ' sees the change and leaves its loop, so a re-open does not leave two pollers feeding the
        ' handler.
        Dim generation As Integer = Threading.Interlocked.Increment(PollGeneration)
        ' Mono.Runtime exists only under Mono, where polling replaces DataReceived; the thread is
        ' a background thread, so it does not keep the process alive.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Call New Threading.Thread(Sub() PollPort(generation)) With {.IsBackground = True}.Start()
        Return True
    End Function

    ''' <summary>
    ''' Mono never raises DataReceived: while this port stays open (and not re-opened), whatever
    ''' it holds is fed to the same handler.
    ''' </summary>
    Private PollGeneration As Integer
    ''' <summary>
    ''' Loops until the port closes or a later Openport changes PollGeneration; with bytes waiting
    ''' it calls the handler at once, otherwise it sleeps 20 ms. An exception ends the loop without
    ''' raising any event.
    ''' </summary>
    Private Sub PollPort(ByVal generation As Integer)
        Try
            While generation = PollGeneration AndAlso Port.IsOpen
                If Port.BytesToRead > 0 Then DatareceivedFromSerialPortHandler(Port, Nothing) Else Threading.Thread.Sleep(20)
            End While
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closing also ends a Mono poll thread, because its loop checks IsOpen.
    ''' </summary>
    Public Function Closeport() As Boolean
        'In this procedure the serial port will be closed
        Try
            Me.Port.Close()
        Catch ex As Exception
            RaiseEvent ErrorOccured(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Used for every AT command; the CRLF ends the command line.
    ''' </summary>
    Public Function SenddataWithCrLf(ByVal data As String) As Boolean
        'Adds the crlf to the string and sends it
        Try
            Port.Write(data & vbCrLf)
        Catch ex As Exception
            RaiseEvent ErrorOccured(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Used for the PDU body that ends in Ctrl-Z, which must go out without a CRLF.
    ''' </summary>
    Public Function Senddata(ByVal data As String) As Boolean
        'Sends the given string without adding anything
        Try
            Port.Write(data)
        Catch ex As Exception
            RaiseEvent ErrorOccured(ex.Message)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Reads everything buffered as one string. On a read failure it still raises Bufferreceived,
    ''' with an empty string that adds nothing to the line buffer. Under Mono it is called from the
    ''' poll thread with e as Nothing.
    ''' </summary>
    Private Sub DatareceivedFromSerialPortHandler(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles Port.DataReceived
        Dim inbuffer As String = ""
        Try
            inbuffer = Port.ReadExisting
        Catch ex As Exception
            RaiseEvent ErrorOccured(ex.Message)
        End Try
        RaiseEvent Bufferreceived(inbuffer)
    End Sub
#End Region

#Region "Buffer handling"
    ''' <summary>
    ''' Collects characters across chunks in the Static ReceivedLine and emits a line once it
    ''' contains CRLF or starts with the '&gt;' prompt. Example: chunks "OK" and CRLF &amp; "&gt; "
    ''' give "OK"+CRLF, then "&gt;" alone, and the space waits for the next line. A bare CRLF
    ''' becomes a line of just CRLF.
    ''' </summary>
    Private Sub Bufferreceivedhandler(ByVal inbuffer As String) Handles MyClass.Bufferreceived
        Static ReceivedLine As String
        For i = 0 To inbuffer.Length - 1
            ReceivedLine &= inbuffer(i)
            ' Testing after every character lets one chunk yield several lines and joins a line
            ' split over chunks; the prompt has no CRLF, so without the '>' test SendSMS would
            ' never see it.
            If ReceivedLine.Contains(vbCrLf) Or ReceivedLine.StartsWith(">") Then
                RaiseEvent Linereceived(ReceivedLine)
                ReceivedLine = ""
            End If
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Started at each state-machine step and stopped when a sequence completes; its handler stops
    ''' it, so a timeout is reported once per start.
    ''' </summary>
    Private WithEvents TimeOutTimer10s As New System.Timers.Timer(10000)
    ''' <summary>
    ''' Interval is 2000 ms and it repeats until stopped; its handler reports only while MyStatus is
    ''' IDLE.
    ''' </summary>
    Private WithEvents IdleTimer10s As New System.Timers.Timer(2000)
    ''' <summary>
    ''' While revoking, resends "AT" every 2 s until an OK arrives.
    ''' </summary>
    Private WithEvents RevokeTimer2s As New System.Timers.Timer(2000)
    ''' <summary>
    ''' After the revoke OK, waits 2 s and then restarts initialisation from its first step.
    ''' </summary>
    Private WithEvents DoNothingTimer2s As New System.Timers.Timer(2000)

    ''' <summary>
    ''' Untyped, so calls on it are late-bound; GetPDU replaces it for each message with either a
    ''' plain or a concatenating encoder.
    ''' </summary>
    Private SMSObject

    ''' <summary>
    ''' Chooses which state machine receives each answer in CommandHandler; every machine sets it on
    ''' entry, before sending its first command.
    ''' </summary>
    Dim MyStatus As Status = Status.INIT
    Private _Comport As String
    Private _Baudrate As Integer
    Private _PINModem As String
    Private _Modemtype As Modem.ModemType

#Region "Init Modem"

    Dim _StopScrolling As Boolean


    ''' <summary>
    ''' Single entry point for outgoing commands and incoming answers. Command only sends;
    ''' RevokeModem and InitCommand also switch MyStatus; Answer hands the received line to the
    ''' machine selected by MyStatus.
    ''' </summary>
    Public Sub CommandHandler(ByVal line As String, ByVal CommandType As MessageType)
        Select Case CommandType
            Case MessageType.RevokeModem
                MyStatus = Status.REVOKE
                SenddataWithCrLf(line)
            Case MessageType.InitCommand
                MyStatus = Status.INIT
                InitModem("", True)
            Case MessageType.Command
                SenddataWithCrLf(line)
            Case MessageType.Answer
                Select Case MyStatus
                    Case Status.REVOKE
                        RevokeModem(line, False)
                        ' The first OK while revoking ends the AT retries and schedules a fresh
                        ' initialisation 2 s later through DoNothingTimer2s.
                        If line = "OK" & vbCrLf Then
                            RevokeTimer2s.Stop()
                            DoNothingTimer2s.Start()
                        End If
                    Case Status.INIT
                        InitModem(line, False)
                    Case Status.IDLE
                        ModemIdle(line, False)
                    Case Status.SMSSEND
                        SendSMS(line, False, False, Nothing)
                End Select
        End Select
    End Sub

    Public Sub InitModem(ByVal line As String, ByVal StartFromBegining As Boolean)
        InitModem_Start(line, StartFromBegining)
    End Sub

    Public Sub RevokeModem(ByVal line As String, ByVal StartFromBegining As Boolean)
        RevokeModem_Start(line, StartFromBegining)
    End Sub

    ''' <summary>
    ''' Only starts the retry timer; the AT commands themselves come from RevokeTimerHandler.
    ''' </summary>
    Private Sub RevokeModem_Start(line As String, StartFromBegining As Boolean)
        If StartFromBegining Then
            RevokeTimer2s.Start()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a timer thread every 2 s, setting REVOKE and sending AT until CommandHandler sees
    ''' OK.
    ''' </summary>
    Private Sub RevokeTimerHandler() Handles RevokeTimer2s.Elapsed
        CommandHandler("AT", MessageType.RevokeModem)
    End Sub

    Private Sub DoNothingTimerHandler() Handles DoNothingTimer2s.Elapsed
        DoNothingTimer2s.Stop()
        InitModem("", True)
    End Sub

    ''' <summary>
    ''' Advances initialisation by one received line: AT, ATE1, PIN check and entry if asked, ATI3,
    ''' AT+CSCA?, then the settings commands up to AT+CPMS, each waiting for OK before the next goes
    ''' out. Lines that match no test of the current step are ignored, so echoes and unsolicited
    ''' lines pass through.
    ''' </summary>
    Private Sub InitModem_Start(ByVal line As String, ByVal StartFromBegining As Boolean)
        TimeOutTimer10s.Start()
        IdleTimer10s.Stop()
        MyStatus = Status.INIT
        ' Static locals keep their values between calls, for each instance, which is how the step
        ' survives from one answer line to the next.
        Static Telitmodem As Boolean = False
        Static Try_NoAnswer As Integer = 0
        Static MyInitState As InitState
        If StartFromBegining Then
            MyInitState = InitState.SEND_AT
        End If
        Select Case MyInitState
            Case InitState.SEND_AT
                ' Only the start call, with an empty line, sends AT; a non-empty line in this step
                ' is ignored.
                If line = "" Then
                    RaiseEvent ModemNotInitialized()
                    MyInitState = InitState.WAIT_FOR_OK
                    CommandHandler("AT", MessageType.Command)
                End If
            Case InitState.WAIT_FOR_OK
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.SENT_ATE1
                    ' ATE1 turns command echo on; later steps rely on the echoed AT+CPIN= and ATI3
                    ' lines to know that the replies to their own commands have begun.
                    CommandHandler("ATE1", MessageType.Command)
                End If

                ' A +CME ERROR in answer to AT also moves on, after AT+WAC; the OK to that is then
                ' taken as the step's OK, so ATE1 is not sent on this path.
                If line.StartsWith("+CME ERROR:") Then
                    MyInitState = InitState.SENT_ATE1
                    CommandHandler("AT+WAC", MessageType.Command)
                End If

            Case InitState.SENT_ATE1
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CPIN_RESULT
                    CommandHandler("AT+CPIN?", MessageType.Command)
                End If

            Case InitState.WAIT_FOR_CPIN_RESULT
                ' Exact comparisons include the CRLF kept by the line splitter, so a reply with
                ' extra spaces does not match.
                If line = "+CPIN: READY" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_ATI3_ECHO
                    CommandHandler("ATI3", MessageType.Command)

                ElseIf line = "+CPIN: SIM PIN" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CPIN_ECHO
                    ' The PIN is quoted for one modem type and bare for the rest; e.g. PIN 1234
                    ' gives AT+CPIN="1234" or AT+CPIN=1234.
                    If _Modemtype = Modem.ModemType.GL8200 Then
                        CommandHandler(String.Format("AT+CPIN=""{0}""", _PINModem), MessageType.Command)
                    Else
                        CommandHandler(String.Format("AT+CPIN={0}", _PINModem), MessageType.Command)
                    End If
                ElseIf line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_ATI3_ECHO
                    CommandHandler("ATI3", MessageType.Command)
                ElseIf line.Contains("ERROR") Then
                    RaiseEvent PINWrong()
                End If

            Case InitState.WAIT_FOR_CPIN_ECHO
                ' The echo of the PIN command marks that the next OK or ERROR is the PIN reply;
                ' after PIN entry the sequence goes straight to the service-centre query, skipping
                ' ATI3.
                If line.Contains("AT+CPIN=") Then
                    MyInitState = InitState.CPIN_ECHO_RECEIVED
                End If
            Case InitState.CPIN_ECHO_RECEIVED
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CSCA_REPLY
                    CommandHandler("AT+CSCA?", MessageType.Command)
                ElseIf line.Contains("ERROR") Then
                    RaiseEvent PINWrong()
                End If


            Case InitState.WAIT_FOR_ATI3_ECHO
                If line.Contains("ATI3") Then
                    MyInitState = InitState.ATI3_ECHO_RECEIVED
                End If

            Case InitState.ATI3_ECHO_RECEIVED
                If line.Contains("GL6110") Or line.Contains("FSU004") Or line.Contains("FXT009") Or line.Contains("Telit") Then
                    Telitmodem = True
                End If
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CSCA_REPLY
                    CommandHandler("AT+CSCA?", MessageType.Command)
                End If

            Case InitState.WAIT_FOR_CSCA_REPLY
                ' An ERROR repeats the query with no retry limit; only the timeout ends a run of
                ' errors.
                If line.Contains("ERROR") Then
                    CommandHandler("AT+CSCA?", MessageType.Command)

                ElseIf line.StartsWith("+CSCA: ") Then
                    ' Example: +CSCA: "+12345",145 plus CRLF is cut at the comma, and the prefix
                    ' and quotes are removed, leaving +12345.
                    Dim SMSC As String = line.Split(",")(0)
                    SMSC = SMSC.Replace("+CSCA: ", "")
                    SMSC = SMSC.Replace("""", "")
                    RaiseEvent SMSCNumberRead(SMSC)

                ElseIf line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CMGF_REPLY
                    ' The following steps select PDU mode, registration reports, numeric error
                    ' codes, the new-message indication setting and message storage; any reply
                    ' other than OK leaves the step waiting.
                    CommandHandler("AT+CMGF=0", MessageType.Command)
                End If
            Case InitState.WAIT_FOR_CMGF_REPLY
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CREG_REPLY
                    CommandHandler("AT+CREG=1", MessageType.Command)
                End If
            Case InitState.WAIT_FOR_CREG_REPLY
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CMEE_REPLY
                    CommandHandler("AT+CMEE=1", MessageType.Command)
                End If
            Case InitState.WAIT_FOR_CMEE_REPLY
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CNMI_REPLY
                    CommandHandler("AT+CNMI=0,0,0,0,0", MessageType.Command)
                End If
            Case InitState.WAIT_FOR_CNMI_REPLY
                If line = "OK" & vbCrLf Then
                    MyInitState = InitState.WAIT_FOR_CPMS_REPLY
                    CommandHandler("AT+CPMS=""ME"",""ME"",""ME""", MessageType.Command)
                End If
            Case InitState.WAIT_FOR_CPMS_REPLY
                If line = "OK" & vbCrLf Then
                    ' Only this step hands over to idle work: the timeout stops, ModemInitialized
                    ' fires, and the idle cycle starts with a signal query.
                    MyInitState = InitState.INIT_READY
                    TimeOutTimer10s.Stop()
                    RaiseEvent ModemInitialized()
                    IdleTimer10s.Start()
                    ModemIdle("", True)
                ElseIf line.Contains("+CMS ERROR:") Then
                    ' A storage error starts the revoke loop, which after an OK re-runs
                    ' initialisation from the start.
                    RevokeModem("", True)
                End If
            Case InitState.WAIT_FOR_ATE1_RESULT
            Case InitState.SIM_PIN_REQUIRED
            Case InitState.SEND_AT_AGAIN
        End Select
    End Sub

#End Region

#Region "Idle Modem"

    ''' <summary>
    ''' Runs the idle cycle only for the two listed modem types; for any other type the line is
    ''' dropped.
    ''' </summary>
    Public Sub ModemIdle(ByVal line As String, ByVal StartFromCSQ As Boolean)
        Select Case _Modemtype
            Case Modem.ModemType.GL6110, Modem.ModemType.GL8200
                ModemIdle_GL6110(line, StartFromCSQ)
        End Select
    End Sub

    ''' <summary>
    ''' One idle cycle: AT+CSQ for signal strength, AT+CMGL=4 to list every stored message, decoding
    ''' of each PDU, and AT+CMGD=1,2 to delete read and sent messages. Each call sets MyStatus to
    ''' IDLE, so CommandHandler keeps routing answers here. The cycle ends in IdleState.IDLE, and a
    ''' new one starts only when ModemIdle is called with StartFromCSQ True.
    ''' </summary>
    Private Sub ModemIdle_GL6110(ByVal line As String, ByVal StartFromCSQ As Boolean)
        Static MyIdleState As IdleState
        TimeOutTimer10s.Start()
        MyStatus = Status.IDLE
        If StartFromCSQ Then
            MyIdleState = IdleState.SEND_CSQ
        End If
        Select Case MyIdleState
            Case IdleState.IDLE
                ' In IDLE, an unsolicited +CMTI new-message notice triggers a listing without
                ' waiting for the next cycle.
                If line.Contains("+CMTI: ") Then
                    MyIdleState = IdleState.WAIT_FOR_CMGL_REPLY
                    CommandHandler("AT+CMGL=4", MessageType.Command)
                End If

            Case IdleState.SEND_CSQ
                If line = "" Then
                    MyIdleState = IdleState.WAIT_FOR_CSQ_REPLY
                    CommandHandler("AT+CSQ", MessageType.Command)
                End If

            Case IdleState.WAIT_FOR_CSQ_REPLY
                If line.StartsWith("+CSQ: ") Then
                    ' The raised value keeps the rest of the line, including its CRLF; e.g. +CSQ:
                    ' 20,99 gives "20,99" followed by CRLF.
                    RaiseEvent RSSIReceived(line.Replace("+CSQ: ", ""))
                End If
                If line = "OK" & vbCrLf Then
                    MyIdleState = IdleState.WAIT_FOR_CMGL_REPLY
                    CommandHandler("AT+CMGL=4", MessageType.Command)
                End If

            Case IdleState.WAIT_FOR_CMGL_REPLY
                ' An OK with no +CMGL before it means no messages are stored: the cycle ends here,
                ' SMSSendFree is raised and no delete is sent.
                If line = "OK" & vbCrLf Then
                    TimeOutTimer10s.Stop()
                    MyIdleState = IdleState.IDLE
                    RaiseEvent SMSSendFree()
                End If

                If line.Contains("+CMGL: ") Then
                    MyIdleState = IdleState.CMGL_RECEIVED
                End If

            ' The line after each +CMGL header is taken as the message PDU and decoded whatever
            ' its content, so header and PDU must arrive as separate lines.
            Case IdleState.CMGL_RECEIVED
                DecodeReceivedPDUString(line)
                MyIdleState = IdleState.PDU_LINE_DECODED

            Case IdleState.PDU_LINE_DECODED
                If line.Contains("+CMGL: ") Then
                    MyIdleState = IdleState.CMGL_RECEIVED
                End If

                ' The delete goes out only after at least one message was listed.
                If line = "OK" & vbCrLf Then
                    MyIdleState = IdleState.WAIT_FOR_CMGD_REPLY
                    CommandHandler("AT+CMGD=1,2", MessageType.Command)
                End If

            Case IdleState.WAIT_FOR_CMGD_REPLY
                ' After the delete the idle timer restarts; SMSSendFree is not raised on this
                ' path.
                If line = "OK" & vbCrLf Then
                    TimeOutTimer10s.Stop()
                    IdleTimer10s.Start()
                    MyIdleState = IdleState.IDLE
                End If

        End Select
    End Sub


#End Region

#Region "Send SMS"

    ''' <summary>
    ''' Start a send with an empty line, StartFromBegining and isSMS True, and the structure from
    ''' EncodePDUSMS; later answer lines arrive through CommandHandler with isSMS False, which keeps
    ''' the stored message.
    ''' </summary>
    Public Sub SendSMS(ByVal line As String, ByVal StartFromBegining As Boolean, ByVal isSMS As Boolean, ByVal SMSToSend As SMSStructure)
        Select Case _Modemtype
            Case Modem.ModemType.GL6110, Modem.ModemType.GL8200
                SendSMS_GL6110(line, StartFromBegining, isSMS, SMSToSend)
        End Select
    End Sub

    Private Sub SendSMS_GL6110(ByVal line As String, ByVal StartFromBegining As Boolean, ByVal isSMS As Boolean, ByVal SMSToSend As SMSStructure)
        ' Both are Static: the step and the current part survive between answer lines, and
        ' MySMSToSend moves along NextPart as parts go out.
        Static MySendSMSState As SendSMSState
        Static MySMSToSend As SMSStructure
        TimeOutTimer10s.Start()
        MyStatus = Status.SMSSEND
        If isSMS Then
            MySMSToSend = SMSToSend
        End If
        If StartFromBegining Then
            MySendSMSState = SendSMSState.SEND_AT
        End If

        Select Case MySendSMSState
            Case SendSMSState.SEND_AT
                If line = "" Then
                    RaiseEvent SMSSendBusy()
                    MySendSMSState = SendSMSState.WAIT_FOR_OK
                    CommandHandler("AT", MessageType.Command)
                End If
            Case SendSMSState.WAIT_FOR_OK
                If line = "OK" & vbCrLf Then
                    MySendSMSState = SendSMSState.WAIT_FOR_CMGS_REPLY
                    ' The length is the PDU octet count without the service-centre part, as
                    ' computed in EncodePDUSMS.
                    CommandHandler("AT+CMGS=" & MySMSToSend.PDUStringLengthforAT, MessageType.Command)
                End If
            Case SendSMSState.WAIT_FOR_CMGS_REPLY
                ' Matches the one-character ">" line that the splitter emits for the prompt.
                If line = ">" Then
                    MySendSMSState = SendSMSState.WAIT_FOR_SMSTOSEND
                    ' Ctrl-Z (character 26) ends the PDU and tells the modem to send it.
                    Senddata(MySMSToSend.PDUString & ChrW(26))
                End If
            Case SendSMSState.WAIT_FOR_SMSTOSEND
                If line.StartsWith("+CMGS: ") Then
                    MySendSMSState = SendSMSState.SMS_SENT_OK
                End If
                ' On an error the send ends at once; any remaining parts are not sent, and the
                ' class returns to idle status with the idle timer running.
                If line.StartsWith("+CMS ERROR:") Then
                    RaiseEvent SMSSentNotOK()
                    RaiseEvent SMSSendFree()
                    TimeOutTimer10s.Stop()
                    MyStatus = Status.IDLE
                    IdleTimer10s.Start()
                End If
            Case SendSMSState.SMS_SENT_OK
                ' After an OK, a linked next part goes back to AT+CMGS without another AT; only
                ' the OK for the last part reports SMSSentOK.
                If line = "OK" & vbCrLf AndAlso MySMSToSend.NextPart IsNot Nothing Then
                    ' The next part of a concatenated message goes out with its own AT+CMGS.
                    MySMSToSend = MySMSToSend.NextPart
                    MySendSMSState = SendSMSState.WAIT_FOR_CMGS_REPLY
                    CommandHandler("AT+CMGS=" & MySMSToSend.PDUStringLengthforAT, MessageType.Command)
                ElseIf line = "OK" & vbCrLf Then
                    RaiseEvent SMSSentOK()
                    RaiseEvent SMSSendFree()
                    TimeOutTimer10s.Stop()
                    MyStatus = Status.IDLE
                    IdleTimer10s.Start()
                End If
        End Select
    End Sub

#End Region

#Region "Idle- and Timeout-Timers"
    ''' <summary>
    ''' Elapsed runs on a thread-pool thread; stopping first makes the event fire once per start,
    ''' and no state machine is reset here.
    ''' </summary>
    Private Sub TimeOutHandler() Handles TimeOutTimer10s.Elapsed
        TimeOutTimer10s.Stop()
        RaiseEvent TimeoutOccured()
    End Sub

    ''' <summary>
    ''' Fires every 2 s while the timer runs but reports only while MyStatus is IDLE, so the init,
    ''' send and revoke phases stay quiet.
    ''' </summary>
    Private Sub IdleTimer10sHandler() Handles IdleTimer10s.Elapsed
        If MyStatus = Status.IDLE Then
            RaiseEvent IdleTimer10sElapsed()
        End If
    End Sub
#End Region

#Region "PDU Functions"
    ''' <summary>
    ''' Decodes one PDU line; only a PDU classified as received produces an SMSReceived event, and
    ''' other types produce none. An exception from GetSMSType is swallowed, leaving SMSType at its
    ''' default value. Members read from ReceivedSMS are late-bound, because it is typed Object.
    ''' </summary>
    Public Sub DecodeReceivedPDUString(ByVal ReceivedPDUString As String)
        Dim SMSType As SMSBase.SMSType
        Dim ReceivedSMS As Object
        Dim SMSText As String
        Dim SMS As New SMSStructure
        Try
            SMSType = SMSBase.GetSMSType(ReceivedPDUString)
        Catch ex As Exception

        End Try
        If SMSType = SMSBase.SMSType.Received Then
            ReceivedSMS = New Modem.SMS.Decoder.SMS_RECEIVED(ReceivedPDUString)
            ' The text is decoded as the 7-bit default alphabet, using the user-data length from
            ' the PDU.
            SMSText = SMSBase.Decode7Bit(ReceivedSMS.TP_UD, ReceivedSMS.TP_UDL)
            SMS.sender = ReceivedSMS.SrcAddressValue
            SMS.xdate = ReceivedSMS.TP_SCTS

            ' Each of these six symbol characters is replaced by an umlaut letter, so a message
            ' that really contains one of the symbols arrives with the umlaut instead.
            SMSText = SMSText.Replace("{", "ä")
            SMSText = SMSText.Replace("[", "Ä")
            SMSText = SMSText.Replace("\", "Ö")
            SMSText = SMSText.Replace("|", "ö")
            SMSText = SMSText.Replace("^", "Ü")
            SMSText = SMSText.Replace("~", "ü")

            SMS.Text = SMSText
            RaiseEvent SMSReceived(SMS)
        End If

    End Sub

    ''' <summary>
    ''' Encodes with the default alphabet, maximum validity, message reference 0 and no status
    ''' report, then returns the first part; any further parts hang off NextPart in order.
    ''' </summary>
    Public Function EncodePDUSMS(ByVal SMSC As String, ByVal Destination As String, ByVal SMSText As String) As SMSStructure
        Dim newSMSParts() As String
        Dim SMS As New SMSStructure
        Dim Part As SMSStructure = SMS

        newSMSParts = GetPDU(SMSC, Destination, Modem.SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet, Modem.SMS.Encoder.SMS.ENUM_TP_VALID_PERIOD.Maximum, 0, False, SMSText)

        For i = 0 To newSMSParts.Length - 1
            ' Example: a 100-character part whose first byte is "07" (SMSC field of 7 octets)
            ' gives (100 - 7*2 - 2) / 2 = 42 octets.
            ' Each part is one SMSStructure with its own AT+CMGS length; NextPart links them.
            If i > 0 Then Part.NextPart = New SMSStructure : Part = Part.NextPart
            Part.PDUString = newSMSParts(i)
            'AT-String-Length = Length of PDU - Value of ServiceCenterNumber Length (in PDU the SCAddress length is the first information) - Length of the SCAddress (from PDU) in bytes, where one HexCode = 2 bytes if it's not odd), as dived by 2 because our Length of the message is saved in bytes and the counter of chars in PDU is counted as hex=1 char
            'Last Step: Dived PDULength by 2, set it as integer
            Part.PDUStringLengthforAT = (newSMSParts(i).Length - Val("&H" & Mid(newSMSParts(i), 1, 2)) * 2 - 2) / 2
        Next

        Return SMS
    End Function

    ''' <summary>
    ''' Picks a concatenating encoder when the text is longer than one message holds in the chosen
    ''' coding: over 160 characters for the default alphabet, over 70 for UCS2. For example, 200
    ''' default-alphabet characters give one PDU per part from GetEMSPDUCode. Otherwise the single
    ''' PDU from GetSMSPDUCode is wrapped in a one-element array.
    ''' </summary>
    Private Function GetPDU(ByVal ServiceCenterNumber As String, ByVal DestNumber As String, ByVal DataCodingScheme As SMS.Encoder.SMS.ENUM_TP_DCS, ByVal ValidPeriod As SMS.Encoder.SMS.ENUM_TP_VALID_PERIOD, ByVal MsgReference As Integer, ByVal StatusReport As Boolean, ByVal UserData As String) As String()
        Dim IsConcatenated As Integer
        SMSObject = New SMS.Encoder.SMS

        Select Case DataCodingScheme
            Case SMS.Encoder.SMS.ENUM_TP_DCS.DefaultAlphabet
                If UserData.Length > 160 Then
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    IsConcatenated = 1
                End If
            Case SMS.Encoder.SMS.ENUM_TP_DCS.UCS2
                If UserData.Length > 70 Then
                    SMSObject = New SMS.Encoder.ConcatenatedShortMessage
                    IsConcatenated = 1
                End If
        End Select

        ' The same properties are set on whichever encoder was chosen, late-bound through the
        ' untyped SMSObject.
        With SMSObject
            .ServiceCenterNumber = ServiceCenterNumber

            If StatusReport Then
                .TP_Status_Report_Request = SMS.Encoder.SMS.ENUM_TP_SRI.Request_SMS_Report
            Else
                .TP_Status_Report_Request = SMS.Encoder.SMS.ENUM_TP_SRI.No_SMS_Report
            End If

            .TP_Destination_Address = DestNumber
            .TP_Data_Coding_Scheme = DataCodingScheme
            .TP_Message_Reference = MsgReference
            .TP_Validity_Period = ValidPeriod

            .TP_User_Data = UserData
        End With

        Dim NewSMSParts() As String

        If IsConcatenated = 0 Then
            ReDim NewSMSParts(0)
            NewSMSParts(0) = SMSObject.GetSMSPDUCode
        Else
            NewSMSParts = SMSObject.GetEMSPDUCode
        End If
        Return NewSMSParts
    End Function

#End Region

End Class
