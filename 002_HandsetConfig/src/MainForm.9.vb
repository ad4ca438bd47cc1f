Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Shows a KXG record on the form: the two wait times, then sixteen DTMF slots. Any value CDec
    ''' cannot convert, or one outside a NumericUpDown's Minimum and Maximum, throws. Controls
    ''' filled before the throw keep their new values; the rest keep their old ones.
    ''' </summary>
    Public Sub FillFormFromIncommingKXG(KXG As KXG)
        ' CDec reads a string with the current culture's number format, so a wait time written as
        ' "1,5" converts differently on machines with different decimal separators. Assigning
        ' Value raises ValueChanged only when the new value differs from the one already shown.
        UpDownDTMFTimeHuman.Value = CDec(KXG.WaitUntilHumanKeyPress)
        ' The machine wait is read only after the human wait has been accepted, so a bad human
        ' value leaves both wait boxes unchanged.
        UpDownDTMFTimeMachine.Value = CDec(KXG.WaitUntilMachinePlayedTone)

        ' Slot rule: a leading "H" selects mode entry 0 and a leading "M" selects entry 1, with
        ' the rest of the text as the number. "H12" gives entry 0 and 12. Anything else selects
        ' entry 2 with number 0. The prefix check is case-sensitive, so "h12" lands in the last
        ' branch.
        If (KXG.DTMFToneSlot1).StartsWith("H") Then
            ' SelectedIndex is set before the number, so any handler that runs on the index change
            ' still sees the previous number in the paired box. Index 0 must exist in the combo
            ' box's item list or this assignment throws.
            CbxPhonebookVoiceBoxMode1.SelectedIndex = 0
            ' Replace drops every "H", not only the first one. A bare "H" leaves an empty string,
            ' which CDec rejects.
            NumUpDownPhonebookVoiceboxNumber1.Value = CDec((KXG.DTMFToneSlot1).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot1).StartsWith("M") Then
            ' Example: "M7" selects entry 1 and sets 7. A text starting with "H" never reaches
            ' this test, so "HM5" takes the first branch, where stripping the H leaves "M5" and
            ' CDec throws.
            CbxPhonebookVoiceBoxMode1.SelectedIndex = 1
            ' As with "H", every "M" is removed, so "MM3" yields 3, while "M3H" becomes "3H" and
            ' is rejected.
            NumUpDownPhonebookVoiceboxNumber1.Value = CDec((KXG.DTMFToneSlot1).Replace("M", ""))
        Else
            ' This branch also takes an empty string, lowercase prefixes and a bare number such as
            ' "12". The combo box needs at least three items for index 2 to be valid.
            CbxPhonebookVoiceBoxMode1.SelectedIndex = 2
            ' Zero replaces whatever number the box held, so the digits of an unprefixed value
            ' like "12" are discarded. The box's Minimum must be at most 0 or this assignment
            ' throws.
            NumUpDownPhonebookVoiceboxNumber1.Value = 0
        End If

        ' Slots 2 to 16 repeat the slot 1 rule. Each pair of mode box and number box carries the
        ' slot's own number. A change to the format must be made in all sixteen blocks.
        If (KXG.DTMFToneSlot2).StartsWith("H") Then
            ' Slot 2's text goes only to the controls numbered 2. A block copied without
            ' renumbering both controls and the property would write one slot's data into another
            ' slot's boxes.
            CbxPhonebookVoiceBoxMode2.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber2.Value = CDec((KXG.DTMFToneSlot2).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot2).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode2.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber2.Value = CDec((KXG.DTMFToneSlot2).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode2.SelectedIndex = 2
            ' Each branch writes both controls of its pair. A new mode can sit next to an old
            ' number only when CDec or the range check throws after SelectedIndex is set.
            NumUpDownPhonebookVoiceboxNumber2.Value = 0
        End If

        ' StartsWith is called directly on the slot property, so a Nothing slot throws
        ' NullReferenceException here rather than falling to the Else branch.
        If (KXG.DTMFToneSlot3).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode3.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber3.Value = CDec((KXG.DTMFToneSlot3).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot3).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode3.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber3.Value = CDec((KXG.DTMFToneSlot3).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode3.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber3.Value = 0
        End If

        If (KXG.DTMFToneSlot4).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode4.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber4.Value = CDec((KXG.DTMFToneSlot4).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot4).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode4.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber4.Value = CDec((KXG.DTMFToneSlot4).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode4.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber4.Value = 0
        End If

        ' A negative number such as "H-3" passes CDec, but it is accepted only if the box's
        ' Minimum allows it; otherwise setting Value throws.
        If (KXG.DTMFToneSlot5).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode5.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber5.Value = CDec((KXG.DTMFToneSlot5).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot5).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode5.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber5.Value = CDec((KXG.DTMFToneSlot5).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode5.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber5.Value = 0
        End If

        If (KXG.DTMFToneSlot6).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode6.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber6.Value = CDec((KXG.DTMFToneSlot6).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot6).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode6.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber6.Value = CDec((KXG.DTMFToneSlot6).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode6.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber6.Value = 0
        End If

        ' Example: "H0" selects entry 0 with number 0. It differs from the Else result only in the
        ' mode index.
        If (KXG.DTMFToneSlot7).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode7.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber7.Value = CDec((KXG.DTMFToneSlot7).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot7).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode7.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber7.Value = CDec((KXG.DTMFToneSlot7).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode7.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber7.Value = 0
        End If

        If (KXG.DTMFToneSlot8).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode8.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber8.Value = CDec((KXG.DTMFToneSlot8).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot8).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode8.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber8.Value = CDec((KXG.DTMFToneSlot8).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode8.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber8.Value = 0
        End If

        ' Only the first character decides the mode, so "12H" falls to the Else branch and shows
        ' entry 2 with 0, even though it contains an H.
        If (KXG.DTMFToneSlot9).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode9.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber9.Value = CDec((KXG.DTMFToneSlot9).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot9).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode9.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber9.Value = CDec((KXG.DTMFToneSlot9).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode9.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber9.Value = 0
        End If

        If (KXG.DTMFToneSlot10).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode10.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber10.Value = CDec((KXG.DTMFToneSlot10).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot10).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode10.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber10.Value = CDec((KXG.DTMFToneSlot10).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode10.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber10.Value = 0
        End If

        ' A leading space, as in " H5", fails both prefix tests, so the slot lands in the Else
        ' branch and its number is lost.
        If (KXG.DTMFToneSlot11).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode11.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber11.Value = CDec((KXG.DTMFToneSlot11).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot11).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode11.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber11.Value = CDec((KXG.DTMFToneSlot11).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode11.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber11.Value = 0
        End If

        If (KXG.DTMFToneSlot12).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode12.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber12.Value = CDec((KXG.DTMFToneSlot12).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot12).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode12.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber12.Value = CDec((KXG.DTMFToneSlot12).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode12.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber12.Value = 0
        End If

        ' The strip-all rule means "HH4" yields entry 0 and 4, because both letters are removed
        ' before CDec sees the text.
        If (KXG.DTMFToneSlot13).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode13.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber13.Value = CDec((KXG.DTMFToneSlot13).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot13).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode13.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber13.Value = CDec((KXG.DTMFToneSlot13).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode13.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber13.Value = 0
        End If

        If (KXG.DTMFToneSlot14).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode14.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber14.Value = CDec((KXG.DTMFToneSlot14).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot14).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode14.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber14.Value = CDec((KXG.DTMFToneSlot14).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode14.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber14.Value = 0
        End If

        ' Slots are filled in ascending order, so a throw in slot 15 leaves slots 1 to 14 updated
        ' and slot 16 untouched.
        If (KXG.DTMFToneSlot15).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode15.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber15.Value = CDec((KXG.DTMFToneSlot15).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot15).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode15.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber15.Value = CDec((KXG.DTMFToneSlot15).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode15.SelectedIndex = 2
            NumUpDownPhonebookVoiceboxNumber15.Value = 0
        End If

        ' The method does no validation of its own. It relies on CDec, SelectedIndex and Value to
        ' reject bad input by throwing.
        If (KXG.DTMFToneSlot16).StartsWith("H") Then
            CbxPhonebookVoiceBoxMode16.SelectedIndex = 0
            NumUpDownPhonebookVoiceboxNumber16.Value = CDec((KXG.DTMFToneSlot16).Replace("H", ""))
        ElseIf (KXG.DTMFToneSlot16).StartsWith("M") Then
            CbxPhonebookVoiceBoxMode16.SelectedIndex = 1
            NumUpDownPhonebookVoiceboxNumber16.Value = CDec((KXG.DTMFToneSlot16).Replace("M", ""))
        Else
            CbxPhonebookVoiceBoxMode16.SelectedIndex = 2
            ' Nothing runs after the final block, so the form shows the whole record only when all
            ' sixteen slots convert without throwing.
            NumUpDownPhonebookVoiceboxNumber16.Value = 0
        End If

    End Sub


End Class
