' Shows the first URI of an incoming KXA1 record in txtAlarmHTTP.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXA1(KXA1 As KXA1)
        txtAlarmHTTP.Text = KXA1.URI1
    End Sub

End Class
