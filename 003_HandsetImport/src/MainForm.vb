' Imports one handset configuration from a file the user picks into a SQL Server database, and
' lets the user choose the server, database and login and delete devices again. Connection
' settings live in csb. FormLoad fills csb from the per-user registry, and the control handlers
' write changes back as the user edits. Every query except the database scan passes csb to
' MyMSSQLClass. Opening a file hands it to FileOperations, whose XMLFileReadReady event drives
' FileReadReady; that handler writes a Device row, two Configuration rows with Common, GS, GX and
' MC rows for each, one LastDeviceState row and up to sixteen phone book entries, stopping at the
' first failed step. Server and database lists are filled by worker threads that return their
' results to the UI thread through Invoke, and SQL text is built by concatenation with EscapeSql
' and SqlNumber shaping the values.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading
Imports System.Runtime.CompilerServices
Imports System.Net.NetworkInformation
Imports System.Text.RegularExpressions


''' <summary>
''' Every query reads csb at the moment it runs, so changing the server or database fields between
''' two imports sends the next import to the new target without any other step.
''' </summary>
Public Class MainForm

    ''' <summary>
    ''' Declared WithEvents so that FileReadReady can handle its XMLFileReadReady event; the one
    ''' instance lives as long as the form, so every file opened raises the event on this same
    ''' object.
    ''' </summary>
    Private WithEvents FileOperations As New FileOperations

    ''' <summary>
    ''' Single connection description shared by the import queries and both scans; FormLoad fills
    ''' it, and the TextChanged and CheckedChanged handlers keep it in step with the controls, while
    ''' ScanForSQLDatabases copies its fields instead of using it directly.
    ''' </summary>
    Private csb As New SqlConnectionStringBuilder
    ''' <summary>
    ''' Application key for GetSetting and SaveSetting; all stored values sit under this name and
    ''' the section "Settings", so changing it makes earlier saved values unreachable and the
    ''' defaults apply again.
    ''' </summary>
    Private MyAppName As String = "HandsetImport"
    Private maxCmdTimeOut As String = ""
    ''' <summary>
    ''' Kept in a field so CbxDatabaseName_DropDown can see whether a database scan is still alive
    ''' and refuse to start a second one; the server scan uses a local thread and has no such check.
    ''' </summary>
    Private dbScanThread As Thread

    ''' <summary>
    ''' Values are set explicitly, so each member keeps its integer value even if the members are
    ''' reordered.
    ''' </summary>
    Public Enum ConfigReplyType
        SMS = 0
        ISM = 1
        XMLFile = 2
    End Enum

    ''' <summary>
    ''' Signature matches FillCheckboxWithSQLServers so SQLScanReadyHandle can pass the instance
    ''' table through Control.Invoke, which needs a delegate and runs it on the thread that owns the
    ''' form.
    ''' </summary>
    Private Delegate Sub FillCheckboxWithSQLServersDelegate(ByVal Table As DataTable)

    'SQL Instance Scan Ready Event
    Public Event SQLInstanceScanReady(ByVal Table As DataTable)

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' T-SQL literal, e.g. it's
    ''' becomes it''s; Nothing is returned as Nothing, which String.Format then renders as an empty
    ''' string, so a missing text field is stored as ''.
    ''' </summary>
    Private Shared Function EscapeSql(ByVal Value As String) As String
        If Value Is Nothing Then Return Value
        Return Value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Returns plain decimal numbers bare and quotes and escapes anything else, so a column gets
    ''' either a number or a text literal: "12" gives 12, "-3.5" gives -3.5, while "+5", ".5" and
    ''' "1e3" fail the pattern and give '+5', '.5' and '1e3'. An empty string and the exact text
    ''' "NULL" come back unchanged, the latter becoming SQL NULL.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal Value As String) As String
        If String.IsNullOrEmpty(Value) OrElse Value = "NULL" Then Return Value
        If Regex.IsMatch(Value, "^-?[0-9]+(\.[0-9]+)?$") Then Return Value
        Return "'" & EscapeSql(Value) & "'"
    End Function

    ''' <summary>
    ''' Loads every setting into csb before touching any control, then copies csb into the controls;
    ''' each control assignment can raise its change handler, which writes the value back to csb and
    ''' the registry, so the loaded values are stored again at startup.
    ''' </summary>
    Private Sub FormLoad() Handles Me.Load

        ' Appends a space and the four-part assembly version from My.Application.Info to whatever
        ' title the designer set.
        Text = Me.Text & String.Format(" {0}", My.Application.Info.Version.ToString)

        csb.InitialCatalog = GetSetting(MyAppName, "Settings", "Database", "")
        csb.DataSource = GetSetting(MyAppName, "Settings", "Serveraddress", ".\SQLEXPRESS")
        csb.Password = GetSetting(MyAppName, "Settings", "SAPasswd", "<password>")
        Try
            ' Expects Base64 of UTF-8 bytes protected with DPAPI for the current Windows user, the
            ' exact form TxtSAPasswd_TextChanged writes; bad Base64, or data protected for another
            ' user or machine, throws and lands in the Catch below.
            csb.Password = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(csb.Password), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
        Catch ex As Exception
            ' The default, and a password stored as plain text by an earlier version, are used as
            ' they are. Filling the box below stores it protected.
        End Try
        csb.UserID = GetSetting(MyAppName, "Settings", "Username", "sa")
        ' Only the exact stored text "1" selects Windows authentication; any other value,
        ' including a missing one, means SQL login. Setting a radio button here can raise the
        ' CheckedChanged handlers, which set csb.IntegratedSecurity again and enable or disable
        ' the login boxes.
        If GetSetting(MyAppName, "Settings", "IntegratedSecurity", "0") = "1" Then
            csb.IntegratedSecurity = True
            radButtonWindowsAuth.Checked = True
        Else
            csb.IntegratedSecurity = False
            radButtonSQLAuth.Checked = True
        End If
        maxCmdTimeOut = GetSetting(MyAppName, "Settings", "MaxCmdTimeout", "900")

        ' Runs after csb is complete: each assignment may fire a TextChanged handler that copies
        ' the control text back into csb, which at this point is the value just loaded.
        cbxDatabaseName.Text = csb.InitialCatalog
        cbxServerAddress.Text = csb.DataSource
        txtSAPasswd.Text = csb.Password
        txtUsername.Text = csb.UserID
    End Sub

    ''' <summary>
    ''' Returns as soon as ReadConfigFromXML does; the data itself is delivered by FileOperations
    ''' raising XMLFileReadReady, which FileReadReady handles. A False result only shows a message,
    ''' and a cancelled dialog does nothing.
    ''' </summary>
    Private Sub BtnFileOpen_Click(sender As Object, e As EventArgs) Handles BtnFileOpen.Click
        Dim BCWfile As String
        Dim defaultFileName As String

        ' Blanking FileName opens the dialog without a preselected file name from a previous run.
        defaultFileName = ""
        OpenFileDialog1.FileName = defaultFileName

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            BCWfile = OpenFileDialog1.FileName

            If Not FileOperations.ReadConfigFromXML(BCWfile) Then
                MessageBox.Show("File could not be read !")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each step depends on IDs from the steps before it: devId feeds the Configuration and
    ''' LastDeviceState rows, and the two configuration IDs key every Common, GS, GX, MC and phone
    ''' book row, so the order of calls cannot be changed freely. The first failing step shows a
    ''' message and leaves with Exit Sub; rows written before it stay in the database, since this
    ''' method deletes nothing.
    ''' </summary>
    Private Sub FileReadReady(ByVal Serialnumber As String,
                              ByVal KX1 As KX1, ByVal KX2 As KX2, ByVal KX3 As KX3, ByVal KX4 As KX4, ByVal KX5 As KX5, ByVal KX6 As KX6, ByVal KX7 As KX7,
                              ByVal KXP1 As KXP1, ByVal KXP7 As KXP7, ByVal KXP13 As KXP13,
                              ByVal KXS As KXS, ByVal KXF As KXF, ByVal KXVC As KXVC) Handles FileOperations.XMLFileReadReady

        Dim devId As String = ""
        Dim KX1_confid As String = ""
        Dim KX2_confid As String = ""
        Dim voicelanguageID As String = ""

        ' Checked before any database work, so a file without a serial number writes nothing at
        ' all.
        If Serialnumber = "" Then
            MessageBox.Show("No serial number in dataset!")
            Exit Sub
        End If

        ' Blanks the file may leave get fixed defaults, and BeaconReceiver "3" is stored as "2";
        ' this happens on the parameters before any insert, so Common and GS both receive the
        ' adjusted values.
        If KX2.SMSType = "" Then KX2.SMSType = "0"
        If KX3.SMSAckDelay = "" Then KX3.SMSAckDelay = "60"
        If KX3.SMSAckTrials = "" Then KX3.SMSAckTrials = "3"
        If KX3.BeaconReceiver = "3" Then KX3.BeaconReceiver = "2"

        ' Maps the two-letter code to the number later written to GX.VoiceLang_ID; the Integer
        ' literals become text in the String variable, so "fr" yields "12", and any other code,
        ' empty included, yields "9".
        If KX4.LanguageVoiceAnnounces = "de" Then
            voicelanguageID = 7 '7=DE
        ElseIf KX4.LanguageVoiceAnnounces = "en" Then
            voicelanguageID = 9 '9=EN
        ElseIf KX4.LanguageVoiceAnnounces = "fr" Then
            voicelanguageID = 12 '12=FR
        ElseIf KX4.LanguageVoiceAnnounces = "it" Then
            voicelanguageID = 16 '16=IT
        ElseIf KX4.LanguageVoiceAnnounces = "es" Then
            voicelanguageID = 10 '10=ES
        ElseIf KX4.LanguageVoiceAnnounces = "nl" Then
            voicelanguageID = 19 '19=NL
        ElseIf KX4.LanguageVoiceAnnounces = "tr" Then
            voicelanguageID = 31 '31=TR
        Else
            voicelanguageID = 9 '9=EN
        End If

        'check if default Timezone exists
        If GetDefaultTZID() = "" Then
            ' Must run before InsertIntoDevice and InsertIntoGX, whose subqueries look this time
            ' zone up by name; GetDefaultTZID also returns "" when its query fails, which leads
            ' here as well.
            InsertDefaultTimeZone()
        End If

        'Insert Device
        devId = InsertIntoDevice(KX1.OwnNumber, Serialnumber)

        ' Without devId nothing else can be linked, so the import stops here; a Device row that
        ' was written but whose ID could not be read stays in the table.
        If devId = "" Then
            MessageBox.Show("InsertIntoDevice() failed!")
            Exit Sub
        End If

        'Insert Configuration
        KX1_confid = InsertIntoConfiguration(devId, "0")
        ' Two configurations per device, SentToDevice "0" first and "1" second; every
        ' per-configuration table below gets one row for KX1_confid and one for KX2_confid, always
        ' in that order.
        If KX1_confid = "" Then
            MessageBox.Show("InsertIntoConfiguration(Device_ID, 0) failed!")
            Exit Sub
        End If

        KX2_confid = InsertIntoConfiguration(devId, "1")
        If KX2_confid = "" Then
            MessageBox.Show("InsertIntoConfiguration(Device_ID, 1) failed!")
            Exit Sub
        End If

        'insert Common
        If Not InsertIntoCommon(KX1_confid, "1", KX1.OwnNumber, Serialnumber, KX1.DeviceName, KX1.SwitchOnSMS, KX1.SwitchOffSMS, KX2.SMSType, KX1.Password, KX3.DelayKeypressResetAlarm, KX1.SMSC, KX1.VibratorMode, KX4.CallSOSButtonPushDelay, KX4.NumberOfRingTonesAutoHookUp) Then
            MessageBox.Show("InsertIntoCommon(Configuration_ID1) failed!")
            Exit Sub
        End If
        If Not InsertIntoCommon(KX2_confid, "0", KX1.OwnNumber, Serialnumber, KX1.DeviceName, KX1.SwitchOnSMS, KX1.SwitchOffSMS, KX2.SMSType, KX1.Password, KX3.DelayKeypressResetAlarm, KX1.SMSC, KX1.VibratorMode, KX4.CallSOSButtonPushDelay, KX4.NumberOfRingTonesAutoHookUp) Then
            MessageBox.Show("InsertIntoCommon(Configuration_ID2) failed!")
            Exit Sub
        End If

        'insert GS
        If Not InsertIntoGS(KX1_confid, KX3.TimeLimitPosDownAlarm, KX3.TimeLimitNoMotionAlarm, KX3.NumberSignalTones, KX3.IntervalSensortest, KX3.TimeLimitNoService, KX3.DelayKeypressResetAlarm, KX3.LifeCheckModus, KX3.LifeCheckInterval,
                        KX3.BeaconReceiver, KX3.RemoteSwitch, KX4.BeaconBatEmptySMS, KX4.BeaconFacilityID, KX4.BeaconIndividualID, KX4.BeaconFilterGMT, KX4.BeaconFilterGPS_GEO, KX4.BeaconFilterGSO, KX3.SMSAckDelay, KX3.SMSAckTrials, KX3.LifeCheckPreAlarm, KX3.LifeCheckManual, KX1.SMSBeforeCall, KX4.KeepOnInCharger, KX7.PosdownAngle, KX7.MotionSensitive, KX4.WatchmenGEODisctance, KX4.WatchmenInterval, KX4.ResetPersonalAlarm, KX4.Sensortest) Then
            MessageBox.Show("InsertIntoGS(Configuration_ID1) failed!")
            Exit Sub
        End If
        ' Same arguments as the GS insert above; the rows differ only in their key, because
        ' InsertIntoGS uses the configuration ID as GS_ID.
        If Not InsertIntoGS(KX2_confid, KX3.TimeLimitPosDownAlarm, KX3.TimeLimitNoMotionAlarm, KX3.NumberSignalTones, KX3.IntervalSensortest, KX3.TimeLimitNoService, KX3.DelayKeypressResetAlarm, KX3.LifeCheckModus, KX3.LifeCheckInterval,
                        KX3.BeaconReceiver, KX3.RemoteSwitch, KX4.BeaconBatEmptySMS, KX4.BeaconFacilityID, KX4.BeaconIndividualID, KX4.BeaconFilterGMT, KX4.BeaconFilterGPS_GEO, KX4.BeaconFilterGSO, KX3.SMSAckDelay, KX3.SMSAckTrials, KX3.LifeCheckPreAlarm, KX3.LifeCheckManual, KX1.SMSBeforeCall, KX4.KeepOnInCharger, KX7.PosdownAngle, KX7.MotionSensitive, KX4.WatchmenGEODisctance, KX4.WatchmenInterval, KX4.ResetPersonalAlarm, KX4.Sensortest) Then
            MessageBox.Show("InsertIntoGS(Configuration_ID2) failed!")
            Exit Sub
        End If

        'insert GX
        If Not InsertIntoGX(KX1_confid, KX3.FallDetection, KX4.Damping, KX5.ManualAPN, voicelanguageID, KX2.MaxDelayForSOSEscalation) Then
            MessageBox.Show("InsertIntoGX(Configuration_ID1) failed!")
            Exit Sub
        End If

        ' voicelanguageID is the number mapped above, not the raw language code, because
        ' InsertIntoGX writes it bare as an ID.
        If Not InsertIntoGX(KX2_confid, KX3.FallDetection, KX4.Damping, KX5.ManualAPN, voicelanguageID, KX2.MaxDelayForSOSEscalation) Then
            MessageBox.Show("InsertIntoGX(Configuration_ID2) failed!")
            Exit Sub
        End If

        'insert MC
        If Not InsertIntoMC(KX1_confid) Then
            MessageBox.Show("InsertIntoMC(Configuration_ID1) failed!")
            Exit Sub
        End If
        ' MC rows take only the key; every other MC column gets a fixed value inside InsertIntoMC,
        ' so nothing from the file reaches them.
        If Not InsertIntoMC(KX2_confid) Then
            MessageBox.Show("InsertIntoMC(Configuration_ID2) failed!")
            Exit Sub
        End If

        'insert LastDeviceState
        Dim LifeCheckState As String = "0"
        ' Worked cases: LifeCheckModus "0" with SwitchOnSMS "0" gives "8"; LifeCheckModus "0" with
        ' any other SwitchOnSMS, empty included, gives "3"; any LifeCheckModus other than "0"
        ' gives "5". The result is written bare as DeviceStatus.
        If KX3.LifeCheckModus = "0" Then
            'Normal
            If KX1.SwitchOnSMS = "0" Then
                LifeCheckState = "8"    'Intervall
            Else
                LifeCheckState = "3"    'Immer wach
            End If
        Else
            'Eichtest
            LifeCheckState = "5"
        End If
        ' Takes devId, not a configuration ID, so one LastDeviceState row is written per device
        ' rather than one per configuration.
        If Not InsertIntoLastDeviceState(devId, LifeCheckState) Then
            MessageBox.Show("InsertIntoLastDeviceState(Configuration_ID2) failed!")
            Exit Sub
        End If

        'insert PhoneBookSlots
        Dim slotGreen As String = "0"
        Dim slotBlack As String = "0"
        Dim slotSOS As String = "0"
        Dim slotLifeCheck As String = "0"
        ' Slots 1 to 16 follow one pattern: a number that is empty, Nothing (VB string comparison
        ' treats it as "") or "%" is skipped, leaving a gap in the slot numbers. Otherwise each
        ' KXVC.Slot field names the one slot that gets its flag, so a flag is "1" only where that
        ' field equals this slot number as text, and all four flags are set again in every block
        ' so no value carries over from the previous slot.
        If KXP1.PhoneNumber1 <> "" And KXP1.PhoneNumber1 <> "%" Then
            If KXVC.SlotGreen = "1" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "1" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "1" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "1" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            ' The Integer slot number becomes "1" through the String parameter; priority, SMS,
            ' answer and center values come from the KXS, KXF and KXVC fields with the same index.
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP1.PhoneNumber1, 1, KXS.PrioSMSPhone1, KXS.TypeSMSPhone1, KXS.LangSMSPhone1, KXF.Autoanswer1, KXF.IsCenter1, KXVC.PrioRedPhoneSlot1, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 1 failed !")
                Exit Sub
            End If
        End If
        ' Example: with KXVC.SlotGreen = "1" and KXVC.SlotSOS = "2", block 1 stored Green "1" and
        ' SOS "0", while this block sets slotGreen "0" and slotSOS "1".
        If KXP1.PhoneNumber2 <> "" And KXP1.PhoneNumber2 <> "%" Then
            If KXVC.SlotGreen = "2" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "2" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "2" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "2" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP1.PhoneNumber2, 2, KXS.PrioSMSPhone2, KXS.TypeSMSPhone2, KXS.LangSMSPhone2, KXF.Autoanswer2, KXF.IsCenter2, KXVC.PrioRedPhoneSlot2, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 2 failed !")
                Exit Sub
            End If
        End If
        If KXP1.PhoneNumber3 <> "" And KXP1.PhoneNumber3 <> "%" Then
            If KXVC.SlotGreen = "3" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "3" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "3" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "3" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP1.PhoneNumber3, 3, KXS.PrioSMSPhone3, KXS.TypeSMSPhone3, KXS.LangSMSPhone3, KXF.Autoanswer3, KXF.IsCenter3, KXVC.PrioRedPhoneSlot3, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 3 failed !")
                Exit Sub
            End If
        End If
        If KXP1.PhoneNumber4 <> "" And KXP1.PhoneNumber4 <> "%" Then
            If KXVC.SlotGreen = "4" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "4" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "4" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "4" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP1.PhoneNumber4, 4, KXS.PrioSMSPhone4, KXS.TypeSMSPhone4, KXS.LangSMSPhone4, KXF.Autoanswer4, KXF.IsCenter4, KXVC.PrioRedPhoneSlot4, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 4 failed !")
                Exit Sub
            End If
        End If
        If KXP1.PhoneNumber5 <> "" And KXP1.PhoneNumber5 <> "%" Then
            If KXVC.SlotGreen = "5" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "5" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "5" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "5" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP1.PhoneNumber5, 5, KXS.PrioSMSPhone5, KXS.TypeSMSPhone5, KXS.LangSMSPhone5, KXF.Autoanswer5, KXF.IsCenter5, KXVC.PrioRedPhoneSlot5, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 5 failed !")
                Exit Sub
            End If
        End If
        If KXP1.PhoneNumber6 <> "" And KXP1.PhoneNumber6 <> "%" Then
            If KXVC.SlotGreen = "6" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "6" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "6" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "6" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP1.PhoneNumber6, 6, KXS.PrioSMSPhone6, KXS.TypeSMSPhone6, KXS.LangSMSPhone6, KXF.Autoanswer6, KXF.IsCenter6, KXVC.PrioRedPhoneSlot6, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 6 failed !")
                Exit Sub
            End If
        End If
        ' From here the numbers come from KXP7, which holds slots 7 to 12, and from slot 13 on
        ' from KXP13, which holds 13 to 16; flags and per-slot settings still come from KXVC, KXS
        ' and KXF.
        If KXP7.PhoneNumber7 <> "" And KXP7.PhoneNumber7 <> "%" Then
            If KXVC.SlotGreen = "7" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "7" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "7" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "7" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP7.PhoneNumber7, 7, KXS.PrioSMSPhone7, KXS.TypeSMSPhone7, KXS.LangSMSPhone7, KXF.Autoanswer7, KXF.IsCenter7, KXVC.PrioRedPhoneSlot7, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 7 failed !")
                Exit Sub
            End If
        End If
        If KXP7.PhoneNumber8 <> "" And KXP7.PhoneNumber8 <> "%" Then
            If KXVC.SlotGreen = "8" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "8" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "8" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "8" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP7.PhoneNumber8, 8, KXS.PrioSMSPhone8, KXS.TypeSMSPhone8, KXS.LangSMSPhone8, KXF.Autoanswer8, KXF.IsCenter8, KXVC.PrioRedPhoneSlot8, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 8 failed !")
                Exit Sub
            End If
        End If
        If KXP7.PhoneNumber9 <> "" And KXP7.PhoneNumber9 <> "%" Then
            If KXVC.SlotGreen = "9" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "9" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "9" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "9" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP7.PhoneNumber9, 9, KXS.PrioSMSPhone9, KXS.TypeSMSPhone9, KXS.LangSMSPhone9, KXF.Autoanswer9, KXF.IsCenter9, KXVC.PrioRedPhoneSlot9, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 9 failed !")
                Exit Sub
            End If
        End If
        If KXP7.PhoneNumber10 <> "" And KXP7.PhoneNumber10 <> "%" Then
            ' Comparisons are on exact text, so a field such as KXVC.SlotGreen holding "010" or "
            ' 10" matches no slot and no entry gets that flag.
            If KXVC.SlotGreen = "10" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "10" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "10" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "10" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP7.PhoneNumber10, 10, KXS.PrioSMSPhone10, KXS.TypeSMSPhone10, KXS.LangSMSPhone10, KXF.Autoanswer10, KXF.IsCenter10, KXVC.PrioRedPhoneSlot10, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 10 failed !")
                Exit Sub
            End If
        End If
        If KXP7.PhoneNumber11 <> "" And KXP7.PhoneNumber11 <> "%" Then
            If KXVC.SlotGreen = "11" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "11" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "11" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "11" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP7.PhoneNumber11, 11, KXS.PrioSMSPhone11, KXS.TypeSMSPhone11, KXS.LangSMSPhone11, KXF.Autoanswer11, KXF.IsCenter11, KXVC.PrioRedPhoneSlot11, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 11 failed !")
                Exit Sub
            End If
        End If
        If KXP7.PhoneNumber12 <> "" And KXP7.PhoneNumber12 <> "%" Then
            If KXVC.SlotGreen = "12" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "12" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "12" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "12" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP7.PhoneNumber12, 12, KXS.PrioSMSPhone12, KXS.TypeSMSPhone12, KXS.LangSMSPhone12, KXF.Autoanswer12, KXF.IsCenter12, KXVC.PrioRedPhoneSlot12, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 12 failed !")
                Exit Sub
            End If
        End If
        ' KXP13 supplies the last four slots; this method stores no slot beyond 16.
        If KXP13.PhoneNumber13 <> "" And KXP13.PhoneNumber13 <> "%" Then
            If KXVC.SlotGreen = "13" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "13" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "13" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "13" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP13.PhoneNumber13, 13, KXS.PrioSMSPhone13, KXS.TypeSMSPhone13, KXS.LangSMSPhone13, KXF.Autoanswer13, KXF.IsCenter13, KXVC.PrioRedPhoneSlot13, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 13 failed !")
                Exit Sub
            End If
        End If
        If KXP13.PhoneNumber14 <> "" And KXP13.PhoneNumber14 <> "%" Then
            If KXVC.SlotGreen = "14" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "14" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "14" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "14" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP13.PhoneNumber14, 14, KXS.PrioSMSPhone14, KXS.TypeSMSPhone14, KXS.LangSMSPhone14, KXF.Autoanswer14, KXF.IsCenter14, KXVC.PrioRedPhoneSlot14, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 14 failed !")
                Exit Sub
            End If
        End If
        If KXP13.PhoneNumber15 <> "" And KXP13.PhoneNumber15 <> "%" Then
            If KXVC.SlotGreen = "15" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "15" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "15" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "15" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP13.PhoneNumber15, 15, KXS.PrioSMSPhone15, KXS.TypeSMSPhone15, KXS.LangSMSPhone15, KXF.Autoanswer15, KXF.IsCenter15, KXVC.PrioRedPhoneSlot15, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 15 failed !")
                Exit Sub
            End If
        End If
        If KXP13.PhoneNumber16 <> "" And KXP13.PhoneNumber16 <> "%" Then
            If KXVC.SlotGreen = "16" Then
                slotGreen = "1"
            Else
                slotGreen = "0"
            End If
            If KXVC.SlotBlack = "16" Then
                slotBlack = "1"
            Else
                slotBlack = "0"
            End If
            If KXVC.SlotSOS = "16" Then
                slotSOS = "1"
            Else
                slotSOS = "0"
            End If
            If KXVC.SlotLifecheckVoice = "16" Then
                slotLifeCheck = "1"
            Else
                slotLifeCheck = "0"
            End If
            If Not InsertNewPhoneBookRecord(KX1_confid, KX2_confid, KXP13.PhoneNumber16, 16, KXS.PrioSMSPhone16, KXS.TypeSMSPhone16, KXS.LangSMSPhone16, KXF.Autoanswer16, KXF.IsCenter16, KXVC.PrioRedPhoneSlot16, slotSOS, slotGreen, slotBlack, slotLifeCheck) Then
                MessageBox.Show("InsertNewPhoneBookRecord 16 failed !")
                Exit Sub
            End If
        End If

        ' Reached only when every step above succeeded; skipped empty or "%" slots do not count as
        ' failures.
        MessageBox.Show("Import successful done!")
    End Sub

    ''' <summary>
    ''' Stores one phone book entry in both configurations: one PhoneList row for the number, a
    ''' PhoneBookSlots row per configuration with the same slot and flags, then a PhoneGXSMS and a
    ''' PhoneGXVoice row keyed by each new slot ID. Each insert needs the ID the previous one
    ''' returned, so the order is fixed. It returns False at the first failed step after showing a
    ''' message; rows written before that stay.
    ''' </summary>
    Private Function InsertNewPhoneBookRecord(ByVal Configuration_ID1 As String, ByVal Configuration_ID2 As String, ByVal PhoneNumber As String, ByVal Slot As String, ByVal SMSPrio As String, ByVal SMSType As String, ByVal SMSLang As String, ByVal AutoAnswer As String, ByVal Center As String, ByVal EmergencyCallPriority As String,
                                              ByVal SOS As String, ByVal Green As String, ByVal Black As String, ByVal LifeCheck As String) As Boolean

        ' Passes an empty remark: a number already in PhoneList keeps its row and ID but has its
        ' Remark overwritten with '', so the same number in several slots or devices shares one
        ' PhoneList row.
        Dim KXP1_id As String = InsertIntoPhoneList(PhoneNumber, "")
        If KXP1_id = "" Then
            MessageBox.Show("InsertIntoPhoneList(KXP1.PhoneNumber1) failed!")
            Return False
        End If

        ' The configuration ID goes into the GX_ID column, the same value InsertIntoGX used as the
        ' key of this configuration's GX row.
        Dim PhonebookSlot_KX1 As String = InsertIntoPhoneBookSlots(Configuration_ID1, Slot, KXP1_id, SOS, Green, Black, LifeCheck)
        If PhonebookSlot_KX1 = "" Then
            MessageBox.Show("InsertIntoPhoneBookSlots(Configuration_ID1) failed!")
            Return False
        End If

        Dim PhonebookSlot_KX2 As String = InsertIntoPhoneBookSlots(Configuration_ID2, Slot, KXP1_id, SOS, Green, Black, LifeCheck)
        If PhonebookSlot_KX2 = "" Then
            MessageBox.Show("InsertIntoPhoneBookSlots(Configuration_ID2) failed!")
            Return False
        End If

        ' SMS type "A", "D" or "0" makes the language "NULL", which SqlNumber passes through bare,
        ' so LangID is stored as SQL NULL; for any other type the language index becomes an ID,
        ' e.g. SMSLang "2" gives "12".
        If Not InsertIntoPhoneGXSMS(PhonebookSlot_KX1, SMSPrio, SMSType, ConvertSMSLangIDToWindoofLangID(SMSLang, SMSType), "0") Then
            MessageBox.Show("InsertIntoPhoneGXSMS(PhoneBookSlots_ID1) failed!")
            Return False
        End If

        If Not InsertIntoPhoneGXSMS(PhonebookSlot_KX2, SMSPrio, SMSType, ConvertSMSLangIDToWindoofLangID(SMSLang, SMSType), "0") Then
            MessageBox.Show("InsertIntoPhoneGXSMS(PhoneBookSlots_ID2) failed!")
            Return False
        End If

        ' Voice rows are keyed by the same slot IDs as the SMS rows above and carry the answer,
        ' center and call priority values for this slot.
        If Not InsertIntoPhoneGXVoice(PhonebookSlot_KX1, AutoAnswer, Center, EmergencyCallPriority) Then
            MessageBox.Show("InsertIntoPhoneGXVoice(PhoneBookSlots_ID1) failed!")
            Return False
        End If

        If Not InsertIntoPhoneGXVoice(PhonebookSlot_KX2, AutoAnswer, Center, EmergencyCallPriority) Then
            MessageBox.Show("InsertIntoPhoneGXVoice(PhoneBookSlots_ID2) failed!")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns text because the result goes through SqlNumber: "NULL" for the three SMS types
    ''' below, otherwise the ID for the language index, e.g. "5" gives "10" and "4" gives "16"; any
    ''' index outside "0" to "7", empty included, gives "9". The Integer literals are converted to
    ''' String by the return type.
    ''' </summary>
    Private Function ConvertSMSLangIDToWindoofLangID(ByVal SMSLangID As String, ByVal SMSType As String) As String
        ' SMSType is tested first, so for these three types SMSLangID is never examined.
        If SMSType = "A" Or SMSType = "D" Or SMSType = "0" Then
            Return "NULL"
        End If

        If SMSLangID = "0" Then
            Return 7 'DE
        ElseIf SMSLangID = "1" Then
            Return 9 'EN
        ElseIf SMSLangID = "2" Then
            Return 12 'FR
        ElseIf SMSLangID = "3" Then
            Return 19 'NL
        ElseIf SMSLangID = "4" Then
            Return 16 'IT
        ElseIf SMSLangID = "5" Then
            Return 10 'ES
        ElseIf SMSLangID = "6" Then
            Return 31 'Turkish
        ElseIf SMSLangID = "7" Then
            Return 53 'Dutch
        Else
            Return 9 'EN
        End If

    End Function

    ''' <summary>
    ''' Runs on every keystroke, so csb and the registry always hold the box's current text; unlike
    ''' the password, the user name is stored as plain text.
    ''' </summary>
    Private Sub TxtUsername_TextChanged(sender As Object, e As EventArgs) Handles txtUsername.TextChanged
        csb.UserID = txtUsername.Text
        SaveSetting(MyAppName, "Settings", "Username", txtUsername.Text)
    End Sub

    ''' <summary>
    ''' Updates csb and writes the registry on every change, like the user name, but encrypted for
    ''' the current Windows user (DPAPI) instead of as plain text.
    ''' </summary>
    Private Sub TxtSAPasswd_TextChanged(sender As Object, e As EventArgs) Handles txtSAPasswd.TextChanged
        csb.Password = txtSAPasswd.Text
        ' Protect with no extra entropy and CurrentUser scope is the counterpart of the Unprotect
        ' call in FormLoad; changing one side alone makes the stored value unreadable there, and
        ' FormLoad would then treat the Base64 text itself as the password.
        SaveSetting(MyAppName, "Settings", "SAPasswd", Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(txtSAPasswd.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)))
    End Sub

    ''' <summary>
    ''' Only this handler saves IntegratedSecurity; the SQL login button's handler changes only
    ''' which boxes are enabled, so the stored flag follows this button's state.
    ''' </summary>
    Private Sub RadButtonWindowsAuth_CheckedChanged(sender As Object, e As EventArgs) Handles radButtonWindowsAuth.CheckedChanged
        If radButtonWindowsAuth.Checked Then
            csb.IntegratedSecurity = True
            SaveSetting(MyAppName, "Settings", "IntegratedSecurity", "1")
        Else
            csb.IntegratedSecurity = False
            SaveSetting(MyAppName, "Settings", "IntegratedSecurity", "0")
        End If
    End Sub

    ''' <summary>
    ''' Disabling the boxes keeps their text and the matching csb fields, so the SQL login values
    ''' remain available when the user switches back; SqlClient ignores them while
    ''' IntegratedSecurity is True.
    ''' </summary>
    Private Sub RadButtonSQLAuth_CheckedChanged(sender As Object, e As EventArgs) Handles radButtonSQLAuth.CheckedChanged
        If radButtonSQLAuth.Checked Then
            txtSAPasswd.Enabled = True
            txtUsername.Enabled = True
        Else
            txtSAPasswd.Enabled = False
            txtUsername.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' An emptied box is replaced by "no database found", which raises TextChanged again with that
    ''' text, and that second pass stores it as InitialCatalog and saves it. The list entry "no
    ''' database found." (with a period) from ScanForSQLDatabases is likewise stored as a database
    ''' name if the user picks it.
    ''' </summary>
    Private Sub CbxDatabaseName_TextChanged(sender As Object, e As EventArgs) Handles cbxDatabaseName.TextChanged
        If cbxDatabaseName.Text = "" Then
            cbxDatabaseName.Text = "no database found"
        End If
        csb.InitialCatalog = cbxDatabaseName.Text
        SaveSetting(MyAppName, "Settings", "Database", cbxDatabaseName.Text)
    End Sub

    ''' <summary>
    ''' No check on the text: whatever is typed, including half-typed server names, becomes
    ''' csb.DataSource and is saved at once.
    ''' </summary>
    Private Sub CbxServerAddress_TextChanged(sender As Object, e As EventArgs) Handles cbxServerAddress.TextChanged
        csb.DataSource = cbxServerAddress.Text
        SaveSetting(MyAppName, "Settings", "Serveraddress", csb.DataSource)
    End Sub

    ''' <summary>
    ''' A drop-down while a scan is still alive keeps the current list; otherwise the list is reset
    ''' to a "searching..." entry that the scan replaces when it finishes.
    ''' </summary>
    Private Sub CbxDatabaseName_DropDown(sender As Object, e As EventArgs) Handles cbxDatabaseName.DropDown
        If dbScanThread IsNot Nothing AndAlso dbScanThread.IsAlive Then Exit Sub
        cbxDatabaseName.Items.Clear()
        cbxDatabaseName.Items.Add("searching...")

        'start scan for database environment
        Try
            ' The scan runs off the UI thread so the form stays responsive while connecting; this
            ' Catch covers only creating and starting the thread, not errors raised inside the
            ' scan.
            dbScanThread = New Threading.Thread(AddressOf ScanForSQLDatabases)
            dbScanThread.Start()

        Catch Exception As Exception
            MsgBox(Exception.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Connects to master with the current server and credentials and lists databases via
    ''' sp_databases. It leaves out the system databases and one backup database by name. Runs on a
    ''' worker thread and updates cbxDatabaseName through Invoke. A connection error is shown and ends the
    ''' scan with the "searching..." entry still listed.
    ''' </summary>
    Private Sub ScanForSQLDatabases()

        ' Values are copied at the start, so edits made while the scan runs do not affect it;
        ' master is used because it exists on every SQL Server instance, whatever database csb
        ' currently names.
        Dim csb_modify As New SqlConnectionStringBuilder With {
            .DataSource = csb.DataSource,
            .InitialCatalog = "master",
            .UserID = csb.UserID,
            .Password = csb.Password,
            .IntegratedSecurity = csb.IntegratedSecurity
        }

        Dim sqlconn As New SqlConnection(csb_modify.ConnectionString)
        ' sp_databases is a system stored procedure returning one row per database, with the name
        ' in the Database_Name column read below.
        Dim sqlcmd As New SqlCommand("sp_databases", sqlconn) With {.CommandType = CommandType.StoredProcedure}

        Try
            ' After a failed open this thread ends, so the next drop-down passes the IsAlive check
            ' and can try again.
            sqlconn.Open()
        Catch Exception As Exception
            MsgBox(Exception.Message)
            Me.Invoke(New MethodInvoker(Sub() Cursor = Cursors.Default))
            Exit Sub
        End Try

        ' SqlConnection.Open either throws or leaves the connection open, so this branch only
        ' guards the same exit as the failure case above.
        If sqlconn.State = ConnectionState.Closed Then
            Me.Invoke(New MethodInvoker(Sub() Cursor = Cursors.Default))
            Exit Sub
        End If

        Try
            Dim sqlReader As SqlDataReader = sqlcmd.ExecuteReader()
            ' hasRows decides whether the placeholder is removed: with no rows the list keeps
            ' "searching..." and, holding one item, gets no "no database found." entry; with rows
            ' that are all filtered out the list is cleared and gets that entry.
            Dim hasRows As Boolean = sqlReader.HasRows
            ' Names are gathered on the worker thread and the combo box is changed only inside
            ' Invoke below, because Windows Forms controls must be changed on the thread that
            ' created them.
            Dim names As New List(Of Object)
            If hasRows = True Then
                While sqlReader.Read
                    If sqlReader("Database_Name").ToString <> "BackupScheduledTasks_{071771B5-D149-430C-B2C9-398DFEF12DE9}" And sqlReader("Database_Name").ToString <> "master" And
                            sqlReader("Database_Name").ToString <> "model" And sqlReader("Database_Name").ToString <> "msdb" And sqlReader("Database_Name").ToString <> "tempdb" Then
                        names.Add(sqlReader("Database_Name"))
                    End If
                End While
            End If
            ' Invoke blocks until the UI thread has run this delegate, so the list is fully
            ' updated before the connection is closed below.
            Me.Invoke(New MethodInvoker(Sub()
                                            If hasRows Then cbxDatabaseName.Items.Clear()
                                            For Each name As Object In names
                                                cbxDatabaseName.Items.Add(name)
                                            Next
                                            If cbxDatabaseName.Items.Count = 0 Then
                                                cbxDatabaseName.Items.Add("no database found.")
                                            End If
                                        End Sub))
        Catch Exception As Exception
            MsgBox(Exception.Message)
        End Try

        ' Reached after success and after a caught query error alike, so the connection is closed
        ' in both cases.
        sqlconn.Close()

    End Sub

    ''' <summary>
    ''' There is no running-scan check here: every drop-down clears the list, sets the wait cursor
    ''' and starts another instance scan, and each finished scan rebuilds the list and resets the
    ''' cursor.
    ''' </summary>
    Private Sub CbxServerAddress_DropDown(sender As Object, e As EventArgs) Handles cbxServerAddress.DropDown
        cbxServerAddress.Items.Clear()
        Cursor = Cursors.WaitCursor

        cbxServerAddress.Items.Clear()
        cbxServerAddress.Items.Add("Scanning ...")

        'Starting Scan for MMS-Databases
        Dim myth = New Thread(AddressOf ScanForSQLInstances)
        myth.Start()

    End Sub

    ''' <summary>
    ''' SqlDataSourceEnumerator queries the network for visible SQL Server instances and can take
    ''' several seconds, which is why this runs on a worker thread. The event is raised on that same
    ''' worker thread, so its handler has to hand the table over to the UI thread.
    ''' </summary>
    Private Sub ScanForSQLInstances()
        Dim table As DataTable = New DataTable()
        Try
            table = SqlDataSourceEnumerator.Instance.GetDataSources()
        Catch ex As NotImplementedException
            ' Mono has no enumerator: the empty table leaves only .\SQLEXPRESS in the list.
        End Try
        RaiseEvent SQLInstanceScanReady(table)
    End Sub

    ''' <summary>
    ''' Invoke waits until FillCheckboxWithSQLServers has finished on the UI thread before the scan
    ''' thread ends.
    ''' </summary>
    Private Sub SQLScanReadyHandle(ByVal Table As DataTable) Handles Me.SQLInstanceScanReady
        Dim del As New FillCheckboxWithSQLServersDelegate(AddressOf FillCheckboxWithSQLServers)
        Me.Invoke(del, Table)
    End Sub

    ''' <summary>
    ''' The list always starts with .\SQLEXPRESS, so a local Express instance is offered even when
    ''' the scan finds nothing. Rows without an instance name show the bare server name, others show
    ''' server\instance, e.g. ServerName PC1 with InstanceName SQL2 gives PC1\SQL2. A local instance
    ''' found by the scan can therefore appear twice, spelled differently.
    ''' </summary>
    Private Sub FillCheckboxWithSQLServers(ByVal Table As DataTable)
        cbxServerAddress.Items.Clear()
        cbxServerAddress.Items.Add(".\SQLEXPRESS")

        For i As Integer = 0 To Table.Rows.Count - 1
            Dim row As DataRow = Table.Rows(i)

            If row("InstanceName") Is DBNull.Value Then
                cbxServerAddress.Items.Add(row("ServerName"))
            Else
                cbxServerAddress.Items.Add(row("ServerName") & "\" & row("InstanceName"))
            End If

            row = Nothing
        Next

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Inserts a Device row and returns its Device_ID as text, or "" on error. One batch holds the
    ''' INSERT and a SELECT of the highest Device_ID for this own number, so the ID comes back in
    ''' the same round trip; when several devices share the number, the highest ID is taken. The
    ''' serial number goes to BS and the own number to NE1, the column the device list and delete
    ''' button work on.
    ''' </summary>
    Private Function InsertIntoDevice(ByVal PhoneNumber As String, ByVal SerialNumber As String) As String
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""
        Dim NewDeviceId As String = ""

        sqlquery &= "INSERT INTO [dbo].[Device]"
        sqlquery &= "           ([Kunden_ID]"
        sqlquery &= "           ,[removed]"
        sqlquery &= "           ,[BT]"
        sqlquery &= "           ,[BS]"
        sqlquery &= "           ,[NE1]"
        sqlquery &= "           ,[PLZ]"
        sqlquery &= "           ,[TimeZoneIndex]"
        sqlquery &= "           ,[ResetTimeByConfig]"
        sqlquery &= "           ,[CheckBGConform])"
        sqlquery &= "     VALUES"
        sqlquery &= "           ( NULL"
        sqlquery &= "           ,0"
        ' Apart from BS, NE1 and the time zone, every column gets the same fixed value on each
        ' import.
        sqlquery &= "           ,14"
        sqlquery &= String.Format("           ,'{0}'", EscapeSql(SerialNumber))
        sqlquery &= String.Format("           ,'{0}'", EscapeSql(PhoneNumber))
        sqlquery &= "           ,NULL"
        ' Scalar subquery: with no row of that name it yields NULL, and with more than one such
        ' row SQL Server raises an error and the batch fails; FileReadReady creates the row first
        ' when GetDefaultTZID finds none.
        sqlquery &= "            ,(SELECT TZ_ID FROM [dbo].[TimeZone] WHERE TZName='W. Europe Standard Time')"
        sqlquery &= "           ,0"
        sqlquery &= "           ,0"
        sqlquery &= "			);"
        ' The newest Device row with this number is the one inserted above.
        sqlquery &= String.Format("SELECT MAX(Device_ID) from [dbo].[Device] where NE1 = '{0}'", EscapeSql(PhoneNumber))

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        ' The helper gets csb, the SQL text, 60 and errcode; a nonzero errcode after the call is
        ' the only failure signal read here.
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return ""
        Else
            '60s timeout
            Dim retval As String = ""
            If dt.Rows.Count > 0 Then
                ' The MAX value in the first column of the first row is converted to text by the
                ' String assignment, e.g. 42 becomes "42".
                retval = dt.Rows(0)(0)
            End If

            Return retval

        End If

    End Function

    ''' <summary>
    ''' Adds a Configuration row for DeviceID with the given SentToDevice flag and returns its
    ''' Configuration_ID from a SELECT in the same batch. Both values go in bare, so they must be
    ''' numeric text. The SELECT matches on device and flag without ordering, so it relies on the
    ''' device being new: with two rows for the same pair, the first row SQL Server returns would be
    ''' used.
    ''' </summary>
    Private Function InsertIntoConfiguration(ByVal DeviceID As String, ByVal SentToDevice As String) As String
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""
        Dim ConfigID As String = ""

        sqlquery &= "INSERT INTO [dbo].[Configuration]"
        sqlquery &= "            ([Device_ID]"
        sqlquery &= "            ,[SentToDevice])"
        sqlquery &= "            VALUES"
        sqlquery &= String.Format("           ({0}", DeviceID)
        sqlquery &= String.Format("            ,{0})", SentToDevice)
        sqlquery &= String.Format("SELECT Configuration_ID FROM [dbo].[Configuration] WHERE [Device_ID] = {0} AND [SentToDevice] = {1}", DeviceID, SentToDevice)

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return ""
        Else
            '60s timeout
            Dim retval As String = ""
            If dt.Rows.Count > 0 Then
                retval = dt.Rows(0)(0)
            End If

            Return retval

        End If

    End Function

    ''' <summary>
    ''' Builds one INSERT whose values follow the column list position by position, 37 columns and
    ''' 37 values, so a column added or removed must be matched at the same spot below. Text fields
    ''' are escaped and quoted, numeric-looking ones go through SqlNumber, and Configuration_ID and
    ''' BC go in bare. BP_New and BP both get the password, GS1 the SMSC, SS4 the device name,
    ''' BS_FromDevice the serial and Phone_FromDevice the own number.
    ''' </summary>
    Private Function InsertIntoCommon(ByVal Configuration_ID As String, ByVal BC As String, ByVal NE1 As String, ByVal BS As String, ByVal SS4 As String, ByVal SwitchOnSMS As String, ByVal SwitchOffSMS As String, ByVal SMSType As String, ByVal Password As String, ByVal DelayEmergencyCall As String, ByVal GS1 As String, ByVal Vibrator As String, ByVal DelaySos As String, ByVal RingCountTillAccept As String) As Boolean
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        sqlquery &= "INSERT INTO [dbo].[Common]"
        sqlquery &= "([Configuration_ID]"
        sqlquery &= ",[DateUpdate]"
        sqlquery &= ",[BC]"
        sqlquery &= ",[BP_New]"
        sqlquery &= ",[BP]"
        sqlquery &= ",[BV]"
        sqlquery &= ",[BQ]"
        sqlquery &= ",[GS1]"
        sqlquery &= ",[GV]"
        sqlquery &= ",[NH1]"
        sqlquery &= ",[NH2]"
        sqlquery &= ",[NH4]"
        sqlquery &= ",[NH5]"
        sqlquery &= ",[NH7]"
        sqlquery &= ",[NH8]"
        sqlquery &= ",[NH9]"
        sqlquery &= ",[NL1]"
        sqlquery &= ",[SS4]"
        sqlquery &= ",[PT]"
        sqlquery &= ",[BS_FromDevice]"
        sqlquery &= ",[Phone_FromDevice]"
        sqlquery &= ",[TypeStatusSMS]"
        sqlquery &= ",[SMSForwarding]"
        sqlquery &= ",[SMSSwitchOn]"
        sqlquery &= ",[SMSSwitchOff]"
        sqlquery &= ",[SosSelection]"
        sqlquery &= ",[SOSPhone]"
        sqlquery &= ",[AlternativeCall]"
        sqlquery &= ",[Vibrator]"
        sqlquery &= ",[AutoDaylightSaving]"
        sqlquery &= ",[Language]"
        sqlquery &= ",[Muting]"
        sqlquery &= ",[PhoneCallback]"
        sqlquery &= ",[DelayEmergencyCall]"
        sqlquery &= ",[DelaySos]"
        sqlquery &= ",[TimeSynchronize]"
        sqlquery &= ",[RingCountTillAccept])"
        sqlquery &= "VALUES"
        sqlquery &= String.Format("({0}", Configuration_ID)
        ' Local time read once from Now, written in zero-padded ISO 8601 form.
        sqlquery &= String.Format(",'{0}.000'", Now.ToString("yyyy-MM-dd'T'HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture))
        sqlquery &= String.Format(",{0}", BC)
        sqlquery &= String.Format(",'{0}'", EscapeSql(Password))
        sqlquery &= String.Format(",'{0}'", EscapeSql(Password))
        sqlquery &= ",'11.50GX.3.20'"
        sqlquery &= ",1"
        sqlquery &= String.Format(",'{0}'", EscapeSql(GS1))
        sqlquery &= ",20"
        ' NH1 through NL1 receive NULL or empty text on every import; nothing from the file fills
        ' them.
        sqlquery &= ",NULL"
        sqlquery &= ",''"
        sqlquery &= ",NULL"
        sqlquery &= ",NULL"
        sqlquery &= ",NULL"
        sqlquery &= ",NULL"
        sqlquery &= ",NULL"
        sqlquery &= ",''"
        sqlquery &= String.Format(",'{0}'", EscapeSql(SS4))
        sqlquery &= ",0"
        sqlquery &= String.Format(",'{0}'", EscapeSql(BS))
        sqlquery &= String.Format(",'{0}'", EscapeSql(NE1))
        ' SqlNumber leaves "0" bare but quotes a letter type, e.g. "A" becomes 'A'; FileReadReady
        ' has already turned an empty SMSType into "0".
        sqlquery &= String.Format(",{0}", SqlNumber(SMSType))
        sqlquery &= ",0"
        sqlquery &= String.Format(",{0}", SqlNumber(SwitchOnSMS))
        sqlquery &= String.Format(",{0}", SqlNumber(SwitchOffSMS))
        sqlquery &= ",0"
        sqlquery &= ",''"
        sqlquery &= ",0"
        sqlquery &= String.Format(",{0}", SqlNumber(Vibrator))
        ' AutoDaylightSaving, Language, Muting and PhoneCallback get the same fixed values on
        ' every import.
        sqlquery &= ",1"
        sqlquery &= ",5"
        sqlquery &= ",0"
        sqlquery &= ",NULL"
        sqlquery &= String.Format(",{0}", SqlNumber(DelayEmergencyCall))
        sqlquery &= String.Format(",{0}", SqlNumber(DelaySos))
        sqlquery &= ",0"
        sqlquery &= String.Format(",{0})", SqlNumber(RingCountTillAccept))

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        ' Only errcode is checked; the returned table is ignored, since an INSERT returns no rows.
        If errcode <> 0 Then
            'sqlerror
            Return False
        Else
            '60s timeout
            Return True
        End If

    End Function

    ''' <summary>
    ''' Writes the GS row keyed by the configuration ID as GS_ID; its values follow the 38 columns
    ''' in order. Several columns are fixed: PressAlarm 1, BlockTimeBeacon 120,
    ''' BeaconFilterIntervalTime 30, LifeCheckPhoneNo '' and the rest 0. Caller fields land under
    ''' other names: BeaconSender gets KX3.BeaconReceiver, FernwirkModul KX3.RemoteSwitch,
    ''' Positioning Sensortest, and IntervalGeo and IntervalTime the KX4 Watchmen values.
    ''' </summary>
    Private Function InsertIntoGS(ByVal Configuration_ID As String, ByVal TimeLimitPositionAlarm As String, ByVal TimeLimitMoveAlarm As String, ByVal SignalToneCount As String, ByVal SensorTestInterval As String, ByVal TimeLimitNetLost As String, ByVal TimeLimitBlackKeyPress As String, ByVal LifeCheckMode As String, ByVal LifeCheckInterval As String,
                                  ByVal BeaconSender As String, ByVal FernwirkModul As String, ByVal FlagMessageBattery As String, ByVal BeaconIdentification As String, ByVal BeaconIdToAccept As String, ByVal FilterBeaconGMT As String, ByVal FilterBeaconGEO As String, ByVal FilterBeaconGSO As String, ByVal SMSReceiptWaitingTime As String, ByVal SMSReceiptAttemptCount As String,
                                  ByVal LifeCheckPrewarning As String, ByVal LifeCheckManual As String, ByVal SMSbeforeCall As String, ByVal LeaveOnOnCharger As String, ByVal TiltAlarmAngle As String, ByVal NoMotionAlarmSensitivity As String, ByVal IntervalGeo As String, ByVal IntervalTime As String, ByVal ResetPersonalAlarm As String, ByVal Sensortest As String) As Boolean
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        sqlquery &= "INSERT INTO [dbo].[GS]"
        sqlquery &= "([GS_ID]"
        sqlquery &= ",[PressAlarm]"
        sqlquery &= ",[TimeLimitPositionAlarm]"
        sqlquery &= ",[TimeLimitMoveAlarm]"
        sqlquery &= ",[SignalToneCount]"
        sqlquery &= ",[SensorTestInterval]"
        sqlquery &= ",[TimeLimitNetLost]"
        sqlquery &= ",[TimeLimitBlackKeyPress]"
        sqlquery &= ",[LifeCheckMode]"
        sqlquery &= ",[LifeCheckInterval]"
        sqlquery &= ",[LifeCheckPhoneNo]"
        sqlquery &= ",[BeaconSender]"
        sqlquery &= ",[FernwirkModul]"
        sqlquery &= ",[RemoveAlarm]"
        sqlquery &= ",[BlockTimeBeacon]"
        sqlquery &= ",[BlockTimeBeacons]"
        sqlquery &= ",[ReplayTime]"
        sqlquery &= ",[FlagMessageBattery]"
        sqlquery &= ",[BeaconIdentification]"
        sqlquery &= ",[BeaconIdToAccept]"
        sqlquery &= ",[FilterBeaconGMT]"
        sqlquery &= ",[FilterBeaconGEO]"
        sqlquery &= ",[FilterBeaconGSO]"
        sqlquery &= ",[SMSReceiptMode]"
        sqlquery &= ",[SMSReceiptWaitingTime]"
        sqlquery &= ",[SMSReceiptAttemptCount]"
        sqlquery &= ",[BeaconFilterIntervalMode]"
        sqlquery &= ",[BeaconFilterIntervalTime]"
        sqlquery &= ",[IntervalGeo]"
        sqlquery &= ",[IntervalTime]"
        sqlquery &= ",[Positioning]"
        sqlquery &= ",[AutoCallAcceptance]"
        sqlquery &= ",[LifeCheckPrewarning]"
        sqlquery &= ",[LifeCheckManual]"
        sqlquery &= ",[SMSbeforeCall]"
        sqlquery &= ",[LeaveOnOnCharger]"
        sqlquery &= ",[TiltAlarmAngle]"
        sqlquery &= ",[NoMotionAlarmSensitivity])"
        sqlquery &= "VALUES"
        sqlquery &= "("
        sqlquery &= String.Format("{0}", Configuration_ID)
        sqlquery &= ",1"
        sqlquery &= String.Format(",{0}", SqlNumber(TimeLimitPositionAlarm))
        sqlquery &= String.Format(",{0}", SqlNumber(TimeLimitMoveAlarm))
        sqlquery &= String.Format(",{0}", SqlNumber(SignalToneCount))
        sqlquery &= String.Format(",{0}", SqlNumber(SensorTestInterval))
        sqlquery &= String.Format(",{0}", SqlNumber(TimeLimitNetLost))
        sqlquery &= String.Format(",{0}", SqlNumber(TimeLimitBlackKeyPress))
        sqlquery &= String.Format(",{0}", SqlNumber(LifeCheckMode))
        sqlquery &= String.Format(",{0}", SqlNumber(LifeCheckInterval))
        sqlquery &= ",''"
        sqlquery &= String.Format(",{0}", SqlNumber(BeaconSender))
        sqlquery &= String.Format(",{0}", SqlNumber(FernwirkModul))
        ' RemoveAlarm takes ResetPersonalAlarm, the second-to-last parameter, so parameter order
        ' and column order differ at this point.
        sqlquery &= String.Format(",{0}", SqlNumber(ResetPersonalAlarm))
        sqlquery &= ",120"
        sqlquery &= ",0"
        sqlquery &= ",0"
        sqlquery &= String.Format(",{0}", SqlNumber(FlagMessageBattery))
        ' The two beacon identifiers are always stored as quoted text, even when they look
        ' numeric, while the filter values after them go through SqlNumber.
        sqlquery &= String.Format(",'{0}'", EscapeSql(BeaconIdentification))
        sqlquery &= String.Format(",'{0}'", EscapeSql(BeaconIdToAccept))
        sqlquery &= String.Format(",{0}", SqlNumber(FilterBeaconGMT))
        sqlquery &= String.Format(",{0}", SqlNumber(FilterBeaconGEO))
        sqlquery &= String.Format(",{0}", SqlNumber(FilterBeaconGSO))
        sqlquery &= ",0"
        sqlquery &= String.Format(",{0}", SqlNumber(SMSReceiptWaitingTime))
        sqlquery &= String.Format(",{0}", SqlNumber(SMSReceiptAttemptCount))
        sqlquery &= ",0"
        sqlquery &= ",30"
        sqlquery &= String.Format(",{0}", SqlNumber(IntervalGeo))
        sqlquery &= String.Format(",{0}", SqlNumber(IntervalTime))
        sqlquery &= String.Format(",{0}", SqlNumber(Sensortest))   'Positioning
        sqlquery &= ",0"
        sqlquery &= String.Format(",{0}", SqlNumber(LifeCheckPrewarning))
        sqlquery &= String.Format(",{0}", SqlNumber(LifeCheckManual))
        sqlquery &= String.Format(",{0}", SqlNumber(SMSbeforeCall))
        sqlquery &= String.Format(",{0}", SqlNumber(LeaveOnOnCharger))
        sqlquery &= String.Format(",{0}", SqlNumber(TiltAlarmAngle))
        sqlquery &= String.Format(",{0}", SqlNumber(NoMotionAlarmSensitivity))
        sqlquery &= ")"

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return False
        Else
            '60s timeout
            Return True
        End If

    End Function

    ''' <summary>
    ''' Writes the GX row keyed by the configuration ID, the key that PhoneBookSlots later reference
    ''' as GX_ID. VoiceLang_ID goes in bare without SqlNumber; FileReadReady passes only the numbers
    ''' from its language mapping. TimeZoneIndex again comes from the named time zone row and is
    ''' NULL when that row is missing.
    ''' </summary>
    Private Function InsertIntoGX(ByVal Configuration_ID As String, ByVal FallDetectionMode As String, ByVal Damping As String, ByVal GprsApn As String, ByVal VoiceLang_ID As String, ByVal TimeoutPublicEmergency As String) As Boolean
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        sqlquery &= "INSERT INTO [dbo].[GX]"
        sqlquery &= "([GX_ID]"
        sqlquery &= ",[FallDetectionMode]"
        sqlquery &= ",[Damping]"
        sqlquery &= ",[TimeZoneIndex]"
        sqlquery &= ",[GprsApn]"
        sqlquery &= ",[VoiceLang_ID]"
        sqlquery &= ",[TimeoutPublicEmergency])"
        sqlquery &= "VALUES"
        sqlquery &= "("
        sqlquery &= String.Format("{0}", Configuration_ID)
        sqlquery &= String.Format(",{0}", SqlNumber(FallDetectionMode))
        sqlquery &= String.Format(",{0}", SqlNumber(Damping))
        sqlquery &= ",(SELECT TZ_ID FROM [dbo].[TimeZone] WHERE TZName='W. Europe Standard Time')"
        sqlquery &= String.Format(",'{0}'", EscapeSql(GprsApn))
        sqlquery &= String.Format(",{0}", VoiceLang_ID)
        sqlquery &= String.Format(",{0}", SqlNumber(TimeoutPublicEmergency))
        sqlquery &= ")"

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return False
        Else
            '60s timeout
            Return True
        End If

    End Function

    ''' <summary>
    ''' Writes an MC row keyed by the configuration ID using only fixed values: IF gets the text
    ''' '-1', IH empty text, and the other columns numbers.
    ''' </summary>
    Private Function InsertIntoMC(ByVal Configuration_ID As String) As Boolean
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        sqlquery &= "INSERT INTO [dbo].[MC]"
        sqlquery &= "([MC_ID]"
        sqlquery &= ",[VM]"
        sqlquery &= ",[VF]"
        sqlquery &= ",[IH]"
        sqlquery &= ",[IF]"
        sqlquery &= ",[IT]"
        sqlquery &= ",[TimeAlarmInterval]"
        sqlquery &= ",[PreWarningTime]"
        sqlquery &= ",[EmergencyPrewarning])"
        sqlquery &= "VALUES"
        sqlquery &= "("
        sqlquery &= String.Format("{0}", Configuration_ID)
        sqlquery &= ",8"
        sqlquery &= ",0"
        sqlquery &= ",''"
        sqlquery &= ",'-1'"
        sqlquery &= ",0"
        sqlquery &= ",0"
        sqlquery &= ",30"
        sqlquery &= ",0"
        sqlquery &= ")"

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return False
        Else
            '60s timeout
            Return True
        End If

    End Function

    ''' <summary>
    ''' Receives devId from FileReadReady and writes it to Device_ID, with the state chosen there as
    ''' DeviceStatus; both values go in bare, so they must be numeric text.
    ''' </summary>
    Private Function InsertIntoLastDeviceState(ByVal Configuration_ID As String, ByVal LifeCheckState As String) As Boolean
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        sqlquery &= String.Format("INSERT INTO [dbo].[LastDeviceState] ([Device_ID],[DeviceStatus]) VALUES ({0} , {1})", Configuration_ID, LifeCheckState)

        'execute SQL querry
        '& result
        Dim dt As DataTable = New DataTable
        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return False
        Else
            '60s timeout
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the PhoneList ID for PhoneNumber, adding a row when none matches and otherwise
    ''' overwriting the existing row's Remark. The ID is read back with a second SelectFromPhoneList
    ''' and taken from the first column, so that column must hold the ID. Returns "" when the write
    ''' fails or the second select finds nothing.
    ''' </summary>
    Private Function InsertIntoPhoneList(ByVal PhoneNumber As String, ByVal Remark As String) As String
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        Dim dt As DataTable = SelectFromPhoneList(PhoneNumber)
        Dim Phone_ID As String = ""

        If dt.Rows.Count > 0 Then
            ' SQL Server's = ignores trailing spaces, so "123 " can find the row stored for "123";
            ' the exact VB comparison then fails and the INSERT branch runs instead of the UPDATE.
            If dt.Rows(0).Item("Phone") = PhoneNumber Then
                sqlquery = String.Format("UPDATE [dbo].[PhoneList] SET [Remark] = '{0}' WHERE [Phone] = '{1}'", EscapeSql(Remark), EscapeSql(PhoneNumber))
            Else
                sqlquery = String.Format("INSERT INTO [dbo].[PhoneList] ([Phone],[Remark]) VALUES ('{0}','{1}')", EscapeSql(PhoneNumber), EscapeSql(Remark))
            End If
        Else
            sqlquery = String.Format("INSERT INTO [dbo].[PhoneList] ([Phone],[Remark]) VALUES ('{0}','{1}')", EscapeSql(PhoneNumber), EscapeSql(Remark))
        End If

        'execute SQL querry
        '& result
        Dim dt_exec As DataTable = New DataTable
        dt_exec = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return ""
        Else
            '60s timeout
            dt = SelectFromPhoneList(PhoneNumber)
            If dt.Rows.Count > 0 Then
                ' When several rows match, e.g. an old "123" row and a new "123 " row, Rows(0) is
                ' whichever one SQL Server returns first.
                Phone_ID = dt.Rows(0)(0)
            End If

            Return Phone_ID

        End If

    End Function

    ''' <summary>
    ''' Returns all PhoneList columns for rows matching the number as SQL Server compares it;
    ''' InsertIntoPhoneList reads Phone by name and the ID by position.
    ''' </summary>
    Private Function SelectFromPhoneList(ByVal PhoneNumber As String) As DataTable
        Dim dt As New DataTable
        Dim ReturnValue As DataTable
        Dim errcode As Integer = 0
        Dim sqlquery As String = ""

        sqlquery = String.Format("SELECT * FROM [dbo].[PhoneList] WHERE [Phone] = '{0}'", EscapeSql(PhoneNumber))

        'execute SQL querry
        '& result
        ReturnValue = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)

        Return ReturnValue

    End Function

    ''' <summary>
    ''' All seven values go in bare, so each must be numeric text; the four flags are "0" or "1"
    ''' from FileReadReady. The trailing SELECT finds the new PhoneBookSlots_ID by GX_ID, slot and
    ''' Phone_ID, a combination that is unique in a fresh configuration because each slot number is
    ''' used once per import. Returns "" on error or when nothing matches.
    ''' </summary>
    Private Function InsertIntoPhoneBookSlots(ByVal GX_ID As String, ByVal Slot As String, ByVal Phone_ID As String, ByVal SOS As String, ByVal Green As String, ByVal Black As String, ByVal LifeCheck As String) As String
        Dim errcode As Integer = 0
        Dim dt As New DataTable
        Dim retval As String = ""

        Dim sqlquery As String = "INSERT INTO [dbo].[PhoneBookSlots] ([GX_ID],[slot],[Phone_ID],[SOS],[Green],[Black],[LifeCheck]) "
        sqlquery &= String.Format("VALUES ({0},{1},{2},{3},{4},{5},{6}) ", GX_ID, Slot, Phone_ID, SOS, Green, Black, LifeCheck)
        sqlquery &= String.Format("SELECT [PhoneBookSlots_ID] FROM [dbo].[PhoneBookSlots] WHERE [GX_ID] = {0} AND [slot] = {1} AND [Phone_ID] = {2}", GX_ID, Slot, Phone_ID)

        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return ""
        Else
            '60s timeout
            If dt.Rows.Count > 0 Then
                retval = dt.Rows(0)(0)
            End If

            Return retval

        End If

    End Function

    ''' <summary>
    ''' Keys the SMS settings by the slot ID. TypeSMS is always quoted text, while Priority, LangID
    ''' and ConfigAllowed go through SqlNumber, so the "NULL" language from
    ''' ConvertSMSLangIDToWindoofLangID is stored as SQL NULL.
    ''' </summary>
    Private Function InsertIntoPhoneGXSMS(ByVal PhoneBookSMS_ID As String, ByVal Priority As String, ByVal TypeSMS As String, ByVal LangID As String, ByVal ConfigAllowed As String) As Boolean
        Dim errcode As Integer = 0
        Dim dt As New DataTable

        Dim sqlquery As String = "INSERT INTO [dbo].[PhoneGXSMS] ([PhoneBookSMS_ID],[Priority],[TypeSMS],[LangID],[ConfigAllowed]) "
        sqlquery &= String.Format("VALUES ({0},{1},'{2}',{3},{4})", PhoneBookSMS_ID, SqlNumber(Priority), EscapeSql(TypeSMS), SqlNumber(LangID), SqlNumber(ConfigAllowed))

        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Keys the voice settings by the slot ID; all three values pass through SqlNumber, so numbers
    ''' stay bare and any other text is quoted.
    ''' </summary>
    Private Function InsertIntoPhoneGXVoice(ByVal PhoneBookVoice_ID As String, ByVal AutoAnswer As String, ByVal Center As String, ByVal EmergencyCallPriority As String) As Boolean
        Dim errcode As Integer = 0
        Dim dt As New DataTable

        Dim sqlquery As String = "INSERT INTO [dbo].[PhoneGXVoice] ([PhoneBookVoice_ID],[AutoAnswer],[Center],[EmergencyCallPriority]) "
        sqlquery &= String.Format("VALUES ({0},{1},{2},{3})", PhoneBookVoice_ID, SqlNumber(AutoAnswer), SqlNumber(Center), SqlNumber(EmergencyCallPriority))

        dt = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sqlerror
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Fills the list with the NE1 value of every Device row, one entry per row, duplicates
    ''' included; InsertIntoDevice puts the own number there. The Boolean result is not seen by the
    ''' event, so a query error shows only as an empty list.
    ''' </summary>
    Private Function CbxExistingDevices_DropDown(sender As Object, e As EventArgs) As Object Handles CbxExistingDevices.DropDown
        Dim ExecResult As DataTable = New DataTable
        Dim ErrCode As Integer = 0
        Dim DeviceSerialnumber As String = ""

        CbxExistingDevices.Items.Clear()
        ExecResult = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, "SELECT NE1 FROM [dbo].[Device]", 60, ErrCode)
        If ErrCode <> 0 Then
            'Got error from DB
            Return False
        End If

        If ExecResult.Rows.Count > 0 Then
            For Each row As DataRow In ExecResult.Rows
                CbxExistingDevices.Items.Add(row("NE1"))
            Next
        End If

        Return True

    End Function

    ''' <summary>
    ''' Deletes every Device row whose NE1 equals the box text, so a number imported twice loses
    ''' both rows, and an empty box matches only rows whose NE1 is empty. Clearing the list
    ''' afterwards makes the next drop-down reload it from the database.
    ''' </summary>
    Private Sub BtnDeleteDevice_Click(sender As Object, e As EventArgs) Handles BtnDeleteDevice.Click
        Dim SerialNumber As String = CbxExistingDevices.Text
        Dim DeletedRows As Integer

        DeletedRows = MyMSSQLClass.ExecuteSQLCommandWithIntResult(csb, String.Format("DELETE FROM [dbo].[Device] WHERE NE1='{0}';", EscapeSql(SerialNumber)), 60)
        MessageBox.Show(String.Format("{0} Device(s) deleted from Database.", DeletedRows))

        CbxExistingDevices.Items.Clear()
        CbxExistingDevices.Text = ""

    End Sub

    ''' <summary>
    ''' Adds the time zone row that InsertIntoDevice and InsertIntoGX look up by TZName, with the
    ''' values written exactly as listed. The call's result is ignored, so if this insert fails
    ''' those lookups simply yield NULL.
    ''' </summary>
    Private Sub InsertDefaultTimeZone()
        Dim sqlquery As String
        sqlquery = ""

        sqlquery &= "    INSERT INTO [dbo].[TimeZone]"
        sqlquery &= "   ("
        sqlquery &= "   [Bias]"
        sqlquery &= "   ,[StandardBias]"
        sqlquery &= "   ,[DaylightBias]"
        sqlquery &= "   ,[DaylightMonth]"
        sqlquery &= "   ,[DaylightWeek]"
        sqlquery &= "   ,[DaylightDayOfWeek]"
        sqlquery &= "   ,[DaylightHour]"
        sqlquery &= "   ,[DaylightMinute]"
        sqlquery &= "   ,[StandardMonth]"
        sqlquery &= "   ,[StandardWeek]"
        sqlquery &= "   ,[StandardDayOfWeek]"
        sqlquery &= "   ,[StandardHour]"
        sqlquery &= "   ,[StandardMinute]"
        sqlquery &= "   ,[TZName])"
        sqlquery &= " VALUES"
        sqlquery &= "   ("
        sqlquery &= "   -60"
        sqlquery &= "   ,0"
        sqlquery &= "   ,-60"
        sqlquery &= "   ,3"
        sqlquery &= "   ,5"
        sqlquery &= "   ,0"
        sqlquery &= "   ,2"
        sqlquery &= "   ,0"
        sqlquery &= "   ,10"
        sqlquery &= "   ,5"
        sqlquery &= "   ,0"
        sqlquery &= "   ,3"
        sqlquery &= "   ,0"
        sqlquery &= "   ,'W. Europe Standard Time')"

        MyMSSQLClass.ExecuteSQLCommandWithIntResult(csb, sqlquery, 60)

    End Sub

    ''' <summary>
    ''' Returns the TZ_ID of the first 'W. Europe Standard Time' row as text, or "" when there is no
    ''' such row or the query fails; FileReadReady uses it only to decide whether to call
    ''' InsertDefaultTimeZone.
    ''' </summary>
    Private Function GetDefaultTZID() As String
        Dim dt_recordid As DataTable = New DataTable
        Dim errcode As Integer = 0
        Dim recordid As String = ""
        Dim sqlquery As String = "SELECT TZ_ID FROM [dbo].[TimeZone] WHERE TZName='W. Europe Standard Time'"

        dt_recordid = MyMSSQLClass.ExecuteSQLCommandWithDataTableResult(csb, sqlquery, 60, errcode)
        If errcode <> 0 Then
            'sql-error
            Return ""
        Else
            'sql-success
            If dt_recordid.Rows.Count > 0 Then
                'record id found
                recordid = dt_recordid.Rows(0)(0)
            End If

            Return recordid

        End If

    End Function

End Class
