' Copies alarm reasons 1 to 10 from an incoming KXC1 record into the form's KXC1Out object rather
' than into controls.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXC1(KXC1 As KXC1)

        FillAlarmRoutingListBox()

        KXC1Out.AlarmReason1 = KXC1.AlarmReason1
        KXC1Out.AlarmReason2 = KXC1.AlarmReason2
        KXC1Out.AlarmReason3 = KXC1.AlarmReason3
        KXC1Out.AlarmReason4 = KXC1.AlarmReason4
        KXC1Out.AlarmReason5 = KXC1.AlarmReason5
        KXC1Out.AlarmReason6 = KXC1.AlarmReason6
        KXC1Out.AlarmReason7 = KXC1.AlarmReason7
        KXC1Out.AlarmReason8 = KXC1.AlarmReason8
        KXC1Out.AlarmReason9 = KXC1.AlarmReason9
        KXC1Out.AlarmReason10 = KXC1.AlarmReason10

        ' ListBox1 must hold at least one item here. Setting the index after the copy means
        ' anything reacting to the selection change already sees the new reasons.
        ListBox1.SelectedIndex = 0
    End Sub

End Class
