Namespace SMS
    ''' <summary>
    ''' The GSM 7-bit default alphabet of 3GPP TS 23.038 and the septet packing of TS 23.040, shared
    ''' by the encoder and the decoder.
    ''' </summary>
    Friend Class Gsm7
        ' Index = septet value; ChrW(27) stands for the escape to the extension table.
        Friend Shared ReadOnly Table As String =
            "@£$¥èéùìòÇ" & vbLf & "Øø" & vbCr & "Åå" &
            "Δ_ΦΓΛΩΠΨΣΘΞ" & ChrW(27) & "ÆæßÉ" &
            " !""#¤%&'()*+,-./0123456789:;<=>?" &
            "¡ABCDEFGHIJKLMNOPQRSTUVWXYZÄÖÑÜ§" &
            "¿abcdefghijklmnopqrstuvwxyzäöñüà"
        ' Characters reached with ESC, each followed by its code.
        Friend Const Extension As String = "^{}\[~]|€"
        Friend Shared ReadOnly ExtensionCodes() As Integer = {&H14, &H28, &H29, &H2F, &H3C, &H3D, &H3E, &H40, &H65}

        ''' <summary>
        ''' Septet values of a text; an extension character takes two (ESC + code), a character
        ''' outside both tables becomes "?".
        ''' </summary>
        Friend Shared Function ToSeptets(ByVal text As String) As List(Of Integer)
            Dim septets As New List(Of Integer)
            For Each c As Char In text
                Dim i As Integer = Table.IndexOf(c)
                If c <> ChrW(27) AndAlso i >= 0 Then
                    septets.Add(i)
                ElseIf Extension.IndexOf(c) >= 0 Then
                    septets.Add(27)
                    septets.Add(ExtensionCodes(Extension.IndexOf(c)))
                Else
                    septets.Add(&H3F)
                End If
            Next
            Return septets
        End Function

        ''' <summary>
        ''' Packs septets LSB first into hex octets, after fillBits zero bits.
        ''' </summary>
        Friend Shared Function Pack(ByVal septets As IEnumerable(Of Integer), ByVal fillBits As Integer) As String
            Dim sb As New StringBuilder
            Dim acc As Integer = 0
            Dim nbits As Integer = fillBits
            For Each s As Integer In septets
                acc = acc Or (s << nbits)
                nbits += 7
                While nbits >= 8
                    sb.Append((acc And &HFF).ToString("X2"))
                    acc >>= 8
                    nbits -= 8
                End While
            Next
            If nbits > 0 Then sb.Append((acc And &HFF).ToString("X2"))
            Return sb.ToString
        End Function

        ''' <summary>
        ''' Reads up to count septets starting at bit firstBit; stops where the octets end.
        ''' </summary>
        Friend Shared Function Unpack(ByVal octets() As Byte, ByVal firstBit As Integer, ByVal count As Integer) As List(Of Integer)
            Dim septets As New List(Of Integer)
            For i As Integer = 0 To count - 1
                Dim bit As Integer = firstBit + 7 * i
                If bit + 7 > octets.Length * 8 Then Exit For
                Dim v As Integer = octets(bit \ 8)
                If bit \ 8 + 1 < octets.Length Then v = v Or (CInt(octets(bit \ 8 + 1)) << 8)
                septets.Add((v >> (bit Mod 8)) And &H7F)
            Next
            Return septets
        End Function

        ''' <summary>
        ''' Hex to octets; an odd last digit or a non-hex pair ends the data.
        ''' </summary>
        Friend Shared Function HexToBytes(ByVal hex As String) As Byte()
            Dim octets As New List(Of Byte)
            Dim b As Byte
            For i As Integer = 0 To hex.Length - 2 Step 2
                If Not Byte.TryParse(hex.Substring(i, 2), Globalization.NumberStyles.HexNumber, Nothing, b) Then Exit For
                octets.Add(b)
            Next
            Return octets.ToArray
        End Function
    End Class
End Namespace
