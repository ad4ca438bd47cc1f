Imports Modem
Imports Encoder = Modem.SMS.Encoder

''' <summary>
''' The PDU encoder and decoder of 004_Modem on the worked examples of design/modem.md 2.7
''' (3GPP TS 23.040/23.038), through MyCserial where the program goes that way.
''' </summary>
Public Class ModemPduTests

    ''' <summary>
    ''' The destination field expected for +491701234567, shared by most of the expected PDUs.
    ''' </summary>
    Private Const DA As String = "0C91947110325476"

    ''' <summary>
    ''' The first two rows differ only in the SMSC prefix yet both have length 19, so
    ''' PDUStringLengthforAT leaves the SMSC part out: the first PDU has 40 hex digits, which is 20
    ''' octets, and dropping its one leading octet gives 19. Spaces in the number change nothing,
    ''' "%" gives the same prefix as no SMSC, and a trailing CR LF on the SMSC is dropped.
    ''' </summary>
    <Theory>
    <InlineData("", "+491701234567", "hello", "001100" & DA & "0000FF05E8329BFD06", 19)>
    <InlineData("+491710760000", "+49 170 1234567", "hello", "07919471016700001100" & DA & "0000FF05E8329BFD06", 19)>
    <InlineData("%", "01701234567", "GXQ;#KX1", "0011000B811007214365F70000FF08476C74375A6263", 21)>
    <InlineData("+491710760000" & vbCrLf, "+491701234567", "a@b_c{1}", "07919471016700001100" & DA & "0000FF0A61803832DEA0629B14", 23)>
    Public Sub EncodePDUSMS_SingleParts(smsc As String, dest As String, text As String, pdu As String, length As Integer)
        Dim sms = New MyCserial().EncodePDUSMS(smsc, dest, text)
        Assert.Equal(pdu, sms.PDUString)
        Assert.Equal(length, sms.PDUStringLengthforAT)
        ' A text that fits in one part has no NextPart.
        Assert.Null(sms.NextPart)
    End Sub

    <Fact>
    Public Sub EncodePDUSMS_160And161Characters()
        Dim one = New MyCserial().EncodePDUSMS("", "+491701234567", New String("A"c, 160))
        ' 160 characters still fit in one part. The 154 for AT+CMGS counts every octet after the
        ' leading 00.
        Assert.Equal("001100" & DA & "0000FFA0" & String.Concat(Enumerable.Repeat("C16030180C0683", 20)), one.PDUString)
        Assert.Equal(154, one.PDUStringLengthforAT)
        ' Each part of a long message is its own PDU with its own AT+CMGS length.
        Dim two = New MyCserial().EncodePDUSMS("", "+491701234567", New String("A"c, 161))
        Assert.Equal(154, two.PDUStringLengthforAT)
        ' The second part carries only the 161st character, and its AT length is 28.
        Assert.Equal(28, two.NextPart.PDUStringLengthforAT)
        ' The two hex digits the pattern leaves open sit where the Encoder test below shows its
        ' ReferenceNumber (2A), so they hold a reference that MyCserial picks itself.
        Assert.Matches("^005100" & DA & "0000FF0F050003..020282C16030180C0601$", two.NextPart.PDUString)
        ' The eight hex digits from offset 30 include that reference, so both parts must carry the
        ' same one.
        Assert.Equal(two.PDUString.Substring(30, 8), two.NextPart.PDUString.Substring(30, 8))
        Assert.Null(two.NextPart.NextPart)
    End Sub

    <Fact>
    Public Sub Encoder_StatusReportUcs2AndConcatenation()
        Dim one As New Encoder.SMS With {.TP_Destination_Address = "+491701234567", .TP_User_Data = "hello",
            .TP_Status_Report_Request = Encoder.SMS.ENUM_TP_SRI.Request_SMS_Report}
        ' Compared with the plain "hello" PDU, only the second pair of hex digits changes, from 11
        ' to 31.
        Assert.Equal("003100" & DA & "0000FF05E8329BFD06", one.GetSMSPDUCode())
        one = New Encoder.SMS With {.TP_Destination_Address = "+491701234567", .TP_User_Data = "Hallo ä",
            .TP_Data_Coding_Scheme = Encoder.SMS.ENUM_TP_DCS.UCS2}
        ' In UCS2 each character takes four hex digits, so "Hallo ä", seven characters, is
        ' preceded by a length of 0E, 14 octets.
        Assert.Equal("001100" & DA & "0008FF0E00480061006C006C006F002000E4", one.GetSMSPDUCode())

        Dim long1 As New Encoder.ConcatenatedShortMessage With {.TP_Destination_Address = "+491701234567", .ReferenceNumber = &H2A,
            .TP_User_Data = New String("A"c, 161)}
        Dim parts = long1.GetEMSPDUCode()
        ' A0 and 0F are the user-data lengths of the two parts in septets, 160 and 15: 7 header
        ' septets plus 153 and plus 8 characters.
        Assert.Equal("005100" & DA & "0000FFA00500032A020182" & String.Concat(Enumerable.Repeat("C16030180C0683", 19)), parts(0))
        Assert.Equal("005100" & DA & "0000FF0F0500032A020282C16030180C0601", parts(1))
        long1.ReferenceNumber = 1
        long1.TP_User_Data = String.Concat(Enumerable.Repeat("0123456789", 17))
        parts = long1.GetEMSPDUCode()
        Assert.StartsWith("005100" & DA & "0000FFA00500030102016031D98C56B3DD70", parts(0))
        ' 170 digits leave 17 for the second part, so its length is 7 + 17 = 24 septets, 18 in
        ' hex.
        Assert.Equal("005100" & DA & "0000FF1805000301020266B49AED86CBC162B219AD66BBE172", parts(1))
        ' An ESC pair is never split: it moves to the next part.
        long1.TP_User_Data = New String("x"c, 152) & "{" & New String("y"c, 5)
        parts = long1.GetEMSPDUCode()
        ' The two hex digits at offset 28 are those length bytes. 152 x's plus the 7 header
        ' septets make 159 (9F); the ESC pair for "{" does not fit in the one septet left, so the
        ' second part holds 7 + 2 + 5 = 14 (0E).
        Assert.Equal({"9F", "0E"}, parts.Select(Function(p) p.Substring(28, 2)).ToArray())
    End Sub

    <Theory>
    <InlineData("0791947101670000040C9194711032547600004230514103544005E8329BFD06", "+491701234567", "2024-03-15 14:30:45", "hello")>
    <InlineData("0791947101670000040C9194711032547600004230514103544009476C74B7C4C6407B", "+491701234567", "2024-03-15 14:30:45", "GXQ;KX1 ä")>
    <InlineData("07919471016700000407D0D4F29C0E00004230514103544002E834", "Test", "2024-03-15 14:30:45", "hi")>
    <InlineData("00040B811007214365F70008423051410354290E00480061006C006C006F002000E4", "01701234567", "2024-03-15 14:30:45", Nothing)>
    <InlineData("0791947101670000440C919471103254760000423051410354400C0500032A0202EE6F399B0C", "+491701234567", "2024-03-15 14:30:45", "world")>
    <InlineData("0011000C919471103254760000FF05E8329BFD06", Nothing, Nothing, Nothing)>
    <InlineData("", Nothing, Nothing, Nothing)>
    <InlineData("0791947101670000040C91947110325476000042305141035440", "+491701234567", "2024-03-15 14:30:45", "")>
    Public Sub DecodeReceivedPDUString_Deliver(pdu As String, sender As String, time As String, text As String)
        Dim port As New MyCserial
        Dim got As SMSStructure = Nothing
        AddHandler port.SMSReceived, Sub(s) got = s
        port.DecodeReceivedPDUString(pdu & vbCrLf)
        ' A null sender marks the rows that must raise no SMSReceived: the empty line, and the
        ' encoder's own "hello" PDU from the first encoding test.
        If sender Is Nothing Then
            Assert.Null(got)
            Return
        End If
        Assert.Equal(sender, got.sender)
        Assert.Equal(Date.Parse(time), got.xdate)
        ' A null text skips the text check, as in the UCS2 row. The last row is the first row's
        ' bytes without user data and must give an empty text.
        If text IsNot Nothing Then Assert.Equal(text, got.Text)
    End Sub

End Class
