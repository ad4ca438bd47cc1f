' Loads incoming KXS and KXT records into MainForm's controls. FillFormFromIncommingKXS sets
' priority, type and language for sixteen SMS slots and for the HTTP, ISM gateway and TCP
' channels. FillFormFromIncommingKXT sets the SMS template text. Both stamp txtTimeStamp with the
' local time of loading. Type codes "0", "D", "P" and "A" become list positions 0 to 3, through
' GetIndexFromSMSType for the SMS slots and through inline If chains for the three channels, while
' language codes are used directly as list positions.
Partial Public Class MainForm
    Inherits Form

    Public Sub FillFormFromIncommingKXS(KXS As KXS)
        ' The implicit Date-to-String conversion writes the current local time, formatted with the
        ' current culture, to mark when the record was shown.
        txtTimeStamp.Text = DateTime.Now
        UpDownPrioSMS1.Value = KXS.PrioSMSPhone1
        UpDownPrioSMS2.Value = KXS.PrioSMSPhone2
        UpDownPrioSMS3.Value = KXS.PrioSMSPhone3
        UpDownPrioSMS4.Value = KXS.PrioSMSPhone4
        UpDownPrioSMS5.Value = KXS.PrioSMSPhone5
        UpDownPrioSMS6.Value = KXS.PrioSMSPhone6
        UpDownPrioSMS7.Value = KXS.PrioSMSPhone7
        UpDownPrioSMS8.Value = KXS.PrioSMSPhone8
        UpDownPrioSMS9.Value = KXS.PrioSMSPhone9
        UpDownPrioSMS10.Value = KXS.PrioSMSPhone10
        UpDownPrioSMS11.Value = KXS.PrioSMSPhone11
        UpDownPrioSMS12.Value = KXS.PrioSMSPhone12
        UpDownPrioSMS13.Value = KXS.PrioSMSPhone13
        UpDownPrioSMS14.Value = KXS.PrioSMSPhone14
        UpDownPrioSMS15.Value = KXS.PrioSMSPhone15
        UpDownPrioSMS16.Value = KXS.PrioSMSPhone16

        ' Each SMS type code is translated to a list position first; the helper returns a String,
        ' which VB converts implicitly to the Integer that SelectedIndex takes.
        CbxSMSType1.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone1)
        CbxSMSType2.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone2)
        CbxSMSType3.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone3)
        CbxSMSType4.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone4)
        CbxSMSType5.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone5)
        CbxSMSType6.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone6)
        CbxSMSType7.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone7)
        CbxSMSType8.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone8)
        CbxSMSType9.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone9)
        CbxSMSType10.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone10)
        CbxSMSType11.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone11)
        CbxSMSType12.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone12)
        CbxSMSType13.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone13)
        CbxSMSType14.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone14)
        CbxSMSType15.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone15)
        CbxSMSType16.SelectedIndex = GetIndexFromSMSType(KXS.TypeSMSPhone16)

        ' Language codes need no mapping: the stored value is taken as the zero-based list
        ' position, so it must lie within the list's items or the assignment throws.
        CbxSMSLang1.SelectedIndex = KXS.LangSMSPhone1
        CbxSMSLang2.SelectedIndex = KXS.LangSMSPhone2
        CbxSMSLang3.SelectedIndex = KXS.LangSMSPhone3
        CbxSMSLang4.SelectedIndex = KXS.LangSMSPhone4
        CbxSMSLang5.SelectedIndex = KXS.LangSMSPhone5
        CbxSMSLang6.SelectedIndex = KXS.LangSMSPhone6
        CbxSMSLang7.SelectedIndex = KXS.LangSMSPhone7
        CbxSMSLang8.SelectedIndex = KXS.LangSMSPhone8
        CbxSMSLang9.SelectedIndex = KXS.LangSMSPhone9
        CbxSMSLang10.SelectedIndex = KXS.LangSMSPhone10
        CbxSMSLang11.SelectedIndex = KXS.LangSMSPhone11
        CbxSMSLang12.SelectedIndex = KXS.LangSMSPhone12
        CbxSMSLang13.SelectedIndex = KXS.LangSMSPhone13
        CbxSMSLang14.SelectedIndex = KXS.LangSMSPhone14
        CbxSMSLang15.SelectedIndex = KXS.LangSMSPhone15
        CbxSMSLang16.SelectedIndex = KXS.LangSMSPhone16

        ' Uses the same code-to-position mapping as GetIndexFromSMSType, but inline: a code other
        ' than "0", "D", "P" or "A" leaves the current selection as it was instead of falling back
        ' to position 0.
        If (KXS.TypeHttp1 = "0") Then
            cbxHTTPType.SelectedIndex = 0
        ElseIf (KXS.TypeHttp1 = "D") Then
            cbxHTTPType.SelectedIndex = 1
        ElseIf (KXS.TypeHttp1 = "P") Then
            cbxHTTPType.SelectedIndex = 2
        ElseIf (KXS.TypeHttp1 = "A") Then
            cbxHTTPType.SelectedIndex = 3
        End If

        ' Applies the same mapping to the ISM gateway channel; an unknown code again keeps the
        ' earlier selection.
        If (KXS.TypeISMGateway1 = "0") Then
            cbxISMGatewayType.SelectedIndex = 0
        ElseIf (KXS.TypeISMGateway1 = "D") Then
            cbxISMGatewayType.SelectedIndex = 1
        ElseIf (KXS.TypeISMGateway1 = "P") Then
            cbxISMGatewayType.SelectedIndex = 2
        ElseIf (KXS.TypeISMGateway1 = "A") Then
            cbxISMGatewayType.SelectedIndex = 3
        End If


        If (KXS.TypeTCP = "0") Then
            cbxTCPType.SelectedIndex = 0
        ElseIf (KXS.TypeTCP = "D") Then
            cbxTCPType.SelectedIndex = 1
        ElseIf (KXS.TypeTCP = "P") Then
            cbxTCPType.SelectedIndex = 2
        ElseIf (KXS.TypeTCP = "A") Then
            cbxTCPType.SelectedIndex = 3
        End If

        ' The three channel languages, like the SMS ones, go straight in as list positions.
        cbxHTTPLang.SelectedIndex = KXS.LangHttp1
        cbxISMGatewayLang.SelectedIndex = KXS.LangISMGateway1
        cbxTCPLang.SelectedIndex = KXS.LangTCP

        UpDownHTTPPrio.Value = KXS.PrioHttp1
        UpDownISMGatewayPrio.Value = KXS.PrioISMGateway1
        UpDownTCPPrio.Value = KXS.PrioTCP

    End Sub

    Public Sub FillFormFromIncommingKXT(KXT As KXT)
        ' Only the timestamp and the template text change for this record; no other control is
        ' touched.
        txtTimeStamp.Text = DateTime.Now
        TxtSMSTemplate.Text = KXT.SMSTemplate
    End Sub

    Private Function GetIndexFromSMSType(SMSType As String) As String
        Dim OutIndex As String
        ' Position 0 is the fallback for any code not listed below, so "D" gives "1" but "X" gives
        ' "0".
        OutIndex = "0"

        If SMSType = "0" Then
            OutIndex = "0"
        ElseIf SMSType = "D" Then
            OutIndex = "1"
        ElseIf SMSType = "P" Then
            OutIndex = "2"
        ElseIf SMSType = "A" Then
            OutIndex = "3"
        End If

        Return OutIndex
    End Function

End Class
