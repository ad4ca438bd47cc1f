''' <summary>
''' One SMS as MyCserial hands it over: a received one (sender, xdate, Text) or one to send
''' (PDUString and the AT+CMGS length of its first part; NextPart holds the following part of a
''' concatenated message).
''' </summary>
Public Class SMSStructure
    Public sender As String = ""
    Public xdate As Date
    Public Text As String = ""
    Public PDUString As String = ""
    Public PDUStringLengthforAT As Integer
    Public NextPart As SMSStructure
End Class

''' <summary>
''' An SMS waiting in the send queue. A class, so that errorcount can be raised on the item inside
''' the list.
''' </summary>
Public Class SMSOutStructure
    Public destination As String = ""
    Public text As String = ""
    Public errorcount As Integer
End Class
