''' <summary>
''' Attaches hover help texts from the project's string resources to the controls of the main
''' configuration form, one SetToolTip call per control. A single shared method with no state of its
''' own does the work. It reaches the form through its My.Forms default instance and that form's TT
''' tooltip component. It then walks group by group through the sixteen numbered voice-phonebook
''' rows, the sixteen SMS rows, the HTTP, TCP and ISM gateway alarm settings, the APN, number,
''' password and device settings, and the alarm-routing controls. Every row of a numbered group
''' shares one resource string, so each tip describes the column rather than the row.
''' </summary>
Public Class Tooltips
    ''' <summary>
    ''' Can be called more than once, because SetToolTip replaces any text already associated with a
    ''' control, so a repeat call reassigns the same strings. Each My.Resources property is read at
    ''' the moment of the call, in whatever resource culture is in effect then. Tooltips therefore
    ''' keep the language they were given until this method runs again.
    ''' </summary>
    Public Shared Sub SetupTooltips()
        ' t is the default MainForm instance kept by My.Forms, and reading it here creates that
        ' instance if it does not exist yet. Tooltips land only on this instance; a MainForm
        ' created elsewhere with New gets none of them.
        Dim t = My.Forms.MainForm
        ' This is the same object as t.TT, the tooltip component owned by the default form. Every
        ' hint below is therefore shown with that component's delays and active setting, and it
        ' stops working if the form's component is disabled.
        Dim tt = My.Forms.MainForm.TT

        ' Voice phonebook rows 1 to 16, with one priority spinner per row. Because t is typed as
        ' MainForm, a renamed or removed control breaks compilation here, while a row added on the
        ' form gets no hint until a matching line is added.
        tt.SetToolTip(t.UpDownPrioVoice1, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice2, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice3, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice4, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice5, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice6, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice7, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice8, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice9, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice10, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice11, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice12, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice13, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice14, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice15, My.Resources.strTTVoicePrio)
        tt.SetToolTip(t.UpDownPrioVoice16, My.Resources.strTTVoicePrio)

        ' Voice slot text boxes of the same sixteen rows; the numeric suffix ties each box to its
        ' row, matching the spinners above.
        tt.SetToolTip(t.TXTPhonebookVoiceSlot1, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot2, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot3, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot4, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot5, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot6, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot7, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot8, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot9, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot10, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot11, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot12, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot13, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot14, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot15, My.Resources.strTTVoiceSlot)
        tt.SetToolTip(t.TXTPhonebookVoiceSlot16, My.Resources.strTTVoiceSlot)

        ' Auto-answer checkboxes, one per voice row, all sharing strTTAutoanswer so the text
        ' cannot refer to a specific row.
        tt.SetToolTip(t.ChkAutoanswer1, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer2, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer3, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer4, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer5, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer6, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer7, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer8, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer9, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer10, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer11, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer12, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer13, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer14, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer15, My.Resources.strTTAutoanswer)
        tt.SetToolTip(t.ChkAutoanswer16, My.Resources.strTTAutoanswer)

        ' Center checkboxes for the sixteen voice rows; like every per-row group, the order of
        ' calls inside the group does not matter because each call touches only its own control.
        tt.SetToolTip(t.ChkCenter1, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter2, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter3, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter4, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter5, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter6, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter7, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter8, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter9, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter10, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter11, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter12, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter13, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter14, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter15, My.Resources.strTTIsACenter)
        tt.SetToolTip(t.ChkCenter16, My.Resources.strTTIsACenter)

        ' Green-button checkboxes per voice row, each paired with the black-button group that
        ' follows and sharing the same row numbering.
        tt.SetToolTip(t.ChkGreenButton1, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton2, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton3, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton4, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton5, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton6, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton7, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton8, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton9, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton10, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton11, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton12, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton13, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton14, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton15, My.Resources.strTTGreenButton)
        tt.SetToolTip(t.ChkGreenButton16, My.Resources.strTTGreenButton)

        ' Black-button checkboxes for rows 1 to 16.
        tt.SetToolTip(t.ChkBlackButton1, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton2, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton3, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton4, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton5, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton6, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton7, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton8, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton9, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton10, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton11, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton12, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton13, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton14, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton15, My.Resources.strTTBlackButton)
        tt.SetToolTip(t.ChkBlackButton16, My.Resources.strTTBlackButton)

        ' SOS checkboxes for rows 1 to 16, all pointing at strTTSOSVoiceCall.
        tt.SetToolTip(t.ChkSOS1, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS2, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS3, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS4, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS5, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS6, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS7, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS8, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS9, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS10, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS11, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS12, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS13, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS14, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS15, My.Resources.strTTSOSVoiceCall)
        tt.SetToolTip(t.ChkSOS16, My.Resources.strTTSOSVoiceCall)

        ' Lifecheck checkboxes, the last per-row column of the voice phonebook; after this group
        ' the SMS phonebook starts with its own resource strings.
        tt.SetToolTip(t.ChkLifecheck1, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck2, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck3, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck4, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck5, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck6, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck7, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck8, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck9, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck10, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck11, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck12, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck13, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck14, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck15, My.Resources.strTTLifeCheckVoiceCall)
        tt.SetToolTip(t.ChkLifecheck16, My.Resources.strTTLifeCheckVoiceCall)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.TXTPhonebookSMSSlot1, My.Resources.strTTSMSSlot)
        ' SMS phonebook rows 1 to 16 begin with the slot text boxes, using strTTSMSSlot rather
        ' than the voice slot text so the two tables can carry different help.
        tt.SetToolTip(t.TXTPhonebookSMSSlot2, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot3, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot4, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot5, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot6, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot7, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot8, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot9, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot10, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot11, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot12, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot13, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot14, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot15, My.Resources.strTTSMSSlot)
        tt.SetToolTip(t.TXTPhonebookSMSSlot16, My.Resources.strTTSMSSlot)

        ' SMS priority spinners get strTTSMSPrio, kept separate from the voice priority string
        ' even though the control kind is the same.
        tt.SetToolTip(t.UpDownPrioSMS1, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS2, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS3, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS4, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS5, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS6, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS7, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS8, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS9, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS10, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS11, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS12, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS13, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS14, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS15, My.Resources.strTTSMSPrio)
        tt.SetToolTip(t.UpDownPrioSMS16, My.Resources.strTTSMSPrio)

        ' SMS type combo boxes for rows 1 to 16.
        tt.SetToolTip(t.CbxSMSType1, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType2, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType3, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType4, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType5, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType6, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType7, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType8, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType9, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType10, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType11, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType12, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType13, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType14, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType15, My.Resources.strTTSMSType)
        tt.SetToolTip(t.CbxSMSType16, My.Resources.strTTSMSType)

        ' SMS language combo boxes, the last per-row column of the SMS table.
        tt.SetToolTip(t.CbxSMSLang1, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang2, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang3, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang4, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang5, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang6, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang7, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang8, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang9, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang10, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang11, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang12, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang13, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang14, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang15, My.Resources.strTTSMSLang)
        tt.SetToolTip(t.CbxSMSLang16, My.Resources.strTTSMSLang)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.cbxHTTPType, My.Resources.strTTHTTPType)
        ' The HTTP alarm channel has one control per setting, so type, priority, language and URL
        ' each have their own resource string instead of a shared one.
        tt.SetToolTip(t.UpDownHTTPPrio, My.Resources.strTTHTTPPrio)
        tt.SetToolTip(t.cbxHTTPLang, My.Resources.strTTHTTPLang)
        tt.SetToolTip(t.txtAlarmHTTP, My.Resources.strTTHTTPURL)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.cbxTCPType, My.Resources.strTTTCPType)
        ' The TCP alarm channel mirrors the HTTP group control for control, with TCP-specific
        ' strings.
        tt.SetToolTip(t.UpDownTCPPrio, My.Resources.strTTTCPPrio)
        tt.SetToolTip(t.cbxTCPLang, My.Resources.strTTTCPLang)
        tt.SetToolTip(t.txtAlarmTCP, My.Resources.strTTTCPURL)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.cbxISMGatewayType, My.Resources.strTTISMType)
        ' The ISM gateway group has type, priority and language but no address box, so it gets
        ' three tooltips where HTTP and TCP get four.
        tt.SetToolTip(t.UpDownISMGatewayPrio, My.Resources.strTTISMPrio)
        tt.SetToolTip(t.cbxISMGatewayLang, My.Resources.strTTISMLang)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.txtGPRSAPN, My.Resources.strTTGPRSAPN)
        ' Manual APN field and its connection-state box, followed by the automatic APN field and
        ' its own state box, each with a separate text.
        tt.SetToolTip(t.TxtManualAPNConState, My.Resources.strTTManualAPNConState)
        tt.SetToolTip(t.TxtAutomaticAPN, My.Resources.strTTAutomaticAPN)
        tt.SetToolTip(t.TxtAutoAPNConState, My.Resources.strTTAutoAPNConState)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.TxtConfigDestinationNumber, My.Resources.strTTConfigDestinationNumber)
        ' Number-related fields, including the checkbox that links the two numbers and the serial
        ' number box, each with a distinct hint.
        tt.SetToolTip(t.txtOwnDeviceNumber, My.Resources.strTTOwnDeviceNumber)
        tt.SetToolTip(t.chkUseSameNumber, My.Resources.strTTUseSameNumber)
        tt.SetToolTip(t.TxtDeviceSerialNumber, My.Resources.strTTDeviceSerialNumber)

        ' ISM handset-search combo box.
        tt.SetToolTip(t.CbxSearchForHandsetViaISM, My.Resources.strTTSearchForHandsetViaISM)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.txtDeviceName, My.Resources.strTTDeviceName)
        ' Device name, access password and new password fields; only hover text is set, and the
        ' boxes' contents are left untouched.
        tt.SetToolTip(t.TxtDeviceAccessPW, My.Resources.strTTDeviceAccessPW)
        tt.SetToolTip(t.txtNewPassword, My.Resources.strTTNewPassword)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.txtDeviceSMSC, My.Resources.strTTDeviceSMSC)

        ' General device settings: speech language, charger behaviour, time zone, time-sync
        ' interval, automatic switch-on and the PIN field, each with its own string.
        tt.SetToolTip(t.cbxSpeechLang, My.Resources.strTTSpeechLang)
        tt.SetToolTip(t.cbxBehavCharger, My.Resources.strTTBehavCharger)
        tt.SetToolTip(t.CbxTimeZone, My.Resources.strTTTimeZone)
        tt.SetToolTip(t.UpDownAutomaticSelfSMSTimeSync, My.Resources.strTTAutomaticSelfSMSTimeSync)
        ' This spinner uses the NumUpDown prefix rather than UpDown; the name must match the
        ' MainForm control exactly.
        tt.SetToolTip(t.NumUpDownAutomaticSwitchon, My.Resources.strTTAutomaticSwitchon)
        tt.SetToolTip(t.TxtPINinsideDevice, My.Resources.strTTPINinsideDevice)

        '------------------------------------------------------------------------------------------------------------------------------------

        tt.SetToolTip(t.FlowLayoutPanel33, My.Resources.strTTAlarmroutingCheckboxes)
        ' The alarm-routing panel and the list box share strTTAlarmroutingCheckboxes, so hovering
        ' either one shows the same explanation.
        tt.SetToolTip(t.ListBox1, My.Resources.strTTAlarmroutingCheckboxes)
        tt.SetToolTip(t.ListBox1, My.Resources.strTTAlarmroutingCheckboxes)
        ' The maximal and minimal alarm-routing buttons each get their own text, and these are the
        ' last tooltips the method assigns.
        tt.SetToolTip(t.BtnAlarmRoutingMaximal, My.Resources.strTTAlarmRoutingMaximal)
        tt.SetToolTip(t.BtnAlarmRoutingMinimal, My.Resources.strTTAlarmRoutingMinimal)
    End Sub
End Class
