Namespace SMS
Namespace Decoder
    ''' <summary>
    ''' What MyCserial needs to tell a listed PDU (SCA + TPDU, 3GPP TS 27.005 PDU mode) apart and to
    ''' read its 7-bit user data.
    ''' </summary>
    Public Class SMSBase
        ''' <summary>Unknown (0) is what a failed or skipped GetSMSType leaves behind.</summary>
        Public Enum SMSType
            Unknown = 0
            Received = 1
            Submit = 2
            StatusReport = 3
        End Enum

        ''' <summary>
        ''' The PDU as one hex string, without the CR/LF and blanks a modem line carries.
        ''' </summary>
        Friend Shared Function CleanPDU(ByVal pdu As String) As String
            If pdu Is Nothing Then Return ""
            Return pdu.Trim.ToUpperInvariant
        End Function

        ''' <summary>
        ''' From the MTI bits of the first TPDU octet (TS 23.040 9.2.3.1); Unknown for a line that is
        ''' not a PDU.
        ''' </summary>
        Public Shared Function GetSMSType(ByVal pdu As String) As SMSType
            Dim octets() As Byte = Gsm7.HexToBytes(CleanPDU(pdu))
            If octets.Length * 2 <> CleanPDU(pdu).Length OrElse octets.Length < 1 OrElse octets(0) + 1 >= octets.Length Then
                Return SMSType.Unknown
            End If
            Select Case octets(octets(0) + 1) And 3
                Case 0
                    Return SMSType.Received
                Case 1
                    Return SMSType.Submit
                Case 2
                    Return SMSType.StatusReport
            End Select
            Return SMSType.Unknown
        End Function

        ''' <summary>
        ''' The first udl septets of the packed user data, each as ChrW(septet value) with no
        ''' alphabet mapping; stops where the data ends.
        ''' </summary>
        Public Shared Function Decode7Bit(ByVal ud As String, ByVal udl As Integer) As String
            Dim sb As New StringBuilder
            For Each s As Integer In Gsm7.Unpack(Gsm7.HexToBytes(CleanPDU(ud)), 0, udl)
                sb.Append(ChrW(s))
            Next
            Return sb.ToString
        End Function

        Public Class SMS_SUBMIT
            Public Sub New()
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' An SMS-DELIVER PDU (TS 23.040 9.2.2.1) taken apart. A user data header is removed: TP_UD
    ''' then holds only the text (7-bit: re-packed from bit 0) and TP_UDL counts only the text.
    ''' A PDU that ends early leaves the fields not reached at their defaults.
    ''' </summary>
    Public Class SMS_RECEIVED
        Public Property TP_UD As String = ""
        Public Property TP_UDL As Integer
        Public Property SrcAddressValue As String = ""
        Public Property TP_SCTS As Date

        Public Sub New(ByVal pdu As String)
            Dim o() As Byte = Gsm7.HexToBytes(SMSBase.CleanPDU(pdu))
            Try
                Dim p As Integer = o(0) + 1
                Dim firstOctet As Integer = o(p)
                Dim oaDigits As Integer = o(p + 1)
                Dim toa As Integer = o(p + 2)
                Dim oaOctets As Integer = (oaDigits + 1) \ 2
                Dim oa(oaOctets - 1) As Byte
                Array.Copy(o, p + 3, oa, 0, Math.Min(oaOctets, o.Length - p - 3))
                If (toa And &H70) = &H50 Then
                    ' Alphanumeric: GSM 7-bit packed characters.
                    For Each s As Integer In Gsm7.Unpack(oa, 0, oaDigits * 4 \ 7)
                        SrcAddressValue &= Gsm7.Table(s)
                    Next
                Else
                    SrcAddressValue = If((toa And &H70) = &H10, "+", "") & SwappedBCD(oa).Substring(0, oaDigits)
                End If
                p += 3 + oaOctets + 1
                Dim dcs As Integer = o(p)
                Dim sc As String = SwappedBCD(New ArraySegment(Of Byte)(o, p + 1, 6).ToArray)
                TP_SCTS = New Date(2000 + sc.Substring(0, 2), sc.Substring(2, 2), sc.Substring(4, 2), sc.Substring(6, 2), sc.Substring(8, 2), sc.Substring(10, 2))
                p += 8
                Dim udl As Integer = o(p)
                Dim ud() As Byte = New ArraySegment(Of Byte)(o, p + 1, o.Length - p - 1).ToArray
                Dim headerOctets As Integer = If((firstOctet And &H40) <> 0 AndAlso ud.Length > 0, ud(0) + 1, 0)
                If (dcs And &HCC) = 0 OrElse (dcs And &HF4) = &HF0 Then
                    Dim headerSeptets As Integer = (headerOctets * 8 + 6) \ 7
                    Dim septets As List(Of Integer) = Gsm7.Unpack(ud, headerSeptets * 7, udl - headerSeptets)
                    TP_UD = Gsm7.Pack(septets, 0)
                    TP_UDL = septets.Count
                Else
                    TP_UDL = Math.Max(0, Math.Min(udl, ud.Length) - headerOctets)
                    TP_UD = BitConverter.ToString(ud, Math.Min(headerOctets, ud.Length), TP_UDL).Replace("-", "")
                End If
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>Semi-octets low nibble first, e.g. 94 71 -> "4917"; an F pad becomes "F".</summary>
        Private Shared Function SwappedBCD(ByVal octets() As Byte) As String
            Dim sb As New StringBuilder
            For Each b As Byte In octets
                sb.Append((b And &HF).ToString("X")).Append((b >> 4).ToString("X"))
            Next
            Return sb.ToString
        End Function
    End Class
End Namespace
End Namespace
