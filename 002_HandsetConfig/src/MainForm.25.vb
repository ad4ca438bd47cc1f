' Declares the data model for configuring a handset. The form's part adds callback delegate types
' and a KXTypes enum, and each standalone class below holds one block of settings as public fields
' with defaults. Every block class ends with the same two flags, NeedsToBeSend and
' IsAcknowledgedFromDevice, and these flags and the field values are the only state these types
' carry. The classes have no methods and no validation, so any range or format rule must be
' enforced by the code that fills and sends them. The enum gives each block, and each slot of the
' shared MK type, an integer index from 0 to 41.
Imports System.Data.SqlClient
Imports System.Net.Http
Imports Modem.SerialPorts

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region "Delegates"
    ''' <summary>
    ''' Each delegate takes exactly one argument and returns nothing. That is the shape needed to
    ''' pass an instance, with that argument, to Control.Invoke or BeginInvoke when a form control
    ''' must be updated from another thread. The three text delegates here share an identical
    ''' signature and differ only in name.
    ''' </summary>
    Private Delegate Sub UpdateTextBoxDelegate(ByVal [text] As String)
    Private Delegate Sub UpdateTextBoxISMLogDelegate(ByVal [text] As String)
    Private Delegate Sub UpdateListBoxDelegate(ByVal [text] As String)
    ''' <summary>
    ''' There is one delegate per MK slot, and all take the same MK type. The slot is fixed by which
    ''' delegate is used, not by anything stored in the MK object, because MK has no index field.
    ''' </summary>
    Private Delegate Sub FillFromInComingMK1Delegate(ByVal MK1 As MK)
    Private Delegate Sub FillFromInComingMK2Delegate(ByVal MK2 As MK)
    Private Delegate Sub FillFromInComingMK3Delegate(ByVal MK3 As MK)
    Private Delegate Sub FillFromInComingMK4Delegate(ByVal MK4 As MK)
    Private Delegate Sub FillFromInComingMK5Delegate(ByVal MK5 As MK)
    Private Delegate Sub FillFromInComingMK6Delegate(ByVal MK6 As MK)
    Private Delegate Sub FillFromInComingMK7Delegate(ByVal MK7 As MK)
    Private Delegate Sub FillFromInComingMK8Delegate(ByVal MK8 As MK)
    Private Delegate Sub FillFromInComingMK9Delegate(ByVal MK9 As MK)
    Private Delegate Sub FillFromInComingMK15Delegate(ByVal MK15 As MK)
    Private Delegate Sub FillFromInComingMK16Delegate(ByVal MK16 As MK)
    Private Delegate Sub UpdateStripModemTextDelegate(ByVal [text] As String)
    ''' <summary>
    ''' Passes a KXAcknowledgement value rather than one of the block classes below.
    ''' </summary>
    Private Delegate Sub SetKXAckOrUnackDelegate(ByVal KXAck As KXAcknowledgement)
    ''' <summary>
    ''' The delegates from here on are Public, unlike those above, so code outside MainForm can
    ''' declare and create them; each still carries a single String or Boolean.
    ''' </summary>
    Public Delegate Sub RSSIDelegate(ByVal RSSI As String)
    Public Delegate Sub PasswordSyncDelegate(ByVal UseABCDE As Boolean)
    Public Delegate Sub ISMStateUpdateDelegate(ByVal state As String)
    Public Delegate Sub ISMProgressbarUpdateDelegate(ByVal progress As String)
    Public Delegate Sub SMSProgressUpdateDelegate(ByVal Message As String)
#End Region

#Region "Enums"
    ''' <summary>
    ''' Values run from 0 to 41 with no gaps, so a value can index a 42-element array. Casting an
    ''' Integer outside 0 to 41 still succeeds but matches no member.
    ''' </summary>
    Public Enum KXTypes
        KX1 = 0
        KX2 = 1
        KX3 = 2
        KX4 = 3
        KX5 = 4
        KX6 = 5
        KX7 = 6
        KX8 = 7
        KX9 = 8
        GIT = 9
        ''' <summary>
        ''' The lettered blocks are numbered in an order that differs from the order of their class
        ''' declarations below. For example, KXA1 is 10 and KXP1 is 13, so look a value up here
        ''' rather than counting classes.
        ''' </summary>
        KXA1 = 10
        KXA2 = 11
        KXB = 12
        KXP1 = 13
        KXP7 = 14
        KXP13 = 15
        KXD = 16
        KXF = 17
        KXS = 18
        KXVC = 19
        KXT = 20
        KXC1 = 21
        KXC2 = 22
        KXG = 23
        ''' <summary>
        ''' MK members follow MKn = 24 + n: MK0 is 24, MK5 is 24 + 5 = 29 and MK15 is 24 + 15 = 39.
        ''' A slot number maps to its value by adding 24 and back by subtracting 24.
        ''' </summary>
        MK0 = 24
        MK1 = 25
        MK2 = 26
        MK3 = 27
        MK4 = 28
        MK5 = 29
        MK6 = 30
        MK7 = 31
        MK8 = 32
        MK9 = 33
        MK10 = 34
        MK11 = 35
        MK12 = 36
        MK13 = 37
        MK14 = 38
        MK15 = 39
        ''' <summary>
        ''' GP1 and IMSI take 40 and 41, right after the MK range, so code that treats 24 to 39 as
        ''' MK slots must not extend that range upward.
        ''' </summary>
        GP1 = 40
        IMSI = 41
    End Enum
#End Region

End Class

''' <summary>
''' Every field in this block is a String, including the on/off settings that default to "0", so a
''' caller storing a number here must convert it to text first.
''' </summary>
Public Class KX1
    'Daten, die in der App und auch im Handset eingegeben werden
    'müssen.
    Public DeviceName As String = "Manfred Mustermann"
    Public OwnNumber As String = "+41790000000"
    ''' <summary>
    ''' Blocks mix "%" defaults and empty-string defaults, so code checking whether a value was
    ''' changed must compare against the default of that specific field rather than assume one
    ''' convention.
    ''' </summary>
    Public SMSC As String = "%"
    Public SwitchOnSMS As String = "0"
    Public SwitchOffSMS As String = "0"
    Public VibratorMode As String = "0"
    Public SMSBeforeCall As String = "0"
    Public Password As String = "ABCDE"

    'Daten, die vom Handset eingelesen werden
    Public Time As String = ""
    ''' <summary>
    ''' These three start empty, so until something assigns them, a fresh instance reports empty
    ''' strings for them.
    ''' </summary>
    Public Firmware As String = ""
    Public Serialnumber As String = ""


    'Flag, ob die Daten an das Handset gesendet werden
    Public NeedsToBeSend As Boolean = False
    ''' <summary>
    ''' Starts False like NeedsToBeSend, so a new instance is neither marked for sending nor
    ''' confirmed. The two flags are independent and nothing here keeps them consistent, so code
    ''' that changes one must update the other itself if they have to agree. The same pair ends
    ''' every block class below.
    ''' </summary>
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Mixes Integer fields for melody, acknowledgement, activation and delays with String fields
''' holding numbers or "%", so each field must be read with its own type.
''' </summary>
Public Class KX2
    Public VoiceCallRedKey As String = "%"
    Public VoiceCallGreenKey As String = "%"
    Public VoiceCallBlackKey As String = "%"
    Public CallMedlody As Integer = 8
    Public SMSDestination1 As String = "%"
    Public SMSType As String = ""
    Public ConfigNumber As String = ""
    ''' <summary>
    ''' This is an Integer here, but the field of the same name in KX3 is a String that defaults to
    ''' empty, so copying between the two blocks needs a conversion and a rule for the empty case.
    ''' </summary>
    Public SMSAck As Integer = 1
    Public VoiceCallAlternativeActive As Integer = 1
    Public VoiceCallAlternativeNumber As String = "%"
    Public MaxDelayAlternativeCall As Integer = 35 'min
    ''' <summary>
    ''' A default of 600 in the stated unit of minutes is ten hours, far longer than the 35 minutes
    ''' of MaxDelayAlternativeCall above.
    ''' </summary>
    Public MaxDelayForSOSEscalation As Integer = 600 'min
    Public VoiceCallSpamFilter As String = "0"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Time limits and intervals are Integers defaulting mostly to 0. The SMS acknowledgement settings
''' near the end are Strings ("120" and "3"), so arithmetic on them needs parsing first.
''' </summary>
Public Class KX3
    Public SendAlarmSMS As String = ""
    Public TimeLimitPosDownAlarm As Integer = 0
    Public TimeLimitNoMotionAlarm As Integer = 0
    Public TimeLimitTimeAlarm As Integer = 0
    Public DurationPreAlarm As Integer = 30
    Public NumberSignalTones As Integer = 0
    Public DelayKeypressResetAlarm As Integer = 1
    Public IntervalSensortest As Integer = 0
    Public TimeLimitNoService As Integer = 10
    Public LifeCheckModus As Integer = 0
    Public LifeCheckInterval As Integer = 288
    Public LifeCheckVoiceCallNumber As String = ""
    Public RemoteSwitch As Integer = 0
    Public BeaconReceiver As Integer = 0
    Public Muting As Integer = 0
    Public SMSForward As Integer = 0
    Public SMSForwardNr1 As String = ""
    Public SMSForwardNr2 As String = ""
    Public SMSAck As String = ""
    Public SMSAckDelay As String = "120"
    Public SMSAckTrials As String = "3"
    Public LifeCheckManual As Integer = 0
    Public LifeCheckPreAlarm As Integer = 0
    Public FallDetection As Integer = 0
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Holds 32 settings plus the two flags, mostly Integer switches and times. String fields hold
''' values that must keep an exact text form, such as the fixed-width ID fields below.
''' </summary>
Public Class KX4
    Public CallSOS As Integer = 0
    Public CallSOSNumber As String = "%"
    Public ResetPersonalAlarm As Integer = 0
    Public BeaconFilterBlockTime As Integer = 120
    Public BeaconFilterBlockTimeAllBeacons As Integer = 0
    Public BeaconFilterResetTime As Integer = 0
    Public BeaconBatEmptySMS As Integer = 0
    Public DaylightSaving As Integer = 1
    Public SMSLanguage As String = "0"
    Public BeaconFacilityID As String = "0000" 'speichert 4 ziffer hex
    ''' <summary>
    ''' Defaults to ten zeros. Like BeaconFacilityID, it is kept as a String so leading zeros
    ''' survive, which an Integer would drop.
    ''' </summary>
    Public BeaconIndividualID As String = "0000000000"
    Public BeaconFilterGPS_GEO As Integer = 1
    Public BeaconFilterGMT As Integer = 1
    Public BeaconFilterGSO As Integer = 1
    Public CentralCallbackNumber As String = ""
    Public BeaconFilterMode As Integer = 0
    Public BeaconFilterInterval As Integer = 30
    Public Sensortest As Integer = 0
    Public WatchmenInterval As Integer = 0
    Public WatchmenGEODisctance As Integer = 0
    Public RedButtonPushAlarmDelay As Integer = 0
    ''' <summary>
    ''' RedButtonPushAlarmDelay defaults to 0 and this one to 10, so out of the box only the SOS
    ''' push is delayed.
    ''' </summary>
    Public CallSOSButtonPushDelay As Integer = 10
    Public TimeSync As String = "7"
    Public AutomaticCallAccept As String = "0"
    Public NumberOfRingTonesAutoHookUp As Integer = 4
    Public KeepOnInCharger As Integer = 0
    Public Damping As Integer = 15
    ''' <summary>
    ''' This language setting uses a two-letter text code, while SMSLanguage above uses a numeric
    ''' string, so the two values are not interchangeable.
    ''' </summary>
    Public LanguageVoiceAnnounces As String = "en"
    Public VibratorOnNahortung As Integer = 0
    Public MuteOnAlarmBitmask As String = "0"
    Public HostageMuteMode As String = "0"
    Public AutomaticSwitchOnTime As String = "0"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' APN settings come as a manual set and an automatic set, each with its own connection state
''' defaulting to "0"; only the manual set has username and password fields.
''' </summary>
Public Class KX5
    Public ManualAPN As String = "%"
    Public ManualAPNConState As String = "0"
    Public ManualAPNUsername As String = ""
    Public ManualAPNPassword As String = ""
    Public UseOnlyManualAPN As String = "0"
    Public AutomaticAPN As String = ""
    Public AutomaticAPNConState As String = "0"
    ''' <summary>
    ''' Starts empty rather than with a date, so code formatting or parsing it must accept an empty
    ''' value.
    ''' </summary>
    Public APNDBDate As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' The port is kept as a String, so it must be parsed before use as a numeric port, and a
''' non-numeric value fails at that point rather than when stored.
''' </summary>
Public Class KX6
    Public SUPLServer As String = "supl.google.com" 'A-GPS server
    Public SUPLPort As String = "7276"  'A-GPS port
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Every setting is a String, including angles, sensitivities, timeouts and intervals with defaults
''' such as "45" and "300". PosixTimeZone alone defaults to empty.
''' </summary>
Public Class KX7
    Public PosixTimeZone As String = ""
    Public PosdownAngle As String = "45"
    Public MotionSensitive As String = "75"
    Public LossAlarm As String = "0"
    Public SwitchOnWithRedButton As String = "1"
    Public EscapeTimeout As String = "0"
    Public EscapeInterval As String = "300"
    Public StopOnAck As String = "0"
    Public EscapePreAlarm As String = "7"
    Public AllwaysHandsfree As String = "0"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Two pressure-related fields default to empty text, while the rest default to "0" or "1". Being
''' Strings, a decimal pressure value is stored in whatever text format the writer uses.
''' </summary>
Public Class KX8
    Public AllowAutomaticAnswerOnlyFromAuthorizedNumbers As String = "1"
    Public UseBeaconEcoMode As String = "0"
    Public EcoModeNetworkID As String = "0"
    Public Deviceturn90Deg As String = "0"
    Public PressureAdjustValue As String = ""
    Public SerialNumberOfPressureReferenceStation As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Describes five geofences with the same three fields, suffixed 1 to 5. The fence index lives only
''' in the field name, so each fence must be handled field by field rather than by looping over an
''' array.
''' </summary>
Public Class KX9
    'alle nicht geaenderten daten muessen mit 0 vor dem senden aufgef llt werden

    Public GeoFencingType1 As String = "0"
    ''' <summary>
    ''' Every field here starts as "0", so a fresh instance already meets the filling rule above,
    ''' and assigning an empty string to any of them would break it.
    ''' </summary>
    Public GeoFencingReason1 As String = "0"
    Public GeoFencingLocationSet1 As String = "0"
    Public GeoFencingType2 As String = "0"
    Public GeoFencingReason2 As String = "0"
    Public GeoFencingLocationSet2 As String = "0"
    Public GeoFencingType3 As String = "0"
    Public GeoFencingReason3 As String = "0"
    Public GeoFencingLocationSet3 As String = "0"
    Public GeoFencingType4 As String = "0"
    Public GeoFencingReason4 As String = "0"
    Public GeoFencingLocationSet4 As String = "0"
    Public GeoFencingType5 As String = "0"
    Public GeoFencingReason5 As String = "0"
    Public GeoFencingLocationSet5 As String = "0"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Holds only firmware identification, with all three values starting empty, yet it carries the
''' same send and acknowledgement flags as the configurable blocks.
''' </summary>
Public Class GIT
    Public FirmwareHash As String = ""
    Public FirmwareDate As String = ""
    Public TelitFirmwareVersion As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Phone numbers 1 to 16 are spread over three classes: KXP1 holds 1 to 6, KXP7 holds 7 to 12 and
''' KXP13 holds 13 to 16. For example, phone 9 is KXP7.PhoneNumber9.
''' </summary>
Public Class KXP1
    Public PhoneNumber1 As String = "%"
    Public PhoneNumber2 As String = "%"
    Public PhoneNumber3 As String = "%"
    Public PhoneNumber4 As String = "%"
    Public PhoneNumber5 As String = "%"
    Public PhoneNumber6 As String = "%"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

Public Class KXP7
    Public PhoneNumber7 As String = "%"
    Public PhoneNumber8 As String = "%"
    Public PhoneNumber9 As String = "%"
    Public PhoneNumber10 As String = "%"
    Public PhoneNumber11 As String = "%"
    Public PhoneNumber12 As String = "%"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

Public Class KXP13
    Public PhoneNumber13 As String = "%"
    Public PhoneNumber14 As String = "%"
    Public PhoneNumber15 As String = "%"
    Public PhoneNumber16 As String = "%"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' KXA1 and KXA2 have identical shapes and both name their field URI1, so the two blocks are told
''' apart only by their type or KXTypes value.
''' </summary>
Public Class KXA1
    Public URI1 As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

Public Class KXA2
    Public URI1 As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Holds up to five serial numbers, empty by default, and three reaction settings stored as Strings
''' defaulting to "0", "0" and "1".
''' </summary>
Public Class KXB
    Public ReactToPanicButtons As String = "0"
    Public HowToReactToPanicButtons As String = "0"
    Public ForwardPanicButtonBatteryEmpty As String = "1"
    Public PanicButtonSerNumber1 As String = ""
    Public PanicButtonSerNumber2 As String = ""
    Public PanicButtonSerNumber3 As String = ""
    Public PanicButtonSerNumber4 As String = ""
    Public PanicButtonSerNumber5 As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Alarm reasons 1 to 10 live here and 11 to 16 in KXC2, which adds HTTP, TCP and ISM entries for
''' 19 in all. This matches the 16 phone, one HTTP, one TCP and one ISM gateway channel of KXS.
''' Every entry shares one default string.
''' </summary>
Public Class KXC1
    Public AlarmReason1 As String = "31981314"
    Public AlarmReason2 As String = "31981314"
    Public AlarmReason3 As String = "31981314"
    Public AlarmReason4 As String = "31981314"
    Public AlarmReason5 As String = "31981314"
    Public AlarmReason6 As String = "31981314"
    Public AlarmReason7 As String = "31981314"
    Public AlarmReason8 As String = "31981314"
    Public AlarmReason9 As String = "31981314"
    Public AlarmReason10 As String = "31981314"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

Public Class KXC2
    Public AlarmReason11 As String = "31981314"
    Public AlarmReason12 As String = "31981314"
    Public AlarmReason13 As String = "31981314"
    Public AlarmReason14 As String = "31981314"
    Public AlarmReason15 As String = "31981314"
    Public AlarmReason16 As String = "31981314"

    ''' <summary>
    ''' These three entries follow the 16 numbered ones, in the same order as the HTTP, TCP and ISM
    ''' gateway channels that follow the phone entries in KXS.
    ''' </summary>
    Public AlarmReasonHTTP As String = "31981314"
    Public AlarmReasonTCP As String = "31981314"
    Public AlarmReasonISM As String = "31981314"

    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Five free-text labels with English defaults, one for information and one each for automatic and
''' wanted accident and holdup alarms.
''' </summary>
Public Class KXD
    Public TextClassInformation As String = "Info"
    Public TextClassAutomaticAlarmsAccidents As String = "Accident (autom.)"
    Public TextClassAutomaticAlarmsHoldups As String = "Holdup (autom.)"
    Public TextClassWantedAlarmsAccidents As String = "Accident"
    Public TextClassWantedAlarmsHoldups As String = "Holdup"

    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Holds three Integer flags for each of slots 1 to 16, 48 settings in all, defaulting to 0. The
''' numeric suffix is the slot, in the same 1 to 16 range as the phone numbers in KXP1, KXP7 and
''' KXP13.
''' </summary>
Public Class KXF
    Public Autoanswer1 As Integer = 0
    Public IsCenter1 As Integer = 0
    Public CanConfigure1 As Integer = 0
    Public Autoanswer2 As Integer = 0
    Public IsCenter2 As Integer = 0
    Public CanConfigure2 As Integer = 0
    Public Autoanswer3 As Integer = 0
    Public IsCenter3 As Integer = 0
    Public CanConfigure3 As Integer = 0
    Public Autoanswer4 As Integer = 0
    Public IsCenter4 As Integer = 0
    Public CanConfigure4 As Integer = 0
    Public Autoanswer5 As Integer = 0
    Public IsCenter5 As Integer = 0
    Public CanConfigure5 As Integer = 0
    Public Autoanswer6 As Integer = 0
    Public IsCenter6 As Integer = 0
    Public CanConfigure6 As Integer = 0
    Public Autoanswer7 As Integer = 0
    Public IsCenter7 As Integer = 0
    Public CanConfigure7 As Integer = 0
    Public Autoanswer8 As Integer = 0
    Public IsCenter8 As Integer = 0
    Public CanConfigure8 As Integer = 0
    Public Autoanswer9 As Integer = 0
    Public IsCenter9 As Integer = 0
    Public CanConfigure9 As Integer = 0
    Public Autoanswer10 As Integer = 0
    Public IsCenter10 As Integer = 0
    Public CanConfigure10 As Integer = 0
    Public Autoanswer11 As Integer = 0
    Public IsCenter11 As Integer = 0
    Public CanConfigure11 As Integer = 0
    Public Autoanswer12 As Integer = 0
    Public IsCenter12 As Integer = 0
    Public CanConfigure12 As Integer = 0
    Public Autoanswer13 As Integer = 0
    Public IsCenter13 As Integer = 0
    Public CanConfigure13 As Integer = 0
    Public Autoanswer14 As Integer = 0
    Public IsCenter14 As Integer = 0
    Public CanConfigure14 As Integer = 0
    Public Autoanswer15 As Integer = 0
    Public IsCenter15 As Integer = 0
    Public CanConfigure15 As Integer = 0
    Public Autoanswer16 As Integer = 0
    Public IsCenter16 As Integer = 0
    Public CanConfigure16 As Integer = 0

    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Holds two wait settings and then sixteen DTMF tone slots, all Strings starting at "0" in line
''' with the filling rule below.
''' </summary>
Public Class KXG

    'auch hier, alle nicht ver nderten daten muessen mit 0 aufgef llt werden
    Public WaitUntilHumanKeyPress As String = "0"
    Public WaitUntilMachinePlayedTone As String = "0"
    Public DTMFToneSlot1 As String = "0"
    Public DTMFToneSlot2 As String = "0"
    Public DTMFToneSlot3 As String = "0"
    Public DTMFToneSlot4 As String = "0"
    Public DTMFToneSlot5 As String = "0"
    Public DTMFToneSlot6 As String = "0"
    Public DTMFToneSlot7 As String = "0"
    Public DTMFToneSlot8 As String = "0"
    Public DTMFToneSlot9 As String = "0"
    Public DTMFToneSlot10 As String = "0"
    Public DTMFToneSlot11 As String = "0"
    Public DTMFToneSlot12 As String = "0"
    Public DTMFToneSlot13 As String = "0"
    Public DTMFToneSlot14 As String = "0"
    Public DTMFToneSlot15 As String = "0"
    Public DTMFToneSlot16 As String = "0"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Four named call slots and sixteen priority slots, all Strings with the same "%" default as the
''' phone numbers in KXP1.
''' </summary>
Public Class KXVC
    Public SlotSOS As String = "%"
    Public SlotLifecheckVoice As String = "%"
    Public SlotGreen As String = "%"
    Public SlotBlack As String = "%"
    Public PrioRedPhoneSlot1 As String = "%"
    Public PrioRedPhoneSlot2 As String = "%"
    Public PrioRedPhoneSlot3 As String = "%"
    Public PrioRedPhoneSlot4 As String = "%"
    Public PrioRedPhoneSlot5 As String = "%"
    Public PrioRedPhoneSlot6 As String = "%"
    Public PrioRedPhoneSlot7 As String = "%"
    Public PrioRedPhoneSlot8 As String = "%"
    Public PrioRedPhoneSlot9 As String = "%"
    Public PrioRedPhoneSlot10 As String = "%"
    Public PrioRedPhoneSlot11 As String = "%"
    Public PrioRedPhoneSlot12 As String = "%"
    Public PrioRedPhoneSlot13 As String = "%"
    Public PrioRedPhoneSlot14 As String = "%"
    Public PrioRedPhoneSlot15 As String = "%"
    Public PrioRedPhoneSlot16 As String = "%"
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' A single template string that starts empty; any length or content limit must be enforced by the
''' code that fills it.
''' </summary>
Public Class KXT
    Public SMSTemplate As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Covers nineteen channels: SMS phones 1 to 16, then one HTTP, one TCP and one ISM gateway
''' channel. Each has an Integer priority plus String type and language, giving 19 × 3 = 57
''' settings, all defaulting to 0 or "0".
''' </summary>
Public Class KXS
    Public PrioSMSPhone1 As Integer = 0
    Public TypeSMSPhone1 As String = "0"
    Public LangSMSPhone1 As String = "0"
    Public PrioSMSPhone2 As Integer = 0
    Public TypeSMSPhone2 As String = "0"
    Public LangSMSPhone2 As String = "0"
    Public PrioSMSPhone3 As Integer = 0
    Public TypeSMSPhone3 As String = "0"
    Public LangSMSPhone3 As String = "0"
    Public PrioSMSPhone4 As Integer = 0
    Public TypeSMSPhone4 As String = "0"
    Public LangSMSPhone4 As String = "0"
    Public PrioSMSPhone5 As Integer = 0
    Public TypeSMSPhone5 As String = "0"
    Public LangSMSPhone5 As String = "0"
    Public PrioSMSPhone6 As Integer = 0
    Public TypeSMSPhone6 As String = "0"
    Public LangSMSPhone6 As String = "0"
    Public PrioSMSPhone7 As Integer = 0
    Public TypeSMSPhone7 As String = "0"
    Public LangSMSPhone7 As String = "0"
    Public PrioSMSPhone8 As Integer = 0
    Public TypeSMSPhone8 As String = "0"
    Public LangSMSPhone8 As String = "0"
    Public PrioSMSPhone9 As Integer = 0
    Public TypeSMSPhone9 As String = "0"
    Public LangSMSPhone9 As String = "0"
    Public PrioSMSPhone10 As Integer = 0
    Public TypeSMSPhone10 As String = "0"
    Public LangSMSPhone10 As String = "0"
    Public PrioSMSPhone11 As Integer = 0
    Public TypeSMSPhone11 As String = "0"
    Public LangSMSPhone11 As String = "0"
    Public PrioSMSPhone12 As Integer = 0
    Public TypeSMSPhone12 As String = "0"
    Public LangSMSPhone12 As String = "0"
    Public PrioSMSPhone13 As Integer = 0
    Public TypeSMSPhone13 As String = "0"
    Public LangSMSPhone13 As String = "0"
    Public PrioSMSPhone14 As Integer = 0
    Public TypeSMSPhone14 As String = "0"
    Public LangSMSPhone14 As String = "0"
    Public PrioSMSPhone15 As Integer = 0
    Public TypeSMSPhone15 As String = "0"
    Public LangSMSPhone15 As String = "0"
    Public PrioSMSPhone16 As Integer = 0
    Public TypeSMSPhone16 As String = "0"
    Public LangSMSPhone16 As String = "0"
    Public PrioHttp1 As Integer = 0
    Public TypeHttp1 As String = "0"
    Public LangHttp1 As String = "0"
    Public PrioTCP As Integer = 0
    Public TypeTCP As String = "0"
    Public LangTCP As String = "0"
    Public PrioISMGateway1 As Integer = 0
    Public TypeISMGateway1 As String = "0"
    Public LangISMGateway1 As String = "0"

    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Holds the PIN as a String, so leading zeros survive; it defaults to a fixed four-digit value.
''' </summary>
Public Class GP1
    Public PINInsideDevice As String = "9778"

    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

Public Class IMSI
    Public es As String = ""

    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class

''' <summary>
''' Every MK slot shares this one type, through both the FillFromInComingMK delegates and the MK0 to
''' MK15 enum values. An instance does not know its own slot, so the caller must track it. Both text
''' fields start empty.
''' </summary>
Public Class MK
    Public BeaconID As String = ""
    Public PlainTextName As String = ""
    Public NeedsToBeSend As Boolean = False
    Public IsAcknowledgedFromDevice As Boolean = False
End Class
