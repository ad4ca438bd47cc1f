' Copies alarm reasons 11 to 16 and the HTTP, TCP and ISM reasons from an incoming KXC2 record
' into KXC2Out.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXC2(KXC2 As KXC2)

        FillAlarmRoutingListBox()

        KXC2Out.AlarmReason11 = KXC2.AlarmReason11
        KXC2Out.AlarmReason12 = KXC2.AlarmReason12
        KXC2Out.AlarmReason13 = KXC2.AlarmReason13
        KXC2Out.AlarmReason14 = KXC2.AlarmReason14
        KXC2Out.AlarmReason15 = KXC2.AlarmReason15
        KXC2Out.AlarmReason16 = KXC2.AlarmReason16

        KXC2Out.AlarmReasonHTTP = KXC2.AlarmReasonHTTP
        KXC2Out.AlarmReasonTCP = KXC2.AlarmReasonTCP
        KXC2Out.AlarmReasonISM = KXC2.AlarmReasonISM

        ' As with KXC1, the selection is set last, once KXC2Out holds the new values.
        ListBox1.SelectedIndex = 0
    End Sub

End Class
