Imports System.Reflection
Imports System.Windows.Forms
Imports Handset_Config

''' <summary>
''' HandsetConfig's jobs on files, the PDF sheet, the rule check, the alarm routing and the update check,
''' run in-process on the form's default instance (the one FileOperations and BGCheck reach, FormHost) through
''' its menu items and controls. A timer on the form's thread puts the path into each file dialog and answers
''' each message box, keeping "caption|text" of the boxes in Boxes.
''' </summary>
Public Class HandsetConfigFileJobTests

    ''' <summary>
    ''' Set by OnForm before each job. Ctl, Snapshot and the drop call read the form through it, so
    ''' they work only inside a job passed to OnForm.
    ''' </summary>
    Private TheForm As MainForm
    ''' <summary>
    ''' Answer appends each message box it meets here as "caption|text". The update test clears it
    ''' before every check and reads it afterwards.
    ''' </summary>
    Private ReadOnly Boxes As New List(Of String)
    ''' <summary>
    ''' UseMenu queues file paths here, and Answer takes one for each file dialog, in the order the
    ''' dialogs open. If a dialog opens while the queue is empty, Dequeue throws on that timer tick.
    ''' </summary>
    Private ReadOnly Paths As New Queue(Of String)
    ''' <summary>
    ''' When True, Answer presses a box's AcceptButton. When False, it closes the box instead; the
    ''' update test does this so that its offer to update is not pressed.
    ''' </summary>
    Private Accept As Boolean = True
    ''' <summary>
    ''' The folder that holds saved files and that the update test's HTTP server serves. xUnit
    ''' builds a new instance of the class for each test, so each test gets its own folder.
    ''' </summary>
    Private ReadOnly Folder As String = NewHome()
    ''' <summary>
    ''' Reads the program's own resource strings, so the asserts compare against exactly the text
    ''' the program shows.
    ''' </summary>
    Private Shared ReadOnly Texts As New Resources.ResourceManager("Handset_Config.Resources", GetType(MainForm).Assembly)

    ''' <summary>
    ''' The test saves, resets, loads through the menu, resets again and loads by a drop. Each load
    ''' must restore the snapshot taken right after saving.
    ''' </summary>
    <Fact>
    Public Sub SavedConfigurationLoadsBackFromTheMenuAndByDropping()
        OnForm(Sub()
                   ' The form is one shared default instance across all tests, so a reset first
                   ' keeps values from earlier tests out of this one.
                   UseMenu("ResetAllToDefaultToolStripMenuItem")
                   Ctl("txtDeviceName").Text = "Van 7"
                   Ctl("TxtConfigDestinationNumber").Text = "+491701234567"
                   Ctl("TxtDeviceSerialNumber").Text = "GX4711000123"
                   Ctl("TXTPhonebookVoiceSlot1").Text = "+4930123456"
                   Ctl("UpDownPosDownAlarm").Value = 40
                   Ctl("ChkCenter1").Checked = True
                   Ctl("CbxSMSType1").SelectedIndex = 3
                   Ctl("txtNotes").Text = "kept"
                   Dim file = Path.Combine(Folder, "saved.xml")
                   ' Answer types this path into the save dialog. Before it does, it keeps the
                   ' name the dialog proposed in SuggestedName.
                   UseMenu("SaveConfigToolStripMenuItem", file)
                   Dim saved = Snapshot()
                   ' The proposed name is eight digits, an underscore, six digits, then
                   ' destination number, serial number and device name joined by underscores, with
                   ' ".xml" at the end.
                   Assert.Matches("^\d{8}_\d{6}_\+491701234567_GX4711000123_Van 7\.xml$", SuggestedName)

                   UseMenu("ResetAllToDefaultToolStripMenuItem")
                   ' Proves the reset changed the form, so the load check below cannot pass with
                   ' nothing loaded.
                   Assert.NotEqual("Van 7", Ctl("txtDeviceName").Text)
                   UseMenu("LoadConfigToolStripMenuItem", file)
                   Assert.Equal(Of String)(saved, Snapshot())

                   UseMenu("ResetAllToDefaultToolStripMenuItem")
                   ' A drop carrying one path in FileDrop format, the shape a file dragged from a
                   ' file manager has. Coordinates and key state are zero.
                   Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, 0, 0, DragDropEffects.All, DragDropEffects.All)
                   ' OnDragDrop is protected on Form, so it is invoked by reflection. This makes
                   ' the form raise DragDrop to the program's handler without a real drag.
                   GetType(Form).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(TheForm, {drop})
                   Assert.Equal(Of String)(saved, Snapshot())
               End Sub)
    End Sub

    <Fact>
    Public Sub PdfSheetHoldsTheConfiguredValues()
        ' Text as WinAnsi strings, so the sheet's page content can be searched for the values.
        PdfSharp.Fonts.GlobalFontSettings.DefaultFontEncoding = PdfSharp.Pdf.PdfFontEncoding.WinAnsi
        OnForm(Sub()
                   Ctl("txtDeviceName").Text = "Van 7"
                   Ctl("TxtConfigDestinationNumber").Text = "+491701234567"
                   Ctl("TxtDeviceSerialNumber").Text = "GX4711000123"
                   Ctl("ChkUseAdvPhonebook").Checked = True
                   Dim file = Path.Combine(Folder, "sheet.pdf")
                   UseMenu("SavePDFToolStripMenuItem", file)

                   Dim text = ""
                   ' Import mode opens the pages for reading. Each page's content streams are
                   ' merged and unfiltered, so the text operators appear as literal strings.
                   For Each page As PdfSharp.Pdf.PdfPage In PdfSharp.Pdf.IO.PdfReader.Open(file, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).Pages
                       ' iso-8859-1 maps each byte to one character, so the WinAnsi bytes of the
                       ' values survive into the searched string.
                       text &= System.Text.Encoding.GetEncoding("iso-8859-1").GetString(page.Contents.CreateSingleContent().Stream.UnfilteredValue)
                   Next
                   ' The values appear inside PDF string literals, hence the parentheses around
                   ' each expected label and value.
                   Assert.Contains("(Device's own phone number : +491701234567)", text)
                   Assert.Contains("(Device's own name : Van 7)", text)
                   Assert.Contains("(Serial number : GX4711000123)", text)
                   ' The success box has an empty caption, so its entry is "|" followed by the
                   ' text.
                   Assert.Contains("|" & Texts.GetString("strWriteSuccessful"), Boxes)
               End Sub)
    End Sub

    ''' <summary>
    ''' With the rule check on, each change to a control evaluates the rules again. The send button
    ''' stays disabled while a rule is broken.
    ''' </summary>
    <Fact>
    Public Sub RuleCheckFlagsABreakingConfigurationAndPassesAKeepingOne()
        OnForm(Sub()
                   UseMenu("ResetAllToDefaultToolStripMenuItem")
                   Ctl("ChkBGRules").Checked = True
                   ' Straight after a reset with rules on, the defaults already break a rule, so
                   ' sending is blocked.
                   Assert.False(Ctl("BtnSendConfig").Enabled)

                   ' A configuration that keeps every rule.
                   Ctl("TxtConfigDestinationNumber").Text = "+491701234567"
                   Ctl("UpDownPosDownAlarm").Value = 30
                   Ctl("ChkSwitchOnWithRedButton").Checked = True
                   Ctl("CbxSensorTest").SelectedIndex = 1
                   Ctl("chkBeaconBatLowWarning").Checked = True
                   Ctl("NumUpDownIntervalSensortest").Value = 12
                   Ctl("cbxResetAlarm").SelectedIndex = 3
                   Ctl("UpDownNumberOfRetries").Value = 99
                   Ctl("UpDownRetryDelay").Value = 60
                   Ctl("cbxLifeCheckMode").SelectedIndex = 1
                   Ctl("UpDownLifeCheckInterval").Value = 30
                   Ctl("chkSwitchOnSMS").Checked = True
                   Ctl("chkSwitchOffSMS").Checked = True
                   Ctl("TXTPhonebookVoiceSlot1").Text = "+4930123456"
                   Ctl("UpDownPrioVoice1").Value = 1
                   Ctl("ChkCenter1").Checked = True
                   Ctl("ChkAutoanswer1").Checked = True
                   Ctl("UpDownPrioSMS1").Value = 1
                   Ctl("CbxSMSType1").SelectedIndex = 3
                   ' Only with all the values above set do the hints show the no-violation text
                   ' and the send button become enabled.
                   Assert.Equal(Texts.GetString("strBGnoViolationFound"), Ctl("TxtBGViolationHints").Text)
                   Assert.True(Ctl("BtnSendConfig").Enabled)
                   Assert.NotEqual(Drawing.Color.Red, Ctl("UpDownNumberOfRetries").BackColor)

                   ' One broken rule: fewer alarm retries.
                   Ctl("UpDownNumberOfRetries").Value = 5
                   ' The hints then hold just this rule's message. Trim drops the surrounding
                   ' whitespace the text box keeps.
                   Assert.Equal(Texts.GetString("strBGNumberOfRetries"), Ctl("TxtBGViolationHints").Text.Trim())
                   Assert.Equal(Drawing.Color.Red, Ctl("UpDownNumberOfRetries").BackColor)
                   Assert.False(Ctl("BtnSendConfig").Enabled)

                   ' Turning the check off empties the hints and enables sending whatever the
                   ' values are.
                   Ctl("ChkBGRules").Checked = False
                   Assert.True(Ctl("BtnSendConfig").Enabled)
                   Assert.Equal("", Ctl("TxtBGViolationHints").Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub AlarmRoutingShowsAndChangesEachDestinationsReasonsAndMinimalMaximalSetThem()
        OnForm(Sub()
                   UseMenu("ResetAllToDefaultToolStripMenuItem")
                   Ctl("TabControl1").SelectedTab = Ctl("TabAlarmRouting")
                   ' Alarm reasons are decimal strings of bit masks, which is why the second one
                   ' is read as a Long for the Xor below.
                   Dim first = TheForm.KXC1Out.AlarmReason1
                   Dim second = CLng(TheForm.KXC1Out.AlarmReason2)
                   ' Index 1 selects the second destination, whose boxes show and edit
                   ' AlarmReason2.
                   Ctl("ListBox1").SelectedIndex = 1
                   Dim green = Ctl("ChkRouteGreenButton").Checked
                   Ctl("ChkRouteGreenButton").Checked = Not green
                   ' Toggling the green-button box flips only the bit of value 64 in AlarmReason2
                   ' and leaves AlarmReason1 untouched.
                   Assert.Equal(second Xor 64, CLng(TheForm.KXC1Out.AlarmReason2))
                   Assert.Equal(first, TheForm.KXC1Out.AlarmReason1)
                   Ctl("ListBox1").SelectedIndex = 0
                   ' Switching destinations reloads the boxes from each destination's own value,
                   ' so the change shows only for index 1.
                   Assert.Equal(green, Ctl("ChkRouteGreenButton").Checked)
                   Ctl("ListBox1").SelectedIndex = 1
                   Assert.Equal(Not green, Ctl("ChkRouteGreenButton").Checked)

                   ' Minimal writes one and the same value into all 19 reasons spread over KXC1Out
                   ' and KXC2Out.
                   Ctl("BtnAlarmRoutingMinimal").PerformClick()
                   Dim c1 = TheForm.KXC1Out, c2 = TheForm.KXC2Out
                   Assert.All({c1.AlarmReason1, c1.AlarmReason2, c1.AlarmReason3, c1.AlarmReason4, c1.AlarmReason5, c1.AlarmReason6, c1.AlarmReason7,
                               c1.AlarmReason8, c1.AlarmReason9, c1.AlarmReason10, c2.AlarmReason11, c2.AlarmReason12, c2.AlarmReason13, c2.AlarmReason14,
                               c2.AlarmReason15, c2.AlarmReason16, c2.AlarmReasonHTTP, c2.AlarmReasonTCP, c2.AlarmReasonISM}, Sub(r) Assert.Equal("11009794", r))
                   ' Maximal changes AlarmReason1, while AlarmReason2 keeps the value Minimal gave
                   ' it.
                   Ctl("BtnAlarmRoutingMaximal").PerformClick()
                   Assert.Equal("535297998", c1.AlarmReason1)
                   Assert.Equal("11009794", c1.AlarmReason2)

                   ' A reason bit with no box (bit 0) stays when the destinations are only looked at.
                   c1.AlarmReason2 = "11009795"
                   ' The value set above is the previous one plus 1, so only bit 0 differs.
                   ' Selecting away and back writes the boxes' state back without clearing that
                   ' bit.
                   Ctl("ListBox1").SelectedIndex = 0
                   Ctl("ListBox1").SelectedIndex = 1
                   Assert.Equal("11009795", c1.AlarmReason2)
               End Sub)
    End Sub

    <Fact>
    Public Sub UpdateCheckTellsANewerVersionFromAnEqualOneAndReportsAnUnreachableServer()
        ' Python's http.server serves Folder on loopback at a free port, so the program's update
        ' check has something to fetch.
        Dim port = FreePort()
        Dim info As New ProcessStartInfo("python3", $"-m http.server {port} --bind 127.0.0.1 --directory ""{Folder}""")
        info.UseShellExecute = False
        Dim server = Process.Start(info)
        Try
            OnForm(Sub()
                       ' The program's own address is a constant; the check is asked for the same file here.
                       Dim update = GetType(MainForm).GetProperty("AutoUpdate", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(TheForm)
                       ' Each call rewrites the version file, clears Boxes, starts a check and
                       ' pumps messages until a box appears or 20 s pass. It returns the caption
                       ' of the only box, and Single throws if there is none or more than one.
                       Dim check = Function(version As String)
                                       File.WriteAllText(Path.Combine(Folder, "ShaloshConfigVersionInfo.txt"), $"Version={version};Text1=a;Text2=b;Text3=c;Text4=d;Text5=e" & vbLf)
                                       Boxes.Clear()
                                       update.DoCheckForUpdate($"http://127.0.0.1:{port}/ShaloshConfigVersionInfo.txt")
                                       Dim until = Date.Now.AddSeconds(20)
                                       Do While Boxes.Count = 0 AndAlso Date.Now < until
                                           ' This code runs on the UI thread, so the answering
                                           ' timer's ticks and the check's result reach the form
                                           ' only through DoEvents.
                                           Application.DoEvents()
                                           Threading.Thread.Sleep(50)
                                       Loop
                                       Return Boxes.Single().Split("|"c)(0)
                                   End Function
                       ' The answer for a newer version is a question, and closing it keeps it
                       ' from being accepted.
                       Accept = False
                       Dim waitForServer = Date.Now.AddSeconds(10)
                       ' Retries for up to 10 s while the check reports "Error!", covering the
                       ' time the server process needs before it listens.
                       Do While check(MainForm.AutoUpdateVersion.ToString()) = "Error!" AndAlso Date.Now < waitForServer
                       Loop
                       ' An equal version gives the no-update caption, and version plus one gives
                       ' the question caption.
                       Assert.Equal(Texts.GetString("strNoUpdateAvailable"), check(MainForm.AutoUpdateVersion.ToString()))
                       Assert.Equal(Texts.GetString("strDoYouWantToUpdate"), check((MainForm.AutoUpdateVersion + 1).ToString()))
                       server.Kill()
                       ' Waiting for the exit makes sure the port no longer answers before the
                       ' final check, which must then report "Error!".
                       server.WaitForExit()
                       Assert.Equal("Error!", check(MainForm.AutoUpdateVersion.ToString()))
                   End Sub)
        Finally
            ' Covers a failure before the in-test Kill, so no server process outlives the test.
            If Not server.HasExited Then server.Kill()
        End Try
    End Sub

    ''' <summary>Runs a job on the form's UI thread (FormHost), with a timer of that thread answering the dialogs.</summary>
    Private Sub OnForm(job As Action)
        ' FormHost starts the form on its first call. TheForm must be set before the job runs,
        ' because Ctl reads it.
        TheForm = FormHost.MainForm()
        OnUi(Sub()
                 ' A Windows Forms timer ticks on the thread that runs its message loop. The job's
                 ' modal dialogs run nested loops there, so Answer still gets ticks while they are
                 ' open. Disposing the timer after the job stops it from answering later tests'
                 ' boxes.
                 Using answerer As New Windows.Forms.Timer With {.Interval = 100}
                     AddHandler answerer.Tick, AddressOf Answer
                     answerer.Start()
                     job()
                 End Using
             End Sub)
    End Sub

    ''' <summary>
    ''' The file name the last file dialog proposed, read before Answer overwrote it.
    ''' </summary>
    Private SuggestedName As String = ""

    Private Sub Answer(sender As Object, e As EventArgs)
        ' ToList copies the list first, because clicking a button closes forms and changes
        ' OpenForms during the loop.
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            If open.GetType().Name = "DialogForm" AndAlso open.Visible Then ' Mono's file dialog; its file name box is the editable combo
                Dim name = All(open).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                SuggestedName = name.Text
                name.Text = Paths.Dequeue()
                CType(open.AcceptButton, Button).PerformClick()
            ElseIf open.GetType().Name = "MessageBoxForm" AndAlso open.Visible Then
                ' The caption is the form's Text. The message itself is only in Mono's private
                ' msgbox_text field, which is read by reflection.
                Boxes.Add(open.Text & "|" & open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                If Accept Then CType(open.AcceptButton, Button).PerformClick() Else open.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' The paths are queued before the click because the dialog opens inside PerformClick. DoEvents
    ''' then lets the messages the click left pending run before the caller asserts.
    ''' </summary>
    Private Sub UseMenu(item As String, ParamArray files As String())
        For Each f In files
            Paths.Enqueue(f)
        Next
        Ctl(item).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Returns Object so that callers can set Text, Value, Checked or SelectedIndex late-bound.
    ''' Each control is read through the form's property of that name.
    ''' </summary>
    Private Function Ctl(name As String) As Object
        Return GetType(MainForm).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(TheForm)
    End Function

    ''' <summary>Every input of the form as "name=value", in the form's order, but the acknowledged-block ticks and
    ''' the list of handsets in radio range, which a load sets back by design.</summary>
    Private Function Snapshot() As List(Of String)
        ' Controls come in All's order. A combo box gives its index and text run together, such as
        ' "CbxSMSType1=3" followed by the item text. Controls of other types map to Nothing and
        ' are dropped.
        Return All(TheForm).Where(Function(c) Not c.Name.StartsWith("ChkProgress") AndAlso c.Name <> "CbxSearchForHandsetViaISM").Select(Function(c) If(TypeOf c Is TextBoxBase, c.Name & "=" & c.Text,
                                             If(TypeOf c Is NumericUpDown, c.Name & "=" & CType(c, NumericUpDown).Value,
                                             If(TypeOf c Is CheckBox, c.Name & "=" & CType(c, CheckBox).Checked,
                                             If(TypeOf c Is ComboBox, c.Name & "=" & CType(c, ComboBox).SelectedIndex & CType(c, ComboBox).Text, Nothing))))).
            Where(Function(v) v IsNot Nothing).ToList()
    End Function

    ''' <summary>
    ''' Pre-order and recursive: each child is followed by all its descendants, and the parent
    ''' itself is not included.
    ''' </summary>
    Private Shared Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

End Class
