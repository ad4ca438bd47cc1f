' Declares the types of the SMS decoder namespace. These are an enum of message kinds, a
' received-message class that extends SMS_RECEIVED with a user-data header property, a class that
' stores the fields of such a header, an enum of header element identifiers, and enums for the
' text alphabet and extended characters. None of these types reads or parses PDU text itself; they
' add storage and named constants on top of the SMSBase types they inherit from.
Namespace SMS
Namespace Decoder
#Region "SmsTypes"
    Public Enum MessageTypes
        DELIVER = 0
        SUBMITTED = 1
        RECEIVED = 2
    End Enum

    Public Class SmsDeliver

    End Class

    ''' <summary>
    ''' Passes the PDU string unchanged to the SMS_RECEIVED constructor; TP_UDH is not filled by
    ''' this constructor and stays Nothing until it is assigned.
    ''' </summary>
    Public Class ReceivedSms
        Inherits SMS_RECEIVED
        Private _TP_UDH As UserDataHeader

        Public Property TP_UDH() As UserDataHeader
            Get
                Return _TP_UDH
            End Get
            Set(ByVal Value As UserDataHeader)
                _TP_UDH = Value
            End Set
        End Property

        Public Sub New(ByVal ReceivedPDU As String)
            MyBase.New(ReceivedPDU)
        End Sub
    End Class


    Public Class SmsSubmitted

    End Class

    Public Class SmsSubmitString
        Inherits SMSBase.SMS_SUBMIT
        Private _SubmitString As String

        Public Sub New()
            MyBase.New()
        End Sub

    End Class


    ''' <summary>
    ''' Plain holder for values taken from a user-data header; it does no parsing or range checks,
    ''' so any integer can be stored in each field.
    ''' </summary>
    Public Class UserDataHeader

        Private _HeaderLength As Integer
        Private _HeaderIdentifier As Integer
        Private _HeaderDataTotalLength As Integer
        Private _ToNr As Integer
        Private _FromNr As Integer

        Public Property HeaderLength() As Integer
            Get
                Return _HeaderLength
            End Get
            Set(ByVal Value As Integer)
                _HeaderLength = Value
            End Set
        End Property

        Public Property HeaderIdentifier() As Integer
            Get
                Return _HeaderIdentifier
            End Get
            Set(ByVal Value As Integer)
                _HeaderIdentifier = Value
            End Set
        End Property

        Public Property HeaderDataTotalLength() As Integer
            Get
                Return _HeaderDataTotalLength
            End Get
            Set(ByVal Value As Integer)
                _HeaderDataTotalLength = Value
            End Set
        End Property

        Public Property ToNr() As Integer
            Get
                Return _ToNr
            End Get
            Set(ByVal Value As Integer)
                _ToNr = Value
            End Set
        End Property

        Public Property FromNr() As Integer
            Get
                Return _FromNr
            End Get
            Set(ByVal Value As Integer)
                _FromNr = Value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' The values are decimal forms of the information-element identifiers, e.g. Text_Formatting 10
    ''' = 0x0A and RFC_822_E_Mail_Header 32 = 0x20. Compare them against the header byte as a
    ''' number.
    ''' </summary>
    Public Enum HeaderIdentifiers As Integer
        Concatenated_SMS_Messages_8BIT_reference = 0
        Special_SMS_Message_Indication = 1
        Reserved_N_A = 2
        Value_not_used_to_avoid_misinterpretation_as_LF_character = 3
        Application_port_addressing_scheme_8_bit_address = 4
        Application_port_addressing_scheme_16_bit_address = 5
        SMSC_Control_Parameters = 6
        UDH_Source_Indicator = 7
        Concatenated_short_messages_16bit_reference = 8
        Wireless_Control_Message_Protocol = 9
        Text_Formatting = 10
        Predefine_Sound = 11
        User_Defined_Sound = 12
        Predefined_Animation = 13
        Large_Animation = 14
        Small_Animation = 15
        Large_Picture = 16
        Small_Picture = 17
        Variable_Picture = 18
        Reserved_for_future_EMS_features = 19
        Objekt_Distribution_Indicator = 23
        Standard_WVG_object = 24
        Character_Size_WVG_object = 25
        Extended_Object = 20
        Reused_Extended_Object = 21
        Compression_Control = 22
        Reserved_for_future_EMS_features_2 = 27
        ''' <summary>
        ''' This member shares 19 with Reserved_for_future_EMS_features, and the Carriage_Return
        ''' member below shares 0 with the first member, so converting a number back to a name gives
        ''' only one name of each pair.
        ''' </summary>
        User_prompt_indicator = 19
        Extended_Object_Data_Request_Command = 26
        RFC_822_E_Mail_Header = 32
        Hyperlink_format_element = 33
        Reply_Address_Element = 34
        Enhanced_Voice_Data_Format_Class_0 = 128
        Enhanced_Voice_Data_Format_Class_1 = 129
        Enhanced_Voice_Data_Format_Class_2 = 130
        Enhanced_Voice_Data_Format_Class_3 = 131
        Enhanced_Voice_Data_Format_Class_4 = 132
        Enhanced_Voice_Data_Format_Class_5 = 133
        Enhanced_Voice_Data_Format_Class_6 = 134
        Enhanced_Voice_Data_Format_Class_7 = 135
        Value_not_used_to_avoid_misinterpretation_Carriage_Return_character = 0
        Space_GSM_03_40 = 37
    End Enum
#End Region

#Region "SmsTextDecoding"
    Public Class SMSTextDecoding
        ''' <summary>
        ''' The four members match the two-bit alphabet field of a data coding scheme: default
        ''' 7-bit, 8-bit data, UCS2 and reserved.
        ''' </summary>
        Public Enum SmsAlphabet
            [Default] = 0
            eightBit = 1
            UCS2 = 2
            Reserved = 3
        End Enum

        ''' <summary>
        ''' The values are independent constants and are not in value order, so code should compare
        ''' against the named members rather than rely on their order.
        ''' </summary>
        Public Enum ExtendedCharTable
            ESC_CharCode_DeviceControl_Character = 10
            ESC_CharCode_Contains_in_extension_table = 20
            ESC_CharCode_International_use = 40
            ESC_CharCode_handled_as_SP_Space_Character = 41
            ESC_CharCode_SPACE_AS_DEFINE_IN_ITU_T_S_0844 = 60
            ESC_CharCode_Reserved_for_future_use = 256
            ESC_CharCode_Used_as_space = 65
        End Enum

    End Class

#End Region

End Namespace
End Namespace
