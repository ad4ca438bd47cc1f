' Loads an incoming KXB record into the panic button controls: two reaction settings become list
' positions directly, a flag drives a check box, and five serial numbers fill text boxes.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXB(KXB As KXB)

        CbxReactToPanicButtons.SelectedIndex = KXB.ReactToPanicButtons
        CbxHowToReactToPanicButtons.SelectedIndex = KXB.HowToReactToPanicButtons

        ' Only the exact code "1" checks the box; any other value clears it.
        If (KXB.ForwardPanicButtonBatteryEmpty = "1") Then
            ChkForwardPanicButtonBatteryEmpty.Checked = True
        Else
            ChkForwardPanicButtonBatteryEmpty.Checked = False
        End If

        TxtPanicSerial1.Text = KXB.PanicButtonSerNumber1
        TxtPanicSerial2.Text = KXB.PanicButtonSerNumber2
        TxtPanicSerial3.Text = KXB.PanicButtonSerNumber3
        TxtPanicSerial4.Text = KXB.PanicButtonSerNumber4
        TxtPanicSerial5.Text = KXB.PanicButtonSerNumber5
    End Sub

End Class
