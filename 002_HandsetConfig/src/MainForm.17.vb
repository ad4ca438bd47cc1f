' Keeps the settings fields and the handset phonebook grid in step with the form's outgoing
' configuration records. The network text boxes copy their text into shared fields and persist it
' with SaveSetting under myAppname and "Settings"; the stick address also rebuilds three update
' URLs. Each of the 16 voice phonebook boxes writes its number into one of three records by slot
' range (1–6 into KXP1Out, 7–12 into KXP7Out, 13–16 into KXP13Out). It also mirrors the text into
' the SMS and voice-box columns and resets the slot's options when emptied. The autoanswer and
' center check boxes write 0 or 1 into KXFOut, and every handler ends by calling
' SetKXAckOrUnackInvoker with False for the record types it touched.
Imports System.Net.Http
Imports System.Net.Mail

Imports System.IO.Ports

Imports Modem
Imports System.Management

Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Imports CT20.CT20MessageDataClass
Imports CT20.CT20TableDataClass

Imports MDI.GlobalMDISettings

Imports ISMMenu


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the browser form on the stick's web page, built from the same protocol prefix and
    ''' address as the update URLs below.
    ''' </summary>
    Private Sub BtnOpenWebbrowser_Click(sender As Object, e As EventArgs) Handles ISMWebBrowserMenuItem.Click
        If FormWebBrowser.Enabled Then
        End If
        ' The address is plain concatenation of httpprotocol and ISMStickIP with nothing inserted
        ' between them. It uses whatever TxtISMStickIP_TextChanged last stored.
        FormWebBrowser.SetWebAddress(String.Format("{0}{1}", httpprotocol, ISMStickIP))
        FormWebBrowser.Show()
    End Sub
    ''' <summary>
    ''' TextChanged fires on every keystroke and on programmatic assignment. The setting is
    ''' therefore saved and all three URLs rebuilt for each partial value typed, and nothing here
    ''' checks that the text is a valid address.
    ''' </summary>
    Private Sub TxtISMStickIP_TextChanged(sender As Object, e As EventArgs) Handles TxtISMStickIP.TextChanged
        ISMStickIP = TxtISMStickIP.Text
        SaveSetting(myAppname, "Settings", "ISMStickIP", ISMStickIP)

        Configurl = String.Format("{0}{1}/UpdateHandsetsConfig", httpprotocol, ISMStickIP)
        Configreadbackurl = String.Format("{0}{1}/UpdateHandsetsReadConfig", httpprotocol, ISMStickIP)
        Handsetupdateurl = String.Format("{0}{1}/UpdateHandsets", httpprotocol, ISMStickIP)
    End Sub
    ''' <summary>
    ''' Stores the service stick host name both in the shared field and in saved settings, on every
    ''' keystroke and without validation.
    ''' </summary>
    Private Sub TxtServiceStickDriverHostname_TextChanged(sender As Object, e As EventArgs) Handles TxtServiceStickDriverHostname.TextChanged
        ServiceStickHostName = TxtServiceStickDriverHostname.Text
        SaveSetting(myAppname, "Settings", "ServiceStickHostName", TxtServiceStickDriverHostname.Text)
    End Sub
    Private Sub TxtServiceStickDriverPort_TextChanged(sender As Object, e As EventArgs) Handles TxtServiceStickDriverPort.TextChanged
        ' The port is taken as the raw text of the box with no numeric check here. Whatever is
        ' typed, including an empty or non-numeric value, is assigned and saved as is.
        ServiceStickTCPPort = TxtServiceStickDriverPort.Text
        SaveSetting(myAppname, "Settings", "ServiceStickTCPPort", TxtServiceStickDriverPort.Text)
    End Sub
    ''' <summary>
    ''' One handler serves all 16 voice phonebook boxes and tells them apart by control name. Each
    ''' slot's number goes into the record covering its range, its text is copied to the matching
    ''' SMS and voice-box slot boxes, and an emptied slot has its options reset.
    ''' </summary>
    Private Sub PhonebookVoiceTextboxChanged(sender As Object, e As EventArgs) Handles TXTPhonebookVoiceSlot1.TextChanged, TXTPhonebookVoiceSlot2.TextChanged, TXTPhonebookVoiceSlot3.TextChanged, TXTPhonebookVoiceSlot4.TextChanged, TXTPhonebookVoiceSlot5.TextChanged, TXTPhonebookVoiceSlot6.TextChanged, TXTPhonebookVoiceSlot7.TextChanged, TXTPhonebookVoiceSlot8.TextChanged, TXTPhonebookVoiceSlot9.TextChanged, TXTPhonebookVoiceSlot10.TextChanged, TXTPhonebookVoiceSlot11.TextChanged, TXTPhonebookVoiceSlot12.TextChanged, TXTPhonebookVoiceSlot13.TextChanged, TXTPhonebookVoiceSlot14.TextChanged, TXTPhonebookVoiceSlot15.TextChanged, TXTPhonebookVoiceSlot16.TextChanged
        ' An empty box is stored in the record as "%" rather than as an empty string. The mirrored
        ' SMS and voice-box boxes still receive the real, possibly empty, text.
        Dim s As String = ""
        Dim t As TextBox
        ' The cast relies on the Handles list containing only TextBox events; any other sender
        ' would fail at this assignment.
        t = sender
        If t.Text = "" Then
            s = "%"
        Else
            s = t.Text
        End If
        ' Slots are matched by the control's Name string, so renaming a box in the designer leaves
        ' it unmatched. With no Case Else, such a box stores nothing, but the three calls after
        ' the Select still run.
        Select Case t.Name
            Case "TXTPhonebookVoiceSlot1"
                ' Slots 1 to 6 all write into KXP1Out, each into its own PhoneNumber property.
                KXP1Out.PhoneNumber1 = s
                ' Assigning these boxes raises their own TextChanged events, so the SMS and
                ' voice-box columns always show the same number as the voice column.
                TXTPhonebookSMSSlot1.Text = t.Text
                TXTPhonebookVoiceBoxSlot1.Text = t.Text
                ' Clearing a number also clears the slot's flags, priorities and SMS choices; a
                ' type or language list with no items would fail at SelectedIndex = 0. Unchecking
                ' the autoanswer or center box raises the CheckedChanged handlers below only if it
                ' was checked. Those handlers then write 0 for this slot into KXFOut and call
                ' SetKXAckOrUnackInvoker for KXF.
                If t.Text = "" Then
                    ChkAutoanswer1.Checked = False
                    ChkCenter1.Checked = False
                    UpDownPrioVoice1.Value = 0
                    ChkGreenButton1.Checked = False
                    ChkBlackButton1.Checked = False
                    ChkSOS1.Checked = False
                    ChkLifecheck1.Checked = False
                    UpDownPrioSMS1.Value = 0
                    CbxSMSType1.SelectedIndex = 0
                    CbxSMSLang1.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot2"
                KXP1Out.PhoneNumber2 = s
                TXTPhonebookSMSSlot2.Text = t.Text
                TXTPhonebookVoiceBoxSlot2.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer2.Checked = False
                    ChkCenter2.Checked = False
                    UpDownPrioVoice2.Value = 0
                    ChkGreenButton2.Checked = False
                    ChkBlackButton2.Checked = False
                    ChkSOS2.Checked = False
                    ChkLifecheck2.Checked = False
                    UpDownPrioSMS2.Value = 0
                    CbxSMSType2.SelectedIndex = 0
                    CbxSMSLang2.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot3"
                KXP1Out.PhoneNumber3 = s
                TXTPhonebookSMSSlot3.Text = t.Text
                TXTPhonebookVoiceBoxSlot3.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer3.Checked = False
                    ChkCenter3.Checked = False
                    UpDownPrioVoice3.Value = 0
                    ChkGreenButton3.Checked = False
                    ChkBlackButton3.Checked = False
                    ChkSOS3.Checked = False
                    ChkLifecheck3.Checked = False
                    UpDownPrioSMS3.Value = 0
                    CbxSMSType3.SelectedIndex = 0
                    CbxSMSLang3.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot4"
                KXP1Out.PhoneNumber4 = s
                TXTPhonebookSMSSlot4.Text = t.Text
                TXTPhonebookVoiceBoxSlot4.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer4.Checked = False
                    ChkCenter4.Checked = False
                    UpDownPrioVoice4.Value = 0
                    ChkGreenButton4.Checked = False
                    ChkBlackButton4.Checked = False
                    ChkSOS4.Checked = False
                    ChkLifecheck4.Checked = False
                    UpDownPrioSMS4.Value = 0
                    CbxSMSType4.SelectedIndex = 0
                    CbxSMSLang4.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot5"
                KXP1Out.PhoneNumber5 = s
                TXTPhonebookSMSSlot5.Text = t.Text
                TXTPhonebookVoiceBoxSlot5.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer5.Checked = False
                    ChkCenter5.Checked = False
                    UpDownPrioVoice5.Value = 0
                    ChkGreenButton5.Checked = False
                    ChkBlackButton5.Checked = False
                    ChkSOS5.Checked = False
                    ChkLifecheck5.Checked = False
                    UpDownPrioSMS5.Value = 0
                    CbxSMSType5.SelectedIndex = 0
                    CbxSMSLang5.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot6"
                KXP1Out.PhoneNumber6 = s
                TXTPhonebookSMSSlot6.Text = t.Text
                TXTPhonebookVoiceBoxSlot6.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer6.Checked = False
                    ChkCenter6.Checked = False
                    UpDownPrioVoice6.Value = 0
                    ChkGreenButton6.Checked = False
                    ChkBlackButton6.Checked = False
                    ChkSOS6.Checked = False
                    ChkLifecheck6.Checked = False
                    UpDownPrioSMS6.Value = 0
                    CbxSMSType6.SelectedIndex = 0
                    CbxSMSLang6.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot7"
                ' Slots 7 to 12 write into KXP7Out instead of KXP1Out.
                KXP7Out.PhoneNumber7 = s
                TXTPhonebookSMSSlot7.Text = t.Text
                TXTPhonebookVoiceBoxSlot7.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer7.Checked = False
                    ChkCenter7.Checked = False
                    UpDownPrioVoice7.Value = 0
                    ChkGreenButton7.Checked = False
                    ChkBlackButton7.Checked = False
                    ChkSOS7.Checked = False
                    ChkLifecheck7.Checked = False
                    UpDownPrioSMS7.Value = 0
                    CbxSMSType7.SelectedIndex = 0
                    CbxSMSLang7.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot8"
                KXP7Out.PhoneNumber8 = s
                TXTPhonebookSMSSlot8.Text = t.Text
                TXTPhonebookVoiceBoxSlot8.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer8.Checked = False
                    ChkCenter8.Checked = False
                    UpDownPrioVoice8.Value = 0
                    ChkGreenButton8.Checked = False
                    ChkBlackButton8.Checked = False
                    ChkSOS8.Checked = False
                    ChkLifecheck8.Checked = False
                    UpDownPrioSMS8.Value = 0
                    CbxSMSType8.SelectedIndex = 0
                    CbxSMSLang8.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot9"
                KXP7Out.PhoneNumber9 = s
                TXTPhonebookSMSSlot9.Text = t.Text
                TXTPhonebookVoiceBoxSlot9.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer9.Checked = False
                    ChkCenter9.Checked = False
                    UpDownPrioVoice9.Value = 0
                    ChkGreenButton9.Checked = False
                    ChkBlackButton9.Checked = False
                    ChkSOS9.Checked = False
                    ChkLifecheck9.Checked = False
                    UpDownPrioSMS9.Value = 0
                    CbxSMSType9.SelectedIndex = 0
                    CbxSMSLang9.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot10"
                KXP7Out.PhoneNumber10 = s
                TXTPhonebookSMSSlot10.Text = t.Text
                TXTPhonebookVoiceBoxSlot10.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer10.Checked = False
                    ChkCenter10.Checked = False
                    UpDownPrioVoice10.Value = 0
                    ChkGreenButton10.Checked = False
                    ChkBlackButton10.Checked = False
                    ChkSOS10.Checked = False
                    ChkLifecheck10.Checked = False
                    UpDownPrioSMS10.Value = 0
                    CbxSMSType10.SelectedIndex = 0
                    CbxSMSLang10.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot11"
                KXP7Out.PhoneNumber11 = s
                TXTPhonebookSMSSlot11.Text = t.Text
                TXTPhonebookVoiceBoxSlot11.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer11.Checked = False
                    ChkCenter11.Checked = False
                    UpDownPrioVoice11.Value = 0
                    ChkGreenButton11.Checked = False
                    ChkBlackButton11.Checked = False
                    ChkSOS11.Checked = False
                    ChkLifecheck11.Checked = False
                    UpDownPrioSMS11.Value = 0
                    CbxSMSType11.SelectedIndex = 0
                    CbxSMSLang11.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot12"
                KXP7Out.PhoneNumber12 = s
                TXTPhonebookSMSSlot12.Text = t.Text
                TXTPhonebookVoiceBoxSlot12.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer12.Checked = False
                    ChkCenter12.Checked = False
                    UpDownPrioVoice12.Value = 0
                    ChkGreenButton12.Checked = False
                    ChkBlackButton12.Checked = False
                    ChkSOS12.Checked = False
                    ChkLifecheck12.Checked = False
                    UpDownPrioSMS12.Value = 0
                    CbxSMSType12.SelectedIndex = 0
                    CbxSMSLang12.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot13"
                ' Slots 13 to 16 write into KXP13Out, the last of the three records.
                KXP13Out.PhoneNumber13 = s
                TXTPhonebookSMSSlot13.Text = t.Text
                TXTPhonebookVoiceBoxSlot13.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer13.Checked = False
                    ChkCenter13.Checked = False
                    UpDownPrioVoice13.Value = 0
                    ChkGreenButton13.Checked = False
                    ChkBlackButton13.Checked = False
                    ChkSOS13.Checked = False
                    ChkLifecheck13.Checked = False
                    UpDownPrioSMS13.Value = 0
                    CbxSMSType13.SelectedIndex = 0
                    CbxSMSLang13.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot14"
                KXP13Out.PhoneNumber14 = s
                TXTPhonebookSMSSlot14.Text = t.Text
                TXTPhonebookVoiceBoxSlot14.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer14.Checked = False
                    ChkCenter14.Checked = False
                    UpDownPrioVoice14.Value = 0
                    ChkGreenButton14.Checked = False
                    ChkBlackButton14.Checked = False
                    ChkSOS14.Checked = False
                    ChkLifecheck14.Checked = False
                    UpDownPrioSMS14.Value = 0
                    CbxSMSType14.SelectedIndex = 0
                    CbxSMSLang14.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot15"
                KXP13Out.PhoneNumber15 = s
                TXTPhonebookSMSSlot15.Text = t.Text
                TXTPhonebookVoiceBoxSlot15.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer15.Checked = False
                    ChkCenter15.Checked = False
                    UpDownPrioVoice15.Value = 0
                    ChkGreenButton15.Checked = False
                    ChkBlackButton15.Checked = False
                    ChkSOS15.Checked = False
                    ChkLifecheck15.Checked = False
                    UpDownPrioSMS15.Value = 0
                    CbxSMSType15.SelectedIndex = 0
                    CbxSMSLang15.SelectedIndex = 0
                End If
            Case "TXTPhonebookVoiceSlot16"
                KXP13Out.PhoneNumber16 = s
                TXTPhonebookSMSSlot16.Text = t.Text
                TXTPhonebookVoiceBoxSlot16.Text = t.Text
                If t.Text = "" Then
                    ChkAutoanswer16.Checked = False
                    ChkCenter16.Checked = False
                    UpDownPrioVoice16.Value = 0
                    ChkGreenButton16.Checked = False
                    ChkBlackButton16.Checked = False
                    ChkSOS16.Checked = False
                    ChkLifecheck16.Checked = False
                    UpDownPrioSMS16.Value = 0
                    CbxSMSType16.SelectedIndex = 0
                    CbxSMSLang16.SelectedIndex = 0
                End If
        End Select
        ' All three phonebook record types get the False call, whichever slot changed. Editing
        ' slot 3 therefore also affects KXP7 and KXP13.
        SetKXAckOrUnackInvoker(KXTypes.KXP1, False)
        SetKXAckOrUnackInvoker(KXTypes.KXP7, False)
        SetKXAckOrUnackInvoker(KXTypes.KXP13, False)
    End Sub
    ''' <summary>
    ''' Turns each autoanswer check box into a 0 or 1 in the matching Autoanswer property of KXFOut,
    ''' then calls SetKXAckOrUnackInvoker for KXF only.
    ''' </summary>
    Private Sub PhonebookVoiceAutoanswerCheckboxCheckChanged(sender As Object, e As EventArgs) Handles ChkAutoanswer1.CheckedChanged, ChkAutoanswer2.CheckedChanged, ChkAutoanswer3.CheckedChanged, ChkAutoanswer4.CheckedChanged, ChkAutoanswer5.CheckedChanged, ChkAutoanswer6.CheckedChanged, ChkAutoanswer7.CheckedChanged, ChkAutoanswer8.CheckedChanged, ChkAutoanswer9.CheckedChanged, ChkAutoanswer10.CheckedChanged, ChkAutoanswer11.CheckedChanged, ChkAutoanswer12.CheckedChanged, ChkAutoanswer13.CheckedChanged, ChkAutoanswer14.CheckedChanged, ChkAutoanswer15.CheckedChanged, ChkAutoanswer16.CheckedChanged
        Dim c As CheckBox
        Dim p As Integer = 0
        c = sender
        ' CheckState is compared with the string "0" by implicit conversion, so only Unchecked
        ' (value 0) gives 0, and both Checked and Indeterminate give 1. For example, ticking
        ' ChkAutoanswer5 makes CheckState Checked, so p = 1 and KXFOut.Autoanswer5 = 1.
        If c.CheckState = "0" Then
            p = 0
        Else
            p = 1
        End If
        ' As with the phonebook boxes, a check box whose name matches no case changes nothing in
        ' KXFOut, yet the KXF call below still runs.
        Select Case c.Name
            Case "ChkAutoanswer1"
                KXFOut.Autoanswer1 = p
            Case "ChkAutoanswer2"
                KXFOut.Autoanswer2 = p
            Case "ChkAutoanswer3"
                KXFOut.Autoanswer3 = p
            Case "ChkAutoanswer4"
                KXFOut.Autoanswer4 = p
            Case "ChkAutoanswer5"
                KXFOut.Autoanswer5 = p
            Case "ChkAutoanswer6"
                KXFOut.Autoanswer6 = p
            Case "ChkAutoanswer7"
                KXFOut.Autoanswer7 = p
            Case "ChkAutoanswer8"
                KXFOut.Autoanswer8 = p
            Case "ChkAutoanswer9"
                KXFOut.Autoanswer9 = p
            Case "ChkAutoanswer10"
                KXFOut.Autoanswer10 = p
            Case "ChkAutoanswer11"
                KXFOut.Autoanswer11 = p
            Case "ChkAutoanswer12"
                KXFOut.Autoanswer12 = p
            Case "ChkAutoanswer13"
                KXFOut.Autoanswer13 = p
            Case "ChkAutoanswer14"
                KXFOut.Autoanswer14 = p
            Case "ChkAutoanswer15"
                KXFOut.Autoanswer15 = p
            Case "ChkAutoanswer16"
                KXFOut.Autoanswer16 = p
        End Select
        ' Only the KXF record type is passed here; the phonebook number records are not touched by
        ' autoanswer changes.
        SetKXAckOrUnackInvoker(KXTypes.KXF, False)
    End Sub
    ''' <summary>
    ''' Same pattern as the autoanswer handler, writing 0 or 1 into the IsCenter property for the
    ''' slot. It also runs when the phonebook handler unchecks a center box after its number is
    ''' cleared.
    ''' </summary>
    Private Sub PhonebookVoiceCenterCheckChanged(sender As Object, e As EventArgs) Handles ChkCenter1.CheckedChanged, ChkCenter2.CheckedChanged, ChkCenter3.CheckedChanged, ChkCenter4.CheckedChanged, ChkCenter5.CheckedChanged, ChkCenter6.CheckedChanged, ChkCenter7.CheckedChanged, ChkCenter8.CheckedChanged, ChkCenter9.CheckedChanged, ChkCenter10.CheckedChanged, ChkCenter11.CheckedChanged, ChkCenter12.CheckedChanged, ChkCenter13.CheckedChanged, ChkCenter14.CheckedChanged, ChkCenter15.CheckedChanged, ChkCenter16.CheckedChanged
        Dim c As CheckBox
        Dim p As Integer = 0
        c = sender
        ' Same mapping as above: Unchecked gives 0, and Checked or Indeterminate gives 1.
        If c.CheckState = "0" Then
            p = 0
        Else
            p = 1
        End If
        ' Each ChkCenterN maps to IsCenterN on KXFOut, so slot numbers here line up with the
        ' phonebook slot numbers.
        Select Case c.Name
            Case "ChkCenter1"
                KXFOut.IsCenter1 = p
            Case "ChkCenter2"
                KXFOut.IsCenter2 = p
            Case "ChkCenter3"
                KXFOut.IsCenter3 = p
            Case "ChkCenter4"
                KXFOut.IsCenter4 = p
            Case "ChkCenter5"
                KXFOut.IsCenter5 = p
            Case "ChkCenter6"
                KXFOut.IsCenter6 = p
            Case "ChkCenter7"
                KXFOut.IsCenter7 = p
            Case "ChkCenter8"
                KXFOut.IsCenter8 = p
            Case "ChkCenter9"
                KXFOut.IsCenter9 = p
            Case "ChkCenter10"
                KXFOut.IsCenter10 = p
            Case "ChkCenter11"
                KXFOut.IsCenter11 = p
            Case "ChkCenter12"
                KXFOut.IsCenter12 = p
            Case "ChkCenter13"
                KXFOut.IsCenter13 = p
            Case "ChkCenter14"
                KXFOut.IsCenter14 = p
            Case "ChkCenter15"
                KXFOut.IsCenter15 = p
            Case "ChkCenter16"
                KXFOut.IsCenter16 = p
        End Select
        ' Center flags share the KXF record with the autoanswer flags, so either kind of change
        ' makes the same call.
        SetKXAckOrUnackInvoker(KXTypes.KXF, False)
    End Sub
End Class
