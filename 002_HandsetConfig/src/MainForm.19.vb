' Writes edits from sixteen rows of phonebook controls into the outgoing records KX4Out, KXVCOut
' and KXSOut. One handler serves each column of sixteen controls. It casts sender back to its
' control type and picks the target field by matching the control's Name against fixed strings, so
' the designer names must match the Case labels exactly. There is no Case Else, so a renamed
' control updates nothing. Every handler ends by passing the KXTypes value of each record it
' wrote, together with False, to SetKXAckOrUnackInvoker.
Option Explicit On
Option Infer Off

Imports System.Management
Imports System.Runtime.InteropServices

Partial Public Class MainForm
#Region "Event Handlers"

    ''' <summary>
    ''' Handles all sixteen SOS checkboxes. It writes two records: KX4Out gets a call flag and
    ''' KXVCOut gets the slot number. After each record is written, SetKXAckOrUnackInvoker is called
    ''' for that record's type.
    ''' </summary>
    Private Sub PhonebookVoiceCheckSOSChanged(sender As Object, e As EventArgs) Handles ChkSOS1.CheckedChanged, ChkSOS2.CheckedChanged, ChkSOS3.CheckedChanged, ChkSOS4.CheckedChanged, ChkSOS5.CheckedChanged, ChkSOS6.CheckedChanged, ChkSOS7.CheckedChanged, ChkSOS8.CheckedChanged, ChkSOS9.CheckedChanged, ChkSOS10.CheckedChanged, ChkSOS11.CheckedChanged, ChkSOS12.CheckedChanged, ChkSOS13.CheckedChanged, ChkSOS14.CheckedChanged, ChkSOS15.CheckedChanged, ChkSOS16.CheckedChanged
        Dim c As CheckBox = CType(sender, CheckBox)

        If c.Checked = True Then
            ' The other boxes are passed to UncheckOtherCheckboxes only when this box becomes
            ' checked. Any CheckedChanged events that clearing them raises run before this box
            ' writes its own values below, so the checked box's values are written last.
            UncheckOtherCheckboxes(c, ChkSOS1, ChkSOS2, ChkSOS3, ChkSOS4, ChkSOS5, ChkSOS6, ChkSOS7, ChkSOS8, ChkSOS9, ChkSOS10, ChkSOS11, ChkSOS12, ChkSOS13, ChkSOS14, ChkSOS15, ChkSOS16)
        End If

        ' Checking any SOS box sets CallSOS to 2 and unchecking sets it to 0, whatever the row.
        ' KX4 is reported in both branches.
        If (c.Checked = True) Then
            KX4Out.CallSOS = 2
            SetKXAckOrUnackInvoker(KXTypes.KX4, False)
        Else
            KX4Out.CallSOS = 0
            SetKXAckOrUnackInvoker(KXTypes.KX4, False)
        End If

        ' The slot is stored as the row number in text, or "%" when the box is cleared. Example:
        ' checking ChkSOS7 gives CallSOS = 2 and SlotSOS = "7". Unchecking it later gives CallSOS
        ' = 0 and SlotSOS = "%".
        Select Case c.Name
            Case "ChkSOS1"
                KXVCOut.SlotSOS = If(c.Checked = True, "1", "%")
            Case "ChkSOS2"
                KXVCOut.SlotSOS = If(c.Checked = True, "2", "%")
            Case "ChkSOS3"
                KXVCOut.SlotSOS = If(c.Checked = True, "3", "%")
            Case "ChkSOS4"
                KXVCOut.SlotSOS = If(c.Checked = True, "4", "%")
            Case "ChkSOS5"
                KXVCOut.SlotSOS = If(c.Checked = True, "5", "%")
            Case "ChkSOS6"
                KXVCOut.SlotSOS = If(c.Checked = True, "6", "%")
            Case "ChkSOS7"
                KXVCOut.SlotSOS = If(c.Checked = True, "7", "%")
            Case "ChkSOS8"
                KXVCOut.SlotSOS = If(c.Checked = True, "8", "%")
            Case "ChkSOS9"
                KXVCOut.SlotSOS = If(c.Checked = True, "9", "%")
            Case "ChkSOS10"
                KXVCOut.SlotSOS = If(c.Checked = True, "10", "%")
            Case "ChkSOS11"
                KXVCOut.SlotSOS = If(c.Checked = True, "11", "%")
            Case "ChkSOS12"
                KXVCOut.SlotSOS = If(c.Checked = True, "12", "%")
            Case "ChkSOS13"
                KXVCOut.SlotSOS = If(c.Checked = True, "13", "%")
            Case "ChkSOS14"
                KXVCOut.SlotSOS = If(c.Checked = True, "14", "%")
            Case "ChkSOS15"
                KXVCOut.SlotSOS = If(c.Checked = True, "15", "%")
            Case "ChkSOS16"
                KXVCOut.SlotSOS = If(c.Checked = True, "16", "%")
        End Select

        ' KXVC is reported even when the Name matched no Case and SlotSOS was left as it was.
        SetKXAckOrUnackInvoker(KXTypes.KXVC, False)
    End Sub

    ''' <summary>
    ''' Uses the same one-checked pattern as the SOS column, but only KXVCOut.SlotLifecheckVoice is
    ''' written. KX4Out is not touched here, so only KXVC is reported at the end.
    ''' </summary>
    Private Sub PhonebookVoiceCheckLifecheckChanged(sender As Object, e As EventArgs) Handles ChkLifecheck1.CheckedChanged, ChkLifecheck2.CheckedChanged, ChkLifecheck3.CheckedChanged, ChkLifecheck4.CheckedChanged, ChkLifecheck5.CheckedChanged, ChkLifecheck6.CheckedChanged, ChkLifecheck7.CheckedChanged, ChkLifecheck8.CheckedChanged, ChkLifecheck9.CheckedChanged, ChkLifecheck10.CheckedChanged, ChkLifecheck11.CheckedChanged, ChkLifecheck12.CheckedChanged, ChkLifecheck13.CheckedChanged, ChkLifecheck14.CheckedChanged, ChkLifecheck15.CheckedChanged, ChkLifecheck16.CheckedChanged
        Dim c As CheckBox = CType(sender, CheckBox)

        If c.Checked = True Then
            UncheckOtherCheckboxes(c, ChkLifecheck1, ChkLifecheck2, ChkLifecheck3, ChkLifecheck4, ChkLifecheck5, ChkLifecheck6, ChkLifecheck7, ChkLifecheck8, ChkLifecheck9, ChkLifecheck10, ChkLifecheck11, ChkLifecheck12, ChkLifecheck13, ChkLifecheck14, ChkLifecheck15, ChkLifecheck16)
        End If

        ' Example: checking ChkLifecheck12 stores "12". Clearing any lifecheck box stores "%",
        ' whichever slot was set before.
        Select Case c.Name
            Case "ChkLifecheck1"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "1", "%")
            Case "ChkLifecheck2"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "2", "%")
            Case "ChkLifecheck3"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "3", "%")
            Case "ChkLifecheck4"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "4", "%")
            Case "ChkLifecheck5"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "5", "%")
            Case "ChkLifecheck6"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "6", "%")
            Case "ChkLifecheck7"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "7", "%")
            Case "ChkLifecheck8"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "8", "%")
            Case "ChkLifecheck9"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "9", "%")
            Case "ChkLifecheck10"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "10", "%")
            Case "ChkLifecheck11"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "11", "%")
            Case "ChkLifecheck12"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "12", "%")
            Case "ChkLifecheck13"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "13", "%")
            Case "ChkLifecheck14"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "14", "%")
            Case "ChkLifecheck15"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "15", "%")
            Case "ChkLifecheck16"
                KXVCOut.SlotLifecheckVoice = If(c.Checked = True, "16", "%")
        End Select

        SetKXAckOrUnackInvoker(KXTypes.KXVC, False)
    End Sub

    Private Sub PhonebookSMSPrioUpDownChanged(sender As Object, e As EventArgs) Handles _
            UpDownPrioSMS1.ValueChanged, _
            UpDownPrioSMS2.ValueChanged, _
            UpDownPrioSMS3.ValueChanged, _
            UpDownPrioSMS4.ValueChanged, _
            UpDownPrioSMS5.ValueChanged, _
            UpDownPrioSMS6.ValueChanged, _
            UpDownPrioSMS7.ValueChanged, _
            UpDownPrioSMS8.ValueChanged, _
            UpDownPrioSMS9.ValueChanged, _
            UpDownPrioSMS10.ValueChanged, _
            UpDownPrioSMS11.ValueChanged, _
            UpDownPrioSMS12.ValueChanged, _
            UpDownPrioSMS13.ValueChanged, _
            UpDownPrioSMS14.ValueChanged, _
            UpDownPrioSMS15.ValueChanged, _
            UpDownPrioSMS16.ValueChanged

        ' Handles the sixteen SMS priority spinners. Each value goes into the matching
        ' PrioSMSPhone field of KXSOut, and then KXS is reported.
        Dim u As NumericUpDown = CType(sender, NumericUpDown)
        ' The Decimal Value is converted implicitly to String here, then back to Integer with CInt
        ' in each Case.
        Dim p As String = u.Value

        'Check if SMS Priority already exists
        CheckIfSMSPrioAlreadyExists(u)

        ' CheckIfSMSPrioAlreadyExists receives the changed spinner before its value is stored, so
        ' at that point KXSOut still holds the previous priority for this row.
        Select Case u.Name
            Case "UpDownPrioSMS1"
                KXSOut.PrioSMSPhone1 = CInt(p)
            Case "UpDownPrioSMS2"
                KXSOut.PrioSMSPhone2 = CInt(p)
            Case "UpDownPrioSMS3"
                KXSOut.PrioSMSPhone3 = CInt(p)
            Case "UpDownPrioSMS4"
                KXSOut.PrioSMSPhone4 = CInt(p)
            Case "UpDownPrioSMS5"
                KXSOut.PrioSMSPhone5 = CInt(p)
            Case "UpDownPrioSMS6"
                KXSOut.PrioSMSPhone6 = CInt(p)
            Case "UpDownPrioSMS7"
                KXSOut.PrioSMSPhone7 = CInt(p)
            Case "UpDownPrioSMS8"
                KXSOut.PrioSMSPhone8 = CInt(p)
            Case "UpDownPrioSMS9"
                KXSOut.PrioSMSPhone9 = CInt(p)
            Case "UpDownPrioSMS10"
                KXSOut.PrioSMSPhone10 = CInt(p)
            Case "UpDownPrioSMS11"
                KXSOut.PrioSMSPhone11 = CInt(p)
            Case "UpDownPrioSMS12"
                KXSOut.PrioSMSPhone12 = CInt(p)
            Case "UpDownPrioSMS13"
                KXSOut.PrioSMSPhone13 = CInt(p)
            Case "UpDownPrioSMS14"
                KXSOut.PrioSMSPhone14 = CInt(p)
            Case "UpDownPrioSMS15"
                KXSOut.PrioSMSPhone15 = CInt(p)
            Case "UpDownPrioSMS16"
                KXSOut.PrioSMSPhone16 = CInt(p)
        End Select

        ' KXS is reported on every ValueChanged, including changes made by code rather than by the
        ' user.
        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

    Private Sub PhonebookSMSTypeChanged(sender As Object, e As EventArgs) Handles _
            CbxSMSType1.SelectedIndexChanged, _
            CbxSMSType2.SelectedIndexChanged, _
            CbxSMSType3.SelectedIndexChanged, _
            CbxSMSType4.SelectedIndexChanged, _
            CbxSMSType5.SelectedIndexChanged, _
            CbxSMSType6.SelectedIndexChanged, _
            CbxSMSType7.SelectedIndexChanged, _
            CbxSMSType8.SelectedIndexChanged, _
            CbxSMSType9.SelectedIndexChanged, _
            CbxSMSType10.SelectedIndexChanged, _
            CbxSMSType11.SelectedIndexChanged, _
            CbxSMSType12.SelectedIndexChanged, _
            CbxSMSType13.SelectedIndexChanged, _
            CbxSMSType14.SelectedIndexChanged, _
            CbxSMSType15.SelectedIndexChanged, _
            CbxSMSType16.SelectedIndexChanged

        ' Handles the sixteen SMS type combo boxes. The selected index becomes a one-character
        ' code stored in the matching TypeSMSPhone field of KXSOut.
        Dim c As ComboBox = CType(sender, ComboBox)
        ' t starts as the index converted to text. Indexes outside 0 to 3 keep that numeric text,
        ' for example "-1" when the selection is cleared.
        Dim t As String = c.SelectedIndex

        ' Maps index 0 to "0", 1 to "D", 2 to "P" and 3 to "A". Example: picking the third item in
        ' CbxSMSType5 stores "P" in TypeSMSPhone5.
        If c.SelectedIndex = 0 Then
            t = "0"
        ElseIf c.SelectedIndex = 1 Then
            t = "D"
        ElseIf c.SelectedIndex = 2 Then
            t = "P"
        ElseIf c.SelectedIndex = 3 Then
            t = "A"
        End If

        ' The combo box's Name picks which of the sixteen TypeSMSPhone fields receives the code.
        Select Case c.Name
            Case "CbxSMSType1"
                KXSOut.TypeSMSPhone1 = t
            Case "CbxSMSType2"
                KXSOut.TypeSMSPhone2 = t
            Case "CbxSMSType3"
                KXSOut.TypeSMSPhone3 = t
            Case "CbxSMSType4"
                KXSOut.TypeSMSPhone4 = t
            Case "CbxSMSType5"
                KXSOut.TypeSMSPhone5 = t
            Case "CbxSMSType6"
                KXSOut.TypeSMSPhone6 = t
            Case "CbxSMSType7"
                KXSOut.TypeSMSPhone7 = t
            Case "CbxSMSType8"
                KXSOut.TypeSMSPhone8 = t
            Case "CbxSMSType9"
                KXSOut.TypeSMSPhone9 = t
            Case "CbxSMSType10"
                KXSOut.TypeSMSPhone10 = t
            Case "CbxSMSType11"
                KXSOut.TypeSMSPhone11 = t
            Case "CbxSMSType12"
                KXSOut.TypeSMSPhone12 = t
            Case "CbxSMSType13"
                KXSOut.TypeSMSPhone13 = t
            Case "CbxSMSType14"
                KXSOut.TypeSMSPhone14 = t
            Case "CbxSMSType15"
                KXSOut.TypeSMSPhone15 = t
            Case "CbxSMSType16"
                KXSOut.TypeSMSPhone16 = t
        End Select

        ' Reported as KXS, the same record type as the priority column, since both handlers write
        ' fields of KXSOut.
        SetKXAckOrUnackInvoker(KXTypes.KXS, False)
    End Sub

#End Region

End Class
