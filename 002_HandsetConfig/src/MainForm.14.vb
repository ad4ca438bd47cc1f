' Keeps sixteen DTMF tone slots in KXGOut in step with sixteen pairs of mode combo boxes and
' number spinners, and copies one spam filter choice into KX2Out. Each slot handler finds its slot
' from the sender's control name and builds the slot string from the combo's mode index and the
' paired spinner's value. Most edit paths end with a call to SetKXAckOrUnackInvoker, passing False
' for the group that was changed. The two slot handlers feed each other: choosing mode 2 zeroes
' the spinner, and a zero spinner forces mode 2, so either control can clear a slot. KXGOut and
' the controls are shared form state, so a slot string reflects whichever control of its pair
' changed last.
Imports HandsetConfig
Imports System.Threading.Thread

Partial Public Class MainForm

#Region "Additioanl Enums"

    ''' <summary>
    ''' Rebuilds one DTMF slot when its mode combo changes. Index 0 gives "H" followed by the
    ''' spinner value, index 1 gives "M" followed by the value, and index 2 gives a bare "0" and
    ''' resets the spinner. For example, a spinner at 12 with index 1 stores "M12" in the matching
    ''' slot. Any other index, such as -1 when the selection is cleared, leaves the slot unchanged,
    ''' but the closing call still runs.
    ''' </summary>
    Private Sub CbxPhonebookVoiceBoxMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxPhonebookVoiceBoxMode1.SelectedIndexChanged, CbxPhonebookVoiceBoxMode2.SelectedIndexChanged, CbxPhonebookVoiceBoxMode3.SelectedIndexChanged,
           CbxPhonebookVoiceBoxMode4.SelectedIndexChanged, CbxPhonebookVoiceBoxMode5.SelectedIndexChanged, CbxPhonebookVoiceBoxMode6.SelectedIndexChanged,
            CbxPhonebookVoiceBoxMode7.SelectedIndexChanged, CbxPhonebookVoiceBoxMode8.SelectedIndexChanged, CbxPhonebookVoiceBoxMode9.SelectedIndexChanged,
             CbxPhonebookVoiceBoxMode10.SelectedIndexChanged, CbxPhonebookVoiceBoxMode11.SelectedIndexChanged, CbxPhonebookVoiceBoxMode12.SelectedIndexChanged,
              CbxPhonebookVoiceBoxMode13.SelectedIndexChanged, CbxPhonebookVoiceBoxMode14.SelectedIndexChanged, CbxPhonebookVoiceBoxMode15.SelectedIndexChanged, CbxPhonebookVoiceBoxMode16.SelectedIndexChanged
        ' The cast throws InvalidCastException if the sender is not a ComboBox, so only combo
        ' boxes belong in this Handles clause.
        Dim Sndr As ComboBox = DirectCast(sender, ComboBox)

        ' Slots are matched by the control's Name string. If a control is renamed in the designer
        ' and its Case is not updated, the event matches no branch: no slot is written, but the
        ' closing call still runs.
        Select Case Sndr.Name
            Case "CbxPhonebookVoiceBoxMode1"
                ' The spinner is read when the mode changes, so the slot picks up a number that
                ' was set earlier without waiting for the spinner's own event.
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot1 = $"H{NumUpDownPhonebookVoiceboxNumber1.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot1 = $"M{NumUpDownPhonebookVoiceboxNumber1.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    ' Mode 2 stores "0" with no letter prefix, unlike the other two modes.
                    KXGOut.DTMFToneSlot1 = $"0"
                    ' Zeroing the spinner raises its ValueChanged only if the value was non-zero.
                    ' That handler sees zero and sets this combo to index 2, which is already
                    ' selected, and then exits. The slot stays "0" and the two handlers do not
                    ' keep calling each other.
                    NumUpDownPhonebookVoiceboxNumber1.Value = 0
                End If

            ' Each Case from here on reads and writes only its own numbered spinner and slot, so a
            ' change to one slot never alters another.
            Case "CbxPhonebookVoiceBoxMode2"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot2 = $"H{NumUpDownPhonebookVoiceboxNumber2.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot2 = $"M{NumUpDownPhonebookVoiceboxNumber2.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot2 = $"0"
                    NumUpDownPhonebookVoiceboxNumber2.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode3"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot3 = $"H{NumUpDownPhonebookVoiceboxNumber3.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot3 = $"M{NumUpDownPhonebookVoiceboxNumber3.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot3 = $"0"
                    NumUpDownPhonebookVoiceboxNumber3.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode4"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot4 = $"H{NumUpDownPhonebookVoiceboxNumber4.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot4 = $"M{NumUpDownPhonebookVoiceboxNumber4.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot4 = $"0"
                    NumUpDownPhonebookVoiceboxNumber4.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode5"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot5 = $"H{NumUpDownPhonebookVoiceboxNumber5.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot5 = $"M{NumUpDownPhonebookVoiceboxNumber5.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot5 = $"0"
                    NumUpDownPhonebookVoiceboxNumber5.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode6"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot6 = $"H{NumUpDownPhonebookVoiceboxNumber6.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot6 = $"M{NumUpDownPhonebookVoiceboxNumber6.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot6 = $"0"
                    NumUpDownPhonebookVoiceboxNumber6.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode7"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot7 = $"H{NumUpDownPhonebookVoiceboxNumber7.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot7 = $"M{NumUpDownPhonebookVoiceboxNumber7.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot7 = $"0"
                    NumUpDownPhonebookVoiceboxNumber7.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode8"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot8 = $"H{NumUpDownPhonebookVoiceboxNumber8.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot8 = $"M{NumUpDownPhonebookVoiceboxNumber8.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot8 = $"0"
                    NumUpDownPhonebookVoiceboxNumber8.Value = 0
                End If

            ' Slots 9 to 16 repeat the same three-way choice. Each Case must name both its own
            ' spinner and its own DTMFToneSlot property; if they are mismatched, one slot is built
            ' from another slot's number.
            Case "CbxPhonebookVoiceBoxMode9"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot9 = $"H{NumUpDownPhonebookVoiceboxNumber9.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot9 = $"M{NumUpDownPhonebookVoiceboxNumber9.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot9 = $"0"
                    NumUpDownPhonebookVoiceboxNumber9.Value = 0
                End If

            ' Select Case compares the whole Name string, so "CbxPhonebookVoiceBoxMode1" does not
            ' also match the two-digit names such as this one.
            Case "CbxPhonebookVoiceBoxMode10"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot10 = $"H{NumUpDownPhonebookVoiceboxNumber10.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot10 = $"M{NumUpDownPhonebookVoiceboxNumber10.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot10 = $"0"
                    NumUpDownPhonebookVoiceboxNumber10.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode11"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot11 = $"H{NumUpDownPhonebookVoiceboxNumber11.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot11 = $"M{NumUpDownPhonebookVoiceboxNumber11.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot11 = $"0"
                    NumUpDownPhonebookVoiceboxNumber11.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode12"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot12 = $"H{NumUpDownPhonebookVoiceboxNumber12.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot12 = $"M{NumUpDownPhonebookVoiceboxNumber12.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot12 = $"0"
                    NumUpDownPhonebookVoiceboxNumber12.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode13"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot13 = $"H{NumUpDownPhonebookVoiceboxNumber13.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot13 = $"M{NumUpDownPhonebookVoiceboxNumber13.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot13 = $"0"
                    NumUpDownPhonebookVoiceboxNumber13.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode14"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot14 = $"H{NumUpDownPhonebookVoiceboxNumber14.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot14 = $"M{NumUpDownPhonebookVoiceboxNumber14.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot14 = $"0"
                    NumUpDownPhonebookVoiceboxNumber14.Value = 0
                End If

            Case "CbxPhonebookVoiceBoxMode15"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot15 = $"H{NumUpDownPhonebookVoiceboxNumber15.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot15 = $"M{NumUpDownPhonebookVoiceboxNumber15.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot15 = $"0"
                    NumUpDownPhonebookVoiceboxNumber15.Value = 0
                End If

            ' This is the last branch. A sender name outside 1 to 16 selects no Case and falls
            ' through to the closing call.
            Case "CbxPhonebookVoiceBoxMode16"
                If Sndr.SelectedIndex = 0 Then
                    KXGOut.DTMFToneSlot16 = $"H{NumUpDownPhonebookVoiceboxNumber16.Value}"
                ElseIf Sndr.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot16 = $"M{NumUpDownPhonebookVoiceboxNumber16.Value}"
                ElseIf Sndr.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot16 = $"0"
                    NumUpDownPhonebookVoiceboxNumber16.Value = 0
                End If

        End Select

        ' Runs once for every mode change, whichever branch matched, and passes KXTypes.KXG with
        ' False. The spinner handler passes the same pair after it writes a slot.
        SetKXAckOrUnackInvoker(KXTypes.KXG, False)

    End Sub

    ''' <summary>
    ''' Rebuilds one DTMF slot when its spinner changes, using the current mode of the paired combo.
    ''' A zero value is treated as a request to clear the slot: the method switches the combo to
    ''' mode 2 and returns, and the combo handler then writes the slot and makes the closing call.
    ''' For example, a spinner at 7 with mode 0 gives "H7". Lowering it to 0 switches the combo to
    ''' index 2, which stores "0".
    ''' </summary>
    Private Sub NumUpDownPhonebookVoiceboxNumber_ValueChanged(sender As Object, e As EventArgs) Handles NumUpDownPhonebookVoiceboxNumber1.ValueChanged, NumUpDownPhonebookVoiceboxNumber2.ValueChanged, NumUpDownPhonebookVoiceboxNumber3.ValueChanged,
        NumUpDownPhonebookVoiceboxNumber4.ValueChanged, NumUpDownPhonebookVoiceboxNumber5.ValueChanged, NumUpDownPhonebookVoiceboxNumber6.ValueChanged,
        NumUpDownPhonebookVoiceboxNumber7.ValueChanged, NumUpDownPhonebookVoiceboxNumber8.ValueChanged, NumUpDownPhonebookVoiceboxNumber9.ValueChanged,
        NumUpDownPhonebookVoiceboxNumber10.ValueChanged, NumUpDownPhonebookVoiceboxNumber11.ValueChanged, NumUpDownPhonebookVoiceboxNumber12.ValueChanged,
        NumUpDownPhonebookVoiceboxNumber13.ValueChanged, NumUpDownPhonebookVoiceboxNumber14.ValueChanged, NumUpDownPhonebookVoiceboxNumber15.ValueChanged, NumUpDownPhonebookVoiceboxNumber16.ValueChanged

        ' This cast follows the same rule as in the combo handler: only NumericUpDown controls may
        ' be listed in this Handles clause.
        Dim Sndr As NumericUpDown = DirectCast(sender, NumericUpDown)

        Select Case Sndr.Name
            Case "NumUpDownPhonebookVoiceboxNumber1"
                ' Zero is kept for mode 2. Without this check, a zero value with mode 0 or 1 would
                ' produce "H0" or "M0"; sending the change to the combo keeps zero and mode 2
                ' together.
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode1.SelectedIndex = 2
                    ' Exit Sub skips the closing SetKXAckOrUnackInvoker call on this path. If the
                    ' combo index actually changes, the combo handler makes that call itself. If
                    ' the combo was already at index 2, neither a slot write nor the call happens
                    ' here.
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode1.SelectedIndex = 0 Then   ' check combobox selected index
                    ' Value is a Decimal and is formatted with the current culture. For a whole
                    ' value of 25 the slot becomes "H25".
                    KXGOut.DTMFToneSlot1 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode1.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot1 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode1.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot1 = $"0"
                End If

            ' The spinner cases below repeat the slot 1 logic, each with its own combo, spinner
            ' and slot.
            Case "NumUpDownPhonebookVoiceboxNumber2"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode2.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode2.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot2 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode2.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot2 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode2.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot2 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber3"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode3.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode3.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot3 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode3.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot3 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode3.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot3 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber4"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode4.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode4.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot4 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode4.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot4 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode4.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot4 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber5"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode5.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode5.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot5 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode5.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot5 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode5.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot5 = $"0"
                    CbxPhonebookVoiceBoxMode5.SelectedIndex = 2
                End If

            Case "NumUpDownPhonebookVoiceboxNumber6"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode6.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode6.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot6 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode6.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot6 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode6.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot6 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber7"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode7.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode7.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot7 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode7.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot7 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode7.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot7 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber8"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode8.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode8.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot8 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode8.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot8 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode8.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot8 = $"0"
                End If

            ' Slots 9 to 16 repeat the zero check and the mode lookup without change; only the
            ' control and property suffixes differ.
            Case "NumUpDownPhonebookVoiceboxNumber9"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode9.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode9.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot9 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode9.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot9 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode9.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot9 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber10"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode10.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode10.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot10 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode10.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot10 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode10.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot10 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber11"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode11.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode11.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot11 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode11.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot11 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode11.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot11 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber12"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode12.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode12.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot12 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode12.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot12 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode12.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot12 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber13"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode13.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode13.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot13 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode13.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot13 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode13.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot13 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber14"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode14.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode14.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot14 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode14.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot14 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode14.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot14 = $"0"
                End If

            Case "NumUpDownPhonebookVoiceboxNumber15"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode15.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode15.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot15 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode15.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot15 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode15.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot15 = $"0"
                End If

            ' This is the last slot. A sender whose Name matches no Case still reaches the closing
            ' call below.
            Case "NumUpDownPhonebookVoiceboxNumber16"
                If Sndr.Value = 0 Then
                    CbxPhonebookVoiceBoxMode16.SelectedIndex = 2
                    Exit Sub
                End If

                If CbxPhonebookVoiceBoxMode16.SelectedIndex = 0 Then   ' check combobox selected index
                    KXGOut.DTMFToneSlot16 = $"H{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode16.SelectedIndex = 1 Then
                    KXGOut.DTMFToneSlot16 = $"M{Sndr.Value}"
                ElseIf CbxPhonebookVoiceBoxMode16.SelectedIndex = 2 Then
                    KXGOut.DTMFToneSlot16 = $"0"
                End If
        End Select
        ' Reached only for non-zero values or an unmatched name, after any slot write. It passes
        ' the same KXTypes.KXG and False pair as the combo handler.
        SetKXAckOrUnackInvoker(KXTypes.KXG, False)

    End Sub


#End Region

    ''' <summary>
    ''' Stores the spam filter combo's zero-based index as text in KX2Out, so the second item
    ''' becomes "1" and a cleared selection becomes "-1". The item text is not used, so reordering
    ''' the combo's items changes the stored values.
    ''' </summary>
    Private Sub CbxVoiceCallSpamFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxVoiceCallSpamFilter.SelectedIndexChanged
        KX2Out.VoiceCallSpamFilter = CStr(CbxVoiceCallSpamFilter.SelectedIndex)
        ' Passes KXTypes.KX2 rather than KXG, because this setting is stored on KX2Out.
        SetKXAckOrUnackInvoker(KXTypes.KX2, False)
    End Sub

End Class
