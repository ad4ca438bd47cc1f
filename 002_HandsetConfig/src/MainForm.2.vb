' Drives a handset configuration tool from one form that keeps two parallel sets of record objects
' of the same types: the "Out" set and the "In" set. On load, the form restores its settings with
' GetSetting. It then builds three ISM stick URLs, may load a template, looks for the service
' stick and starts its driver, and finally opens the serial port at 115200 baud. Each line the
' port raises through Linereceived is echoed to the terminal box and then handed back to
' Port.CommandHandler. UI updates that can come from other threads are marshalled with Invoke.
' Dropping an XML file and loading the template at startup follow the same steps: zero the
' priorities, call FileOperations.ReadConfigFromXML, set the SMS acknowledge state, then clear the
' ISM handset search box.
Imports System.IO.Ports
Imports Modem.SMS
Imports System.Threading
Imports System.Xml

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private SMSOutList As New List(Of Modem.SMSOutStructure)

#Region "ObjectDefinitions"
    ''' <summary>
    ''' WithEvents is required so that LineReceivedHandler can subscribe with Handles
    ''' Port.Linereceived.
    ''' </summary>
    Private WithEvents Port As New Modem.MyCserial
    Private WithEvents ISMConfig As New ISMConfig
    Private ParseIncommingKXdata As New ParseIncommingKXData
    Private WithEvents AutoUpdate As New Autoupdate
#End Region

#Region "Variables and other Things"

    Private ModemBusy As Boolean = True
    Private ResetAfterConfigWanted As Boolean = False

#End Region

#Region "Configurations"
    Private ISMStickIP As String = ""

    Private Configurl As String = ""
    Private Configreadbackurl As String = ""
    Private Handsetupdateurl As String = ""

#Region "Settings current ParsedData"
    ''' <summary>
    ''' Each record type gets one default-constructed instance; the MK type gets seventeen, MK0Out
    ''' through MK16Out.
    ''' </summary>
    Public KX1Out As New KX1 'Config Settings
    Public KX2Out As New KX2
    Public KX3Out As New KX3
    Public KX4Out As New KX4
    Public KX5Out As New KX5
    Public KX6Out As New KX6
    Public KX7Out As New KX7
    Public KX8Out As New KX8
    Public KX9Out As New KX9
    Public MK0Out As New MK
    Public MK1Out As New MK
    Public MK2Out As New MK
    Public MK3Out As New MK
    Public MK4Out As New MK
    Public MK5Out As New MK
    Public MK6Out As New MK
    Public MK7Out As New MK
    Public MK8Out As New MK
    Public MK9Out As New MK
    Public MK10Out As New MK
    Public MK11Out As New MK
    Public MK12Out As New MK
    Public MK13Out As New MK
    Public MK14Out As New MK
    Public MK15Out As New MK
    Public MK16Out As New MK
    Public KXP1Out As New KXP1
    Public KXP7Out As New KXP7
    Public KXP13Out As New KXP13
    Public KXFOut As New KXF
    Public KXGOut As New KXG
    Public KXSOut As New KXS
    Public KXTOut As New KXT
    Public KXA1Out As New KXA1
    Public KXA2Out As New KXA2
    Public KXBOut As New KXB
    Public KXC1Out As New KXC1
    Public KXC2Out As New KXC2
    Public KXDOut As New KXD
    Public KXVCOut As New KXVC
    Public GITOut As New GIT
    Public GP1Out As New GP1
#End Region

#Region "Received MasterConfig from H1 after writing"
    ''' <summary>
    ''' Same types and MK count as the Out region above, kept as separate instances so both sets can
    ''' exist side by side.
    ''' </summary>
    Public KX1In As New KX1 'Config Settings
    Public KX2In As New KX2
    Public KX3In As New KX3
    Public KX4In As New KX4
    Public KX5In As New KX5
    Public KX6In As New KX6
    Public KX7In As New KX7
    Public KX8In As New KX8
    Public KX9In As New KX9
    Public KXP1In As New KXP1
    Public KXP7In As New KXP7
    Public KXP13In As New KXP13
    Public KXFIn As New KXF
    Public KXGIn As New KXG
    Public KXSIn As New KXS
    Public KXTIn As New KXT
    Public KXA1In As New KXA1
    Public KXA2In As New KXA2
    Public KXBIn As New KXB
    Public KXC1In As New KXC1
    Public KXC2In As New KXC2
    Public KXDIn As New KXD
    Public KXVCIn As New KXVC
    Public MK0In As New MK
    Public MK1In As New MK
    Public MK2In As New MK
    Public MK3In As New MK
    Public MK4In As New MK
    Public MK5In As New MK
    Public MK6In As New MK
    Public MK7In As New MK
    Public MK8In As New MK
    Public MK9In As New MK
    Public MK10In As New MK
    Public MK11In As New MK
    Public MK12In As New MK
    Public MK13In As New MK
    Public MK14In As New MK
    Public MK15In As New MK
    Public MK16In As New MK
    Public GITIn As New GIT
    Public GP1In As New GP1

#End Region

#End Region

#Region "App Info and Version"

    Private myAppVersion As String = My.Application.Info.Version.ToString()
    ''' <summary>
    ''' Field initializers run before the constructor body, so the header is fixed from myAppname
    ''' and the assembly version before InitializeComponent and MainForm_Load.
    ''' </summary>
    Private myFormHeader As String = String.Format("{0} {1}", myAppname, myAppVersion)

    Public AutoupdateTempPath As String = System.IO.Path.GetTempPath()

#End Region

#Region "Global Variables used"
    ''' <summary>
    ''' An empty string means no service stick was detected; MainForm_Load fills it from
    ''' DetectServiceStick and compares it with "".
    ''' </summary>
    Private ServiceStickComPort As String = ""
    Private ServiceStickHostName As String = "127.0.0.1"
    ''' <summary>
    ''' MainForm_Load replaces this with the stored setting, whose fallback is "8080", so "9090"
    ''' only holds until Load runs.
    ''' </summary>
    Private ServiceStickTCPPort As String = "9090"
    Private ServiceStickDriverExeName As String = "ServiceStick.exe"
    Private ServiceStickDriverPath As String = "C:\Program Files (x86)\Ixsavel Service-Stick\"
    ''' <summary>
    ''' When True, UpdateTextbox drops incoming text completely rather than just holding the scroll
    ''' position.
    ''' </summary>
    Private StopScrolling As Boolean = False
    Public PasswordToAccessDevice As String = ""
    Private SerialNumber As String = ""
    Private SelectedHandSetFromISMList As New ISMHandsets
    Private LocalISMHandSetListContainer As New ISMHandsetListContainer

#End Region

#Region "Timers"
    Private MyConfigProcessState As ConfigProcessState = ConfigProcessState.NONE

    Private GlobalTemplateFilename As String = ""

    ''' <summary>
    ''' Both timers tick every 1000 ms once started; System.Timers.Timer raises Elapsed on a
    ''' thread-pool thread, so any handler touching controls has to go through Invoke.
    ''' </summary>
    Private WithEvents Configreadbacktimer As New System.Timers.Timer(1000)
    Private WithEvents GITReadbackTimer As New System.Timers.Timer(1000)
#End Region

#Region "Controls"
#End Region

    ''' <summary>
    ''' InitializeComponent creates the controls that MainForm_Load and the handlers below rely on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "Events Handler"

    ''' <summary>
    ''' Runs on whatever thread Port raises the event from, which is why UpdateTextbox marshals. The
    ''' echo happens before CommandHandler processes the line.
    ''' </summary>
    Private Sub LineReceivedHandler(ByVal line As String) Handles Port.Linereceived
        UpdateTextbox(line)

        Port.CommandHandler(line, Modem.MessageType.Received)

    End Sub

    Private Sub UpdateTextbox(ByVal text As String)
        ' InvokeRequired compares the thread ID of the calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true. 
        If Not StopScrolling Then
            ' Called from the port thread, this takes the first branch and re-enters UpdateTextbox
            ' on the UI thread, where InvokeRequired is False and the text is appended.
            If Me.txtTerminalbox.InvokeRequired Then
                Dim d As New UpdateTextBoxDelegate(AddressOf UpdateTextbox)

                Try
                    ' Invoke blocks the calling thread until the UI thread has run the delegate;
                    ' any exception, for example when the form is already closing, is swallowed
                    ' and the text is lost.
                    Invoke(d, New Object() {[text]})
                Catch ex As Exception
                    Exit Sub
                End Try

            Else
                Try
                    txtTerminalbox.AppendText(text)
                Catch ex As Exception
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    Private Sub UpdateStripModemText(ByVal text As String)

        ' Invoke is used without an InvokeRequired check; when already on the UI thread,
        ' Control.Invoke runs the delegate directly, so this works from either thread.
        Dim d As New UpdateStripModemTextDelegate(AddressOf DoUpdateStripModemText)

        Try
            Invoke(d, New Object() {[text]})
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DoUpdateStripModemText(ByVal text As String)

        stripModemBusy.Text = [text]

    End Sub

    ''' <summary>
    ''' Unlike UpdateTextbox, this has no Try block, so an Invoke failure propagates to the caller.
    ''' </summary>
    Private Sub UpdateListboxWithNewSMS(ByVal text As String)
        ' InvokeRequired compares the thread ID of the calling thread to the thread ID of the creating thread. 
        ' If these threads are different, it returns true. 
        If Me.lstbxSMSReceived.InvokeRequired Then
            Dim d As New UpdateListBoxDelegate(AddressOf UpdateListboxWithNewSMS)

            Invoke(d, New Object() {[text]})
        Else
            lstbxSMSReceived.Items.Add([text])
            ' Setting TopIndex to the last index brings the newest SMS into view; with an empty
            ' list this would be -1, but an item has just been added.
            lstbxSMSReceived.TopIndex = lstbxSMSReceived.Items.Count - 1
        End If
    End Sub

    Private Sub TxtTerminalboxVisibleChangedHandler() Handles txtTerminalbox.VisibleChanged
        If txtTerminalbox.Visible Then
            ' Moving the caret to the end and scrolling shows the latest output whenever the box
            ' becomes visible again.
            txtTerminalbox.SelectionStart = txtTerminalbox.TextLength
            txtTerminalbox.ScrollToCaret()
        End If
    End Sub

    Private Sub ListboxVisibleChangedHandler() Handles lstbxSMSReceived.VisibleChanged
        If lstbxSMSReceived.Visible Then
            lstbxSMSReceived.TopIndex = lstbxSMSReceived.Items.Count - 1
        End If
    End Sub

#Region "MainForm Events"
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = myFormHeader
        Call Tooltips.SetupTooltips()

        ClockTimer.Start()

        ' Each GetSetting call returns its last argument when the key has never been saved, so a
        ' first start gets an empty COM port and PIN.
        ComportToUse = GetSetting(myAppname, "Settings", "ComPort", "")
        cbxComPorts.Text = ComportToUse
        PINModem = GetSetting(myAppname, "Settings", "PIN", "")
        txtPINModem.Text = PINModem
        GlobalTemplateFilename = GetSetting(myAppname, "Settings", "GlobalTemplateFilename", "")

        Dim iModemType As String = GetSetting(myAppname, "Settings", "ModemTypeIndex", "0")
        ' CInt throws if the stored value is not numeric. Assigning SelectedIndex raises
        ' CbxModemType_SelectedIndexChanged, which saves the index back and sets Port.ModemType
        ' before the port is opened below.
        CbxModemType.SelectedIndex = CInt(iModemType)

        TxtDeviceSerialNumber.Text = GetSetting(myAppname, "Settings", "LastDeviceSerialNumber", "")
        TxtConfigDestinationNumber.Text = GetSetting(myAppname, "Settings", "LastConfigDestinationNumber", "")
        ISMStickIP = GetSetting(myAppname, "Settings", "ISMStickIP", "127.0.0.1:8080")
        TxtISMStickIP.Text = ISMStickIP

        'Setup Configuration URL & config send back url & get ISMhandsetlist url
        Configurl = httpprotocol + ISMStickIP + "/UpdateHandsetsConfig"
        Configreadbackurl = httpprotocol + ISMStickIP + "/UpdateHandsetsReadConfig"
        Handsetupdateurl = httpprotocol + ISMStickIP + "/UpdateHandsets"

        'Is our ISMstick in use?

        Dim bIsISMUsed As String = GetSetting(myAppname, "Settings", "UseISM", "0")
        ' Only the exact string "1" selects ISM mode and disables BtnSendConfigAll; any other
        ' stored value, including the default "0", enables it.
        If bIsISMUsed = "1" Then
            RadBtnUseISM.Checked = True
            BtnSendConfigAll.Enabled = False
        Else
            RadBtnUseISM.Checked = False
            BtnSendConfigAll.Enabled = True
        End If

        FillCheckBoxes()

        'Load Template on startup?

        Dim bLoadTemplateOnStartup As String = GetSetting(myAppname, "Settings", "LoadTemplateOnStartup", "0")
        If bLoadTemplateOnStartup = "1" Then
            LoadTemplateOnStartupToolStripMenuItem.Checked = True
            ' The template is loaded after FillCheckBoxes, so the template's values are applied on
            ' top of whatever FillCheckBoxes set up.
            LoadTemplateOnStartup()
        Else
            LoadTemplateOnStartupToolStripMenuItem.Checked = False
        End If

        'Look for the ServiceStick.exe
        ServiceStickComPort = DetectServiceStick()

        ' These are read after DetectServiceStick, so detection does not depend on them, but
        ' StartServiceStickExe and the log messages below do.
        ServiceStickDriverExeName = GetSetting(myAppname, "Settings", "ServiceStickDriverExeName", "ServiceStick.exe")
        ServiceStickDriverPath = GetSetting(myAppname, "Settings", "ServiceStickDriverPath", "C:\Program Files (x86)\Ixsavel Service-Stick\")
        ServiceStickHostName = GetSetting(myAppname, "Settings", "ServiceStickHostName", "127.0.0.1")
        ServiceStickTCPPort = GetSetting(myAppname, "Settings", "ServiceStickTCPPort", "8080")

        TxtServiceStickDriverHostname.Text = ServiceStickHostName
        TxtServiceStickDriverPort.Text = ServiceStickTCPPort

        If ServiceStickComPort <> "" Then
            UpdateISMLog(String.Format("Service stick found at {0}. Using Hostname {1} Port {2}", ServiceStickComPort, ServiceStickHostName, ServiceStickTCPPort))
            If StartServiceStickExe() = False Then
                UpdateISMLog(String.Format("Service Stick driver did not start! ({0})", ServiceStickDriverPath & ServiceStickDriverExeName))
            Else
                UpdateISMLog(String.Format("Service Stick driver started successfully. ({0})", ServiceStickDriverPath & ServiceStickDriverExeName))
            End If

        Else
            UpdateISMLog("No Service Stick found!")
        End If

        ' The port is opened last, after the modem type has been set by the index change. The PIN
        ' is assigned and RevokeModem("", True) called only when Openport returns True.
        Port.Comport = ComportToUse
        Port.Baudrate = 115200
        If Port.Openport() = True Then
            Port.PINModem = PINModem
            Port.RevokeModem("", True)
        End If
    End Sub

    ''' <summary>
    ''' Priorities are zeroed before reading. If ReadConfigFromXML returns False, the method shows a
    ''' message and returns without resetting the SMS state or the ISM search box.
    ''' </summary>
    Private Sub LoadTemplateOnStartup()
        Dim FileOperations As New FileOperations
        SetAllPriosToZero()

        If FileOperations.ReadConfigFromXML(GlobalTemplateFilename) = False Then
            MessageBox.Show(My.Resources.Resources.strGlobalTemplateCouldNotBeRead, My.Resources.Resources.strGlobalTemplate)
            Exit Sub
        End If

        ' Passes False here, while DragDropHandler passes True after a successful read.
        SetAllSMSToUnAckOrUnack(False)

        CbxSearchForHandsetViaISM.Items.Clear()
        CbxSearchForHandsetViaISM.Text = ""
    End Sub

    ''' <summary>
    ''' Resets the form by passing fresh default-constructed records through the
    ''' FillFormFromIncomming methods; the KXnOut and KXnIn fields themselves are not touched.
    ''' </summary>
    Private Sub ResetAllToDefault()

        Dim tmpKX1 As New KX1
        Dim tmpKX2 As New KX2
        Dim tmpKX3 As New KX3
        Dim tmpKX4 As New KX4
        Dim tmpKX5 As New KX5
        Dim tmpKX6 As New KX6
        Dim tmpKX7 As New KX7
        Dim tmpKX8 As New KX8
        Dim tmpKX9 As New KX9
        Dim tmpMK0 As New MK
        Dim tmpMK1 As New MK
        Dim tmpMK2 As New MK
        Dim tmpMK3 As New MK
        Dim tmpMK4 As New MK
        Dim tmpMK5 As New MK
        Dim tmpMK6 As New MK
        Dim tmpMK7 As New MK
        Dim tmpMK8 As New MK
        Dim tmpMK9 As New MK
        Dim tmpMK10 As New MK
        Dim tmpMK11 As New MK
        Dim tmpMK12 As New MK
        Dim tmpMK13 As New MK
        Dim tmpMK14 As New MK
        Dim tmpMK15 As New MK
        Dim tmpMK16 As New MK
        Dim tmpKXP1 As New KXP1
        Dim tmpKXP7 As New KXP7
        Dim tmpKXP13 As New KXP13
        Dim tmpKXF As New KXF
        Dim tmpKXG As New KXG
        Dim tmpKXS As New KXS
        Dim tmpKXT As New KXT
        Dim tmpKXA1 As New KXA1
        Dim tmpKXA2 As New KXA2
        Dim tmpKXB As New KXB
        Dim tmpKXC1 As New KXC1
        Dim tmpKXC2 As New KXC2
        Dim tmpKXD As New KXD
        Dim tmpKXVC As New KXVC
        Dim tmpGIT As New GIT
        Dim tmpGP1 As New GP1

        FillFormFromIncommingKX1(tmpKX1)
        FillFormFromIncommingKX2(tmpKX2)
        FillFormFromIncommingKX3(tmpKX3)
        FillFormFromIncommingKX4(tmpKX4)
        FillFormFromIncommingKX5(tmpKX5)
        FillFormFromIncommingKX6(tmpKX6)
        FillFormFromIncommingKX7(tmpKX7)
        FillFormFromIncommingKX8(tmpKX8)
        FillFormFromIncommingKX9(tmpKX9)
        FillFormFromIncommingMK0(tmpMK0)
        FillFormFromIncommingMK1(tmpMK1)
        FillFormFromIncommingMK2(tmpMK2)
        FillFormFromIncommingMK3(tmpMK3)
        FillFormFromIncommingMK4(tmpMK4)
        FillFormFromIncommingMK5(tmpMK5)
        FillFormFromIncommingMK6(tmpMK6)
        FillFormFromIncommingMK7(tmpMK7)
        FillFormFromIncommingMK8(tmpMK8)
        FillFormFromIncommingMK9(tmpMK9)
        FillFormFromIncommingMK10(tmpMK10)
        FillFormFromIncommingMK11(tmpMK11)
        FillFormFromIncommingMK12(tmpMK12)
        FillFormFromIncommingMK13(tmpMK13)
        FillFormFromIncommingMK14(tmpMK14)
        FillFormFromIncommingMK15(tmpMK15)
        FillFormFromIncommingGP1(tmpGP1)
        FillFormFromIncommingKXP1(tmpKXP1)
        FillFormFromIncommingKXP7(tmpKXP7)
        FillFormFromIncommingKXP13(tmpKXP13)
        FillFormFromIncommingKXF(tmpKXF)
        FillFormFromIncommingKXVC(tmpKXVC)
        FillFormFromIncommingKXG(tmpKXG)
        FillFormFromIncommingKXS(tmpKXS)
        FillFormFromIncommingKXT(tmpKXT)
        FillFormFromIncommingKXA1(tmpKXA1)
        FillFormFromIncommingKXA2(tmpKXA2)
        FillFormFromIncommingKXB(tmpKXB)
        FillFormFromIncommingKXC1(tmpKXC1)
        FillFormFromIncommingKXC2(tmpKXC2)
        FillFormFromIncommingKXD(tmpKXD)
        ' These six boxes are cleared directly rather than through a FillFormFromIncomming call.
        TxtFirmwareHash.Text = ""
        TxtFirmwareDate.Text = ""
        TxtConfigDestinationNumber.Text = ""
        txtNotes.Text = ""
        txtTimeStamp.Text = ""
        TxtFWTelit.Text = ""

        SetAllSMSToUnAckOrUnack(False)

    End Sub

    Private Sub CbxModemType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxModemType.SelectedIndexChanged
        ' The index is saved before mapping. Indices 0 and 2 both select ISMS100 and 1 selects
        ' TELIT; any other index, such as -1, leaves Port.ModemType unchanged.
        SaveSetting(myAppname, "Settings", "ModemTypeIndex", CbxModemType.SelectedIndex)
        If CbxModemType.SelectedIndex = 0 Then
            Port.ModemType = Modem.ModemType.ISMS100

        ElseIf CbxModemType.SelectedIndex = 1 Then
            Port.ModemType = Modem.ModemType.TELIT

        ElseIf CbxModemType.SelectedIndex = 2 Then
            Port.ModemType = Modem.ModemType.ISMS100
        End If
    End Sub

    Private Sub DragDropHandler(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Dim files() As String
        ' Only the first dropped file is used; with several files, the rest are ignored.
        files = e.Data.GetData("FileDrop", False)
        ' The test is case-sensitive on two spellings only, so "a.xml" and "a.XML" pass while
        ' "a.Xml" is rejected.
        If Not (files(0).EndsWith(".xml") Or files(0).EndsWith(".XML")) Then
            MessageBox.Show(My.Resources.Resources.strOnlyXMLFilesPlease)
            Exit Sub
        End If

        Dim FileOperations As New FileOperations
        SetAllPriosToZero()

        ' As in LoadTemplateOnStartup, a failed read leaves priorities already zeroed and skips
        ' the steps below.
        If FileOperations.ReadConfigFromXML(files(0)) = False Then
            MessageBox.Show(My.Resources.Resources.strFileCouldNotBeRead)
            Exit Sub
        End If

        SetAllSMSToUnAckOrUnack(True)

        CbxSearchForHandsetViaISM.Items.Clear()
        CbxSearchForHandsetViaISM.Text = ""

    End Sub

    Private Sub DragEnterHandler(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Without accepting the effect here, Windows Forms never raises DragDrop, so only file
        ' drops reach DragDropHandler.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region

#End Region

End Class
