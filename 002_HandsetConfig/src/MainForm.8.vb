' Copies the five class texts of an incoming KXD record into their matching text boxes, one field
' per box.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXD(KXD As KXD)
        TxtClassInformation.Text = KXD.TextClassInformation
        TxtClassAutomaticAlarmsAccidents.Text = KXD.TextClassAutomaticAlarmsAccidents
        TxtClassAutomaticAlarmsHoldups.Text = KXD.TextClassAutomaticAlarmsHoldups
        TxtClassWantedAlarmsAccidents.Text = KXD.TextClassWantedAlarmsAccidents
        TxtClassWantedAlarmsHoldups.Text = KXD.TextClassWantedAlarmsHoldups
    End Sub

End Class
