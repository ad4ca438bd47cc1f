' Shows the first URI of an incoming KXA2 record in txtAlarmTCP.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXA2(KXA2 As KXA2)
        txtAlarmTCP.Text = KXA2.URI1
    End Sub

End Class
