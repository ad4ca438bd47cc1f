Namespace SMS
Namespace Encoder
    ''' <summary>
    ''' Builds one SMS-SUBMIT PDU (3GPP TS 23.040 9.2.2.2) with the service centre address in front,
    ''' as AT+CMGS expects it in PDU mode (TS 27.005). Relative validity period, PID 0.
    ''' </summary>
    Public Class SMS
        ''' <summary>The values are the TP-DCS octet itself.</summary>
        Public Enum ENUM_TP_DCS
            DefaultAlphabet = &H0
            UCS2 = &H8
        End Enum

        ''' <summary>The values are the relative TP-VP octet; &amp;HFF = 63 weeks.</summary>
        Public Enum ENUM_TP_VALID_PERIOD
            Maximum = &HFF
        End Enum

        ''' <summary>The value is bit 5 (TP-SRR) of the first octet.</summary>
        Public Enum ENUM_TP_SRI
            No_SMS_Report = 0
            Request_SMS_Report = 1
        End Enum

        Public Property ServiceCenterNumber As String = ""
        Public Property TP_Status_Report_Request As ENUM_TP_SRI = ENUM_TP_SRI.No_SMS_Report
        Public Property TP_Destination_Address As String = ""
        Public Property TP_Data_Coding_Scheme As ENUM_TP_DCS = ENUM_TP_DCS.DefaultAlphabet
        Public Property TP_Message_Reference As Integer
        Public Property TP_Validity_Period As ENUM_TP_VALID_PERIOD = ENUM_TP_VALID_PERIOD.Maximum
        Public Property TP_User_Data As String = ""

        ''' <summary>
        ''' One PDU, hex. 7-bit text longer than 160 septets is cut there (an ESC pair stays whole).
        ''' </summary>
        Public Function GetSMSPDUCode() As String
            If TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2 Then
                Return BuildPDU(False, UCS2Hex(TP_User_Data), TP_User_Data.Length * 2)
            End If
            Dim septets As List(Of Integer) = Gsm7.ToSeptets(TP_User_Data)
            septets = septets.GetRange(0, PartLength(septets, 0, 160))
            Return BuildPDU(False, Gsm7.Pack(septets, 0), septets.Count)
        End Function

        ''' <summary>
        ''' Number of septets from start that fit into max without splitting an ESC pair.
        ''' </summary>
        Protected Shared Function PartLength(ByVal septets As List(Of Integer), ByVal start As Integer, ByVal max As Integer) As Integer
            Dim n As Integer = Math.Min(max, septets.Count - start)
            ' ToSeptets emits 27 only as the escape before an extension code.
            If start + n < septets.Count AndAlso septets(start + n - 1) = 27 Then n -= 1
            Return n
        End Function

        Protected Shared Function UCS2Hex(ByVal text As String) As String
            Return BitConverter.ToString(Encoding.BigEndianUnicode.GetBytes(text)).Replace("-", "")
        End Function

        ''' <summary>
        ''' SCA | first octet | MR | DA | PID | DCS | VP | UDL | UD.
        ''' </summary>
        Protected Function BuildPDU(ByVal withHeader As Boolean, ByVal userData As String, ByVal udl As Integer) As String
            Dim sb As New StringBuilder
            Dim sca As String = Address(ServiceCenterNumber)
            If sca = "" Then
                sb.Append("00")
            Else
                sb.Append((sca.Length \ 2 - 1).ToString("X2")).Append(sca.Substring(2))
            End If
            Dim firstOctet As Integer = &H11 Or (CInt(TP_Status_Report_Request) << 5) Or If(withHeader, &H40, 0)
            sb.Append(firstOctet.ToString("X2"))
            sb.Append((TP_Message_Reference And &HFF).ToString("X2"))
            Dim da As String = Address(TP_Destination_Address)
            If da = "" Then da = "0081"
            sb.Append(da)
            sb.Append("00")
            sb.Append(CInt(TP_Data_Coding_Scheme).ToString("X2"))
            sb.Append(CInt(TP_Validity_Period).ToString("X2"))
            sb.Append(udl.ToString("X2"))
            sb.Append(userData)
            Return sb.ToString
        End Function

        ''' <summary>
        ''' Digit count, TOA (91 with a leading "+", else 81) and swapped BCD digits padded with F;
        ''' "" when the number holds no digit. Non-digits are ignored.
        ''' </summary>
        Protected Shared Function Address(ByVal number As String) As String
            Dim digits As New StringBuilder
            For Each c As Char In number
                If c >= "0"c AndAlso c <= "9"c Then digits.Append(c)
            Next
            If digits.Length = 0 Then Return ""
            Dim sb As New StringBuilder
            sb.Append(digits.Length.ToString("X2"))
            sb.Append(If(number.Trim.StartsWith("+"), "91", "81"))
            If digits.Length Mod 2 = 1 Then digits.Append("F")
            For i As Integer = 0 To digits.Length - 1 Step 2
                sb.Append(digits(i + 1)).Append(digits(i))
            Next
            Return sb.ToString
        End Function
    End Class

    ''' <summary>
    ''' A text too long for one SMS, cut into parts that carry a concatenation header with an 8-bit
    ''' reference (IEI 00): 153 septets or 67 UCS2 characters per part.
    ''' </summary>
    Public Class ConcatenatedShortMessage
        Inherits SMS

        Private Shared ReadOnly RandomReference As New Random

        ''' <summary>The 8-bit reference shared by all parts; random unless set.</summary>
        Public Property ReferenceNumber As Integer = RandomReference.Next(256)

        Public Function GetEMSPDUCode() As String()
            Dim parts As New List(Of String)
            Dim udls As New List(Of Integer)
            If TP_Data_Coding_Scheme = ENUM_TP_DCS.UCS2 Then
                For start As Integer = 0 To TP_User_Data.Length - 1 Step 67
                    parts.Add(UCS2Hex(TP_User_Data.Substring(start, Math.Min(67, TP_User_Data.Length - start))))
                    udls.Add(6 + parts(parts.Count - 1).Length \ 2)
                Next
            Else
                Dim septets As List(Of Integer) = Gsm7.ToSeptets(TP_User_Data)
                Dim start As Integer = 0
                While start < septets.Count
                    Dim n As Integer = PartLength(septets, start, 153)
                    ' The 6 header octets plus one fill bit take 7 septets.
                    parts.Add(Gsm7.Pack(septets.GetRange(start, n), 1))
                    udls.Add(7 + n)
                    start += n
                End While
            End If
            Dim pdus(parts.Count - 1) As String
            For i As Integer = 0 To parts.Count - 1
                Dim udh As String = "050003" & (ReferenceNumber And &HFF).ToString("X2") & parts.Count.ToString("X2") & (i + 1).ToString("X2")
                pdus(i) = BuildPDU(True, udh & parts(i), udls(i))
            Next
            Return pdus
        End Function
    End Class
End Namespace
End Namespace
