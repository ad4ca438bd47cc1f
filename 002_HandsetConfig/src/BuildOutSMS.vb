''' <summary>
''' Builds the text of configuration SMS commands for a handset, with one shared function per
''' command block. Each function starts with the password, a semicolon and a block tag, then appends
''' the record's values in a fixed positional order and closes with ';'. Most blocks separate values
''' with commas; KX7 uses semicolons, and the repeated-group blocks (KX9, KXF, KXS) use ';' between
''' groups. Optional features never shift positions: phonebook mode writes empty slots, while the
''' EcoLine and EcoPlus flags append extra trailing fields. The functions share no state and can be
''' called in any order, but BuildKX3OutSMS, BuildKX4OutSMS and BuildKXGOutSMS overwrite fields of
''' the record they are given before writing it.
''' </summary>
Public Class BuildOutSMS

    ''' <summary>
    ''' Serializes a KX1 record as nine comma-terminated fields after the header, followed by ',;'.
    ''' The SMSC value is sent only when OverrideSMSC is True; otherwise its slot stays empty.
    ''' Example with OverrideSMSC False, DeviceName A, OwnNumber B and the remaining six values C to
    ''' H: 'pw;&amp;KX1 A,B,,C,D,E,F,G,H,,;'.
    ''' </summary>
    Public Shared Function BuildKX1OutSMS(ByVal KX1Out As KX1, ByVal Password As String, ByVal OverrideSMSC As Boolean) As String ' Erstellung des KX1 SMS
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp2 As String = ","
        Dim temp3 As String = ";"
        ' Every header has the form password, ';', '&', tag and a space, and the space separates
        ' the tag from the first value. The Password argument authenticates the command and is
        ' separate from the record's own Password field, which is written further down as an
        ' ordinary setting value.
        str2 = String.Format("{0};&KX1 ", Password)
        With KX1Out
            str1 &= str2
            str1 &= .DeviceName & temp2
            str1 &= .OwnNumber & temp2

            If OverrideSMSC = True Then
                str1 &= .SMSC & temp2
            Else
                ' Writing only the separator keeps the SMSC position occupied, so SwitchOnSMS
                ' stays in the fourth slot whether or not SMSC is sent.
                str1 &= temp2
            End If

            str1 &= .SwitchOnSMS & temp2
            str1 &= .SwitchOffSMS & temp2
            str1 &= .VibratorMode & temp2
            str1 &= .SMSBeforeCall & temp2
            str1 &= .Password & temp2
            str1 &= .Time & temp2
            ' Time already ends with a comma, so this adds one more empty field before the
            ' terminating semicolon, and every KX1 message therefore ends in ',,;'.
            str1 &= "," & temp3
        End With
        Return str1
    End Function

    ''' <summary>
    ''' Serializes a KX2 record as twelve positional fields, or thirteen with VoiceCallSpamFilter
    ''' when DeviceIsEcoPlus is True, then ';'. With UseAdvPhonebook True, seven slots are sent
    ''' empty: the three key numbers, SMSDestination1 and SMSType, and the alternative-call pair.
    ''' Their commas are kept, so the remaining fields keep the same indexes in both modes.
    ''' </summary>
    Public Shared Function BuildKX2OutSMS(ByVal KX2Out As KX2, ByVal Password As String, ByVal UseAdvPhonebook As Boolean, ByVal DeviceIsEcoPlus As Boolean) As String ' Erstellung des KX2 SMS

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp3 As String = ";"
        str2 = String.Format("{0};&KX2 ", Password)

        With KX2Out
            str1 &= str2
            ' Each of the three UseAdvPhonebook branches must emit exactly as many commas as the
            ' fields it would otherwise write. Changing the count in one branch alone shifts every
            ' later field by one position.
            If UseAdvPhonebook = False Then
                str1 &= .VoiceCallRedKey & temp
                str1 &= .VoiceCallGreenKey & temp
                str1 &= .VoiceCallBlackKey & temp
            Else
                str1 &= temp
                str1 &= temp
                str1 &= temp
            End If

            ' CallMedlody is always written; only the number-related fields around it are blanked
            ' in phonebook mode.
            str1 &= .CallMedlody & temp

            If UseAdvPhonebook = False Then
                str1 &= .SMSDestination1 & temp
                str1 &= .SMSType & temp
            Else
                str1 &= temp
                str1 &= temp
            End If


            ' ConfigNumber and SMSAck are sent in both phonebook modes.
            str1 &= .ConfigNumber & temp
            str1 &= .SMSAck & temp

            If UseAdvPhonebook = False Then
                str1 &= .VoiceCallAlternativeActive & temp
                str1 &= .VoiceCallAlternativeNumber & temp
            Else
                str1 &= temp
                str1 &= temp
            End If

            str1 &= .MaxDelayAlternativeCall & temp
            ' MaxDelayForSOSEscalation is the last base field and gets no trailing comma. The
            ' EcoPlus branch adds its own separator before the spam filter value, so the base
            ' message ends '...,<delay>;' and the EcoPlus message ends '...,<delay>,<filter>;'.
            str1 &= .MaxDelayForSOSEscalation.ToString
            If DeviceIsEcoPlus Then
                str1 &= temp
                str1 &= .VoiceCallSpamFilter
            End If

            str1 &= temp3
        End With

        Return str1

    End Function

    ''' <summary>
    ''' Serializes a KX3 record as 24 comma-separated fields, from SendAlarmSMS to FallDetection,
    ''' followed by ';'. No device or phonebook flag is involved, so the layout is the same for
    ''' every call.
    ''' </summary>
    Public Shared Function BuildKX3OutSMS(ByVal KX3Out As KX3, ByVal Password As String) As String ' Erstellung des KX3 SMS
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp3 As String = ";"
        str2 = String.Format("{0};&KX3 ", Password)

        ' LifeCheckVoiceCallNumber is cleared before serializing, so its slot (the twelfth field)
        ' is always sent empty whatever the record held. If KX3 is a reference type, the caller's
        ' object is changed as well.
        KX3Out.LifeCheckVoiceCallNumber = ""

        Dim str3 As String
        With KX3Out
            str1 &= str2
            str1 &= .SendAlarmSMS & temp
            str1 &= .TimeLimitPosDownAlarm & temp
            str1 &= .TimeLimitNoMotionAlarm & temp
            str1 &= .TimeLimitTimeAlarm & temp
            str1 &= .DurationPreAlarm & temp
            str1 &= .NumberSignalTones & temp
            str1 &= .DelayKeypressResetAlarm & temp
            str1 &= .IntervalSensortest & temp
            str1 &= .TimeLimitNoService & temp
            str1 &= .LifeCheckModus & temp
            str1 &= .LifeCheckInterval & temp
            str1 &= .LifeCheckVoiceCallNumber & temp
            str1 &= .RemoteSwitch & temp
            str1 &= .BeaconReceiver & temp
            str1 &= .Muting & temp
            str1 &= .SMSForward & temp
            str1 &= .SMSForwardNr1 & temp
            str1 &= .SMSForwardNr2 & temp
            str1 &= .SMSAck & temp
            str1 &= .SMSAckDelay & temp
            str1 &= .SMSAckTrials & temp
            str1 &= .LifeCheckManual & temp
            str1 &= .LifeCheckPreAlarm & temp
            ' FallDetection is the last value, so no comma follows it; the terminator is appended
            ' on the next line.
            str1 &= .FallDetection.ToString
            str1 &= temp3
            str3 = str1
        End With
        Return str3

    End Function

    ''' <summary>
    ''' Serializes a KX4 record as 29 comma-separated fields, or 32 when DeviceIsEcoPlus is True,
    ''' followed by ';'. UseAdvPhonebook blanks four fields (CallSOSNumber, SMSLanguage,
    ''' CentralCallbackNumber and AutomaticCallAccept) but keeps their separators, so positions do
    ''' not change between the two modes.
    ''' </summary>
    Public Shared Function BuildKX4OutSMS(ByVal KX4Out As KX4, ByVal Password As String, ByVal UseAdvPhonebook As Boolean, ByVal DeviceIsEcoPlus As Boolean) As String ' Erstellung des KX4 SMS

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp3 As String = ";"

        str2 = String.Format("{0};&KX4 ", Password)

        ' Precondition: CallSOSNumber must not be Nothing, because .Length is read directly. A
        ' value of up to three characters, such as '112', passes through unchanged; a longer
        ' value, such as '0123', is replaced by an empty string. The replacement is written into
        ' the passed record itself.
        If KX4Out.CallSOSNumber.Length > 3 Then ' Check ob Nummer zu lang ist. Dieser Parameter ist obsolet und wird vom Gerät überschrieben
            KX4Out.CallSOSNumber = ""
        End If

        With KX4Out
            str1 &= str2
            str1 &= .CallSOS & temp
            ' The shortened number reaches the message only when UseAdvPhonebook is False; in
            ' phonebook mode the slot is empty either way.
            If UseAdvPhonebook = False Then
                str1 &= .CallSOSNumber & temp
            Else
                str1 &= temp
            End If

            ' The beacon and daylight-saving fields between the blanked slots are always sent,
            ' regardless of UseAdvPhonebook.
            str1 &= .ResetPersonalAlarm & temp
            str1 &= .BeaconFilterBlockTime & temp
            str1 &= .BeaconFilterBlockTimeAllBeacons & temp
            str1 &= .BeaconFilterResetTime & temp
            str1 &= .BeaconBatEmptySMS & temp
            str1 &= .DaylightSaving & temp

            If UseAdvPhonebook = False Then
                str1 &= .SMSLanguage & temp
            Else
                str1 &= temp
            End If

            str1 &= .BeaconFacilityID & temp
            str1 &= .BeaconIndividualID & temp
            str1 &= .BeaconFilterGPS_GEO & temp
            str1 &= .BeaconFilterGMT & temp
            str1 &= .BeaconFilterGSO & temp

            If UseAdvPhonebook = False Then
                str1 &= .CentralCallbackNumber & temp
            Else
                str1 &= temp
            End If

            str1 &= .BeaconFilterMode & temp
            str1 &= .BeaconFilterInterval & temp
            str1 &= .Sensortest & temp
            str1 &= .WatchmenInterval & temp
            str1 &= .WatchmenGEODisctance & temp
            str1 &= .RedButtonPushAlarmDelay & temp
            str1 &= .CallSOSButtonPushDelay & temp
            str1 &= .TimeSync & temp

            If UseAdvPhonebook = False Then
                str1 &= .AutomaticCallAccept & temp
            Else
                str1 &= temp
            End If


            str1 &= .NumberOfRingTonesAutoHookUp & temp
            str1 &= .KeepOnInCharger & temp
            str1 &= .Damping & temp
            str1 &= .LanguageVoiceAnnounces & temp
            ' VibratorOnNahortung has no trailing comma because the branch below decides what
            ' follows: a plain ';' ends the base message, while EcoPlus adds a comma and three
            ' further values.
            str1 &= .VibratorOnNahortung.ToString

            If Not DeviceIsEcoPlus Then
                str1 &= temp3

            Else
                ' This comma closes VibratorOnNahortung before the three EcoPlus-only values.
                str1 &= temp
                str1 &= .MuteOnAlarmBitmask & temp
                str1 &= .HostageMuteMode & temp
                ' AutomaticSwitchOnTime is the last EcoPlus field, so it is followed directly by
                ' the terminator instead of a comma.
                str1 &= .AutomaticSwitchOnTime
                str1 &= temp3
            End If

        End With

        Return str1

    End Function

    ''' <summary>
    ''' Serializes the KX5 APN settings. Without EcoPlus only ManualAPN is sent, as in 'pw;&amp;KX5
    ''' apn;'. With EcoPlus five positions are sent: ManualAPN, an empty slot, ManualAPNUsername,
    ''' ManualAPNPassword and UseOnlyManualAPN, as in 'pw;&amp;KX5 apn,,u,p,f;'.
    ''' </summary>
    Public Shared Function BuildKX5OutSMS(ByVal KX5Out As KX5, ByVal Password As String, ByVal DeviceIsEcoPlus As Boolean) As String ' Erstellung des KX5 SMS
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp3 As String = ";"
        str2 = String.Format("{0};&KX5 ", Password)

        With KX5Out
            If Not DeviceIsEcoPlus Then
                str1 &= str2
                str1 &= .ManualAPN
                str1 &= temp3

            Else
                str1 &= str2
                str1 &= .ManualAPN & temp
                ' The extra comma leaves the second position empty, which puts the username in the
                ' third slot; without it, username, password and flag would each move one position
                ' earlier.
                str1 &= temp
                str1 &= .ManualAPNUsername & temp
                str1 &= .ManualAPNPassword & temp
                ' UseOnlyManualAPN is the last value and is followed directly by ';'.
                str1 &= .UseOnlyManualAPN
                str1 &= temp3

            End If
        End With

        Return str1

    End Function

    ''' <summary>
    ''' Serializes the KX6 block as exactly two values, SUPLServer and SUPLPort, joined by a comma,
    ''' with the port followed directly by the terminator, as in 'pw;&amp;KX6 server,port;'.
    ''' </summary>
    Public Shared Function BuildKX6OutSMS(ByVal KX6Out As KX6, ByVal Password As String) As String ' Erstellung des KX6 SMS

        ' Obacht! Funktioniert auf ECO Line und ECO Plus anders als bei der Classic Variante!
        ' Keine KXK Kürzel mehr. GSM Gateway für ECO Plus entfällt ( eine Zeile )

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp3 As String = ";"

        str2 = String.Format("{0};&KX6 ", Password)

        With KX6Out
            str1 &= str2
            str1 &= .SUPLServer & temp
            str1 &= .SUPLPort & temp3
        End With

        Return str1

    End Function

    ''' <summary>
    ''' Serializes KX7 with ';' as the field separator, unlike the comma-separated blocks, and
    ''' closes with ';'. Three fields are always sent, LossAlarm is added for EcoLine or EcoPlus,
    ''' and six more values are added for EcoPlus only, giving 3, 4 or 10 fields. Example for a
    ''' device with neither flag, with zone Z, angle 45 and sensitivity 2: 'pw;&amp;KX7 Z;45;2;'.
    ''' </summary>
    Public Shared Function BuildKX7OutSMS(ByVal KX7Out As KX7, ByVal Password As String, ByVal DeviceIsEcoLine As Boolean, ByVal DeviceIsEcoPlus As Boolean) As String ' Erstellung des KX7 SMS
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ";"
        Dim temp2 As String = ";"
        str2 = String.Format("{0};&KX7 ", Password)

        With KX7Out
            str1 &= str2
            str1 &= .PosixTimeZone & temp
            str1 &= .PosdownAngle.ToString & temp
            ' No separator follows MotionSensitive, because each optional value below carries its
            ' own leading ';'. This keeps exactly one separator between values in every flag
            ' combination.
            str1 &= .MotionSensitive.ToString

            ' Or on two Booleans gives the same result as OrElse, so LossAlarm is sent once for
            ' EcoPlus even when DeviceIsEcoLine is False, and also once when both flags are True.
            If DeviceIsEcoLine Or DeviceIsEcoPlus Then
                str1 &= temp & .LossAlarm
            End If

            ' This check is independent of the one above, so an EcoPlus device receives LossAlarm
            ' first and then these six values in this fixed order.
            If DeviceIsEcoPlus Then
                str1 &= temp & .SwitchOnWithRedButton
                str1 &= temp & .EscapeTimeout
                str1 &= temp & .EscapeInterval
                str1 &= temp & .StopOnAck
                str1 &= temp & .EscapePreAlarm
                str1 &= temp & .AllwaysHandsfree
            End If

            ' The terminator is the same character as the separator, so the last value is followed
            ' by a single ';' like every other value.
            str1 &= temp2

        End With

        Return str1


    End Function

    ''' <summary>
    ''' Serializes four KX8 values, comma-separated in a fixed order, with Deviceturn90Deg last and
    ''' followed by ';'.
    ''' </summary>
    Public Shared Function BuildKX8OutSMS(ByVal KX8Out As KX8, ByVal Password As String) As String ' Erstellung des KX8 SMS970; & KX8; 0, 0, 0, 0;
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp3 As String = ";"
        str2 = String.Format("{0};&KX8 ", Password)

        With KX8Out
            str1 &= str2
            str1 &= .AllowAutomaticAnswerOnlyFromAuthorizedNumbers & temp
            str1 &= .UseBeaconEcoMode & temp
            str1 &= .EcoModeNetworkID & temp
            str1 &= .Deviceturn90Deg & temp3
        End With

        Return str1

    End Function

    ''' <summary>
    ''' Serializes five geofencing entries, each written as Type,Reason,LocationSet, with ';' after
    ''' every entry including the fifth. The result looks like 'pw;&amp;KX9
    ''' t1,r1,l1;t2,r2,l2;t3,r3,l3;t4,r4,l4;t5,r5,l5;'. temp2 and temp3 are both ';', so the group
    ''' separator and the final terminator are the same character.
    ''' </summary>
    Public Shared Function BuildKX9OutSMS(ByVal KX9Out As KX9, ByVal Password As String) As String ' Erstellung des KX9 SMS970; & KX9; 1, 1, 1, 2, 1, 2, 3, 1, 3, 1, 4, 1, 4, 2, 5, 1, 5, 2;
        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim temp As String = ","
        Dim temp2 As String = ";"
        Dim temp3 As String = ";"
        str2 = String.Format("{0};&KX9 ", Password)

        With KX9Out
            str1 &= str2
            str1 &= .GeoFencingType1 & temp
            str1 &= .GeoFencingReason1 & temp
            ' The ';' here ends the first group; the next group starts directly with its Type
            ' value, with no space or comma in between.
            str1 &= .GeoFencingLocationSet1 & temp2

            str1 &= .GeoFencingType2 & temp
            str1 &= .GeoFencingReason2 & temp
            str1 &= .GeoFencingLocationSet2 & temp2

            str1 &= .GeoFencingType3 & temp
            str1 &= .GeoFencingReason3 & temp
            str1 &= .GeoFencingLocationSet3 & temp2

            str1 &= .GeoFencingType4 & temp
            str1 &= .GeoFencingReason4 & temp
            str1 &= .GeoFencingLocationSet4 & temp2

            str1 &= .GeoFencingType5 & temp
            str1 &= .GeoFencingReason5 & temp
            str1 &= .GeoFencingLocationSet5 & temp3

        End With

        Return str1

    End Function

    ''' <summary>
    ''' Builds the read-back request, which holds only the password and the '#GIT' command. It
    ''' carries no record data and, unlike the '&amp;' configuration blocks, has no trailing space
    ''' or semicolon.
    ''' </summary>
    Public Shared Function BuildGITOutSMS(ByVal Password As String) As String ' Erstellung der GIT SMS

        ' 4711;#GIT - Befehl zur Rückgabe aller Parameterstände vom Gerät als SMS 
        Dim str2 As String = ""
        ' '#' is used instead of the '&' prefix that every configuration builder in this class
        ' uses.
        str2 = String.Format("{0};#GIT", Password)

        Return str2

    End Function

    ''' <summary>
    ''' Packs two MK records into one message. The first goes under '&amp;MK0' after the password
    ''' header, and the second is appended under '&amp;MK1' without repeating the password, giving
    ''' 'pw;&amp;MK0 id0,name0;&amp;MK1 id1,name1;'. Each record contributes BeaconID and
    ''' PlainTextName, separated by a comma and closed by ';'.
    ''' </summary>
    Public Shared Function BuildMK0OutSMS(ByVal MK0Out As MK, ByVal MK1Out As MK, ByVal Password As String) As String ' Erstellung des MK0 SMS 4711; &MK0 4325,"Schlüssel";&MK1 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK1 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK0 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK0Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        ' temp4 starts as Nothing. The VB '&' operator treats Nothing as an empty string, so the
        ' first append yields just the MK0 part, with no leading text.
        Dim temp4 As String

        With MK1Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK0 auf MK1
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Same two-record layout as BuildMK0OutSMS for the tag pair '&amp;MK2'/'&amp;MK3'. The first
    ''' argument follows the password header, and the second is appended under '&amp;MK3' without a
    ''' password.
    ''' </summary>
    Public Shared Function BuildMK2OutSMS(ByVal MK2Out As MK, ByVal MK3Out As MK, ByVal Password As String) As String ' Erstellung des MK2 SMS 4711; &MK2 4325,"Schlüssel";&MK3 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK3 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK2 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK2Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK3Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK2 auf MK3
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Two-record message for '&amp;MK4' and '&amp;MK5'. MK4Out goes behind the password header and
    ''' MK5Out behind its own tag, each as BeaconID,PlainTextName;.
    ''' </summary>
    Public Shared Function BuildMK4OutSMS(ByVal MK4Out As MK, ByVal MK5Out As MK, ByVal Password As String) As String ' Erstellung des MK4 SMS 4711; &MK4 4325,"Schlüssel";&MK5 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK5 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK4 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK4Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK5Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK4 auf MK5
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Two-record message for '&amp;MK6' and '&amp;MK7', built exactly like the MK0/MK1 pair.
    ''' Argument order decides which record lands under which tag.
    ''' </summary>
    Public Shared Function BuildMK6OutSMS(ByVal MK6Out As MK, ByVal MK7Out As MK, ByVal Password As String) As String ' Erstellung des MK6 SMS 4711; &MK6 4325,"Schlüssel";&MK7 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK7 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK6 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK6Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK7Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK6 auf MK7
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Two-record message for '&amp;MK8' and '&amp;MK9'. Only the first record is preceded by the
    ''' password, and both records end with ';'.
    ''' </summary>
    Public Shared Function BuildMK8OutSMS(ByVal MK8Out As MK, ByVal MK9Out As MK, ByVal Password As String) As String ' Erstellung des MK8 SMS 4711; &MK8 4325,"Schlüssel";&MK9 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK9 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK8 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK8Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK9Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK8 auf MK9
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Two-record message for '&amp;MK10' and '&amp;MK11'. The two-digit tags change only the
    ''' header text; the field layout is the same as for the single-digit pairs.
    ''' </summary>
    Public Shared Function BuildMK10OutSMS(ByVal MK10Out As MK, ByVal MK11Out As MK, ByVal Password As String) As String ' Erstellung des MK10 SMS 4711; &MK10 4325,"Schlüssel";&MK11 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK11 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK10 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK10Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK11Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK10 auf MK11
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Two-record message for '&amp;MK12' and '&amp;MK13', in the same BeaconID,PlainTextName;
    ''' layout, with the second tag inserted between the records.
    ''' </summary>
    Public Shared Function BuildMK12OutSMS(ByVal MK12Out As MK, ByVal MK13Out As MK, ByVal Password As String) As String ' Erstellung des MK12 SMS 4711; &MK12 4325,"Schlüssel";&MK13 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK13 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK12 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK12Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK13Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK12 auf MK13
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Two-record message for '&amp;MK14' and '&amp;MK15', the highest tag pair built in this
    ''' class, in the same layout as the other MK pairs.
    ''' </summary>
    Public Shared Function BuildMK14OutSMS(ByVal MK14Out As MK, ByVal MK15Out As MK, ByVal Password As String) As String ' Erstellung des MK14 SMS 4711; &MK14 4325,"Schlüssel";&MK15 2341,"Schlüssel";
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten
        Dim str3 As String = "&MK15 " ' zweite Zeile

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&MK14 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With MK14Out
            str1 &= str2
            str1 &= .BeaconID & temp
            str1 &= .PlainTextName & temp2
            temp3 = str1
        End With

        Dim temp4 As String

        With MK15Out
            temp4 &= temp3
            temp4 &= str3 ' Einfügen der inneren Trennungsstring von MK14 auf MK15
            temp4 &= .BeaconID & temp
            temp4 &= .PlainTextName & temp2
        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Sends phonebook numbers 1 to 6 as one block. The header already holds the block's starting
    ''' slot '1,' after '&amp;KXP ', so the six numbers follow as the second to seventh fields:
    ''' 'pw;&amp;KXP 1,n1,n2,n3,n4,n5,n6;'. BuildKXP7OutSMS and BuildKXP13OutSMS cover slots 7 to 12
    ''' and 13 to 16 the same way.
    ''' </summary>
    Public Shared Function BuildKXP1OutSMS(ByVal KXP1Out As KXP1, ByVal Password As String) As String ' Erstellung des KXP1 SMS
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        ' This header ends with the index and a comma instead of a bare space, so the first number
        ' is appended without a separator of its own.
        str2 = String.Format("{0};&KXP 1,", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXP1Out
            str1 &= str2
            str1 &= .PhoneNumber1 & temp
            str1 &= .PhoneNumber2 & temp
            str1 &= .PhoneNumber3 & temp
            str1 &= .PhoneNumber4 & temp
            str1 &= .PhoneNumber5 & temp
            str1 &= .PhoneNumber6 & temp2
            temp3 = str1

        End With

        ' The copies through temp3 and temp4 do not change the text; the returned string equals
        ' the completed str1.
        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Second phonebook block: the header index 7 followed by PhoneNumber7 to PhoneNumber12, six
    ''' values closed by ';'.
    ''' </summary>
    Public Shared Function BuildKXP7OutSMS(ByVal KXP7Out As KXP7, ByVal Password As String) As String ' Erstellung des KXP7 SMS
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXP 7,", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXP7Out
            str1 &= str2
            str1 &= .PhoneNumber7 & temp
            str1 &= .PhoneNumber8 & temp
            str1 &= .PhoneNumber9 & temp
            str1 &= .PhoneNumber10 & temp
            str1 &= .PhoneNumber11 & temp
            str1 &= .PhoneNumber12 & temp2
            temp3 = str1

        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Last phonebook block and shorter than the other two: the header index 13 followed by only
    ''' four numbers, PhoneNumber13 to PhoneNumber16. Together the three KXP builders cover sixteen
    ''' slots.
    ''' </summary>
    Public Shared Function BuildKXP13OutSMS(ByVal KXP13Out As KXP13, ByVal Password As String) As String ' Erstellung des KXP13 SMS 4142; &KXP 13,112233445566,112233445566,112233445566,112233445566;
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXP 13,", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXP13Out
            str1 &= str2
            str1 &= .PhoneNumber13 & temp
            str1 &= .PhoneNumber14 & temp
            str1 &= .PhoneNumber15 & temp
            str1 &= .PhoneNumber16 & temp2
            temp3 = str1

        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4

    End Function

    ''' <summary>
    ''' Sends a single value, URI1, after the '&amp;KXA1 ' tag and closes it with ';'. No comma is
    ''' used because the block has only one field.
    ''' </summary>
    Public Shared Function BuildKXA1OutSMS(ByVal KXA1Out As KXA1, ByVal Password As String) As String ' Erstellung des KXA1 SMS "4711; &KXA1 116,ESMSMAEDEKT;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXA1 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXA1Out
            str1 &= str2
            str1 &= .URI1 & temp2
            temp3 = str1
        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Same single-field layout as KXA1 but under the '&amp;KXA2 ' tag. It reads the KXA2 record's
    ''' URI1 member, which has the same name as the one in KXA1.
    ''' </summary>
    Public Shared Function BuildKXA2OutSMS(ByVal KXA2Out As KXA2, ByVal Password As String) As String ' Erstellung des KXA2 SMS "4711; &KXA2 116,ESMSMAEDEKT;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXA2 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXA2Out
            str1 &= str2
            str1 &= .URI1 & temp2
            temp3 = str1
        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Sends AlarmReason1 to AlarmReason10 as ten comma-separated values, with the tenth closed by
    ''' ';'. BuildKXC2OutSMS continues the list.
    ''' </summary>
    Public Shared Function BuildKXC1OutSMS(ByVal KXC1Out As KXC1, ByVal Password As String) As String ' Erstellung des KXC1 SMS 4711; &KXC1 112,113,114,213,214,393,394,999,998,997;
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXC1 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXC1Out
            str1 &= str2
            str1 &= .AlarmReason1 & temp
            str1 &= .AlarmReason2 & temp
            str1 &= .AlarmReason3 & temp
            str1 &= .AlarmReason4 & temp
            str1 &= .AlarmReason5 & temp
            str1 &= .AlarmReason6 & temp
            str1 &= .AlarmReason7 & temp
            str1 &= .AlarmReason8 & temp
            str1 &= .AlarmReason9 & temp
            str1 &= .AlarmReason10 & temp2
            temp3 = str1

        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Continues the alarm-reason list with AlarmReason11 to AlarmReason16, then the HTTP, TCP and
    ''' ISM entries: nine values in all, closed by ';'.
    ''' </summary>
    Public Shared Function BuildKXC2OutSMS(ByVal KXC2Out As KXC2, ByVal Password As String) As String ' Erstellung des KXC2 SMS 4711; &KXC2 112,113,114,213,214,393,394,999,998,997;
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXC2 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXC2Out
            str1 &= str2
            str1 &= .AlarmReason11 & temp
            str1 &= .AlarmReason12 & temp
            str1 &= .AlarmReason13 & temp
            str1 &= .AlarmReason14 & temp
            str1 &= .AlarmReason15 & temp
            str1 &= .AlarmReason16 & temp
            str1 &= .AlarmReasonHTTP & temp
            str1 &= .AlarmReasonTCP & temp
            str1 &= .AlarmReasonISM & temp2
            temp3 = str1

        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Sends the five TextClass values, comma-separated in the order written below, with the last
    ''' one closed by ';'.
    ''' </summary>
    Public Shared Function BuildKXDOutSMS(ByVal KXDOut As KXD, ByVal Password As String) As String ' Erstellung des KXD SMS "4142;&KXD 7,19,59,29,40;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXD ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXDOut
            str1 &= str2
            str1 &= .TextClassInformation & temp
            str1 &= .TextClassAutomaticAlarmsAccidents & temp
            str1 &= .TextClassAutomaticAlarmsHoldups & temp
            str1 &= .TextClassWantedAlarmsAccidents & temp
            str1 &= .TextClassWantedAlarmsHoldups & temp2
            temp3 = str1

        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Serializes sixteen entries, one for each index from 1 to 16, each written as
    ''' Autoanswer,IsCenter,CanConfigure. Entries are separated by ';' and the sixteenth is also
    ''' closed by ';', so the message holds 48 values in 16 groups: 'pw;&amp;KXF
    ''' a1,c1,k1;a2,c2,k2;...;a16,c16,k16;'.
    ''' </summary>
    Public Shared Function BuildKXFOutSMS(ByVal KXFOut As KXF, ByVal Password As String) As String ' Erstellung des KXF SMS "4711; &KXF 0,1,1,0,3,1,0,4,1,0,5,1,0,6,1,0,7,1,0,8,1,0,9,1,0,10,1,0,11,1,0,12,1,0,13,1,0,14,1,0,15,1,0,16,1;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile
        ' temp3 equals temp2 and is used only for the final group's terminator, which is the same
        ' character as the group separator.
        Dim temp3 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXF ", Password)

        Dim temp4 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXFOut
            str1 &= str2
            str1 &= .Autoanswer1 & temp
            str1 &= .IsCenter1 & temp
            str1 &= .CanConfigure1 & temp2

            str1 &= .Autoanswer2 & temp
            str1 &= .IsCenter2 & temp
            str1 &= .CanConfigure2 & temp2

            str1 &= .Autoanswer3 & temp
            str1 &= .IsCenter3 & temp
            str1 &= .CanConfigure3 & temp2

            str1 &= .Autoanswer4 & temp
            str1 &= .IsCenter4 & temp
            str1 &= .CanConfigure4 & temp2

            str1 &= .Autoanswer5 & temp
            str1 &= .IsCenter5 & temp
            str1 &= .CanConfigure5 & temp2

            str1 &= .Autoanswer6 & temp
            str1 &= .IsCenter6 & temp
            str1 &= .CanConfigure6 & temp2

            str1 &= .Autoanswer7 & temp
            str1 &= .IsCenter7 & temp
            str1 &= .CanConfigure7 & temp2

            str1 &= .Autoanswer8 & temp
            str1 &= .IsCenter8 & temp
            str1 &= .CanConfigure8 & temp2

            str1 &= .Autoanswer9 & temp
            str1 &= .IsCenter9 & temp
            str1 &= .CanConfigure9 & temp2

            str1 &= .Autoanswer10 & temp
            str1 &= .IsCenter10 & temp
            str1 &= .CanConfigure10 & temp2

            str1 &= .Autoanswer11 & temp
            str1 &= .IsCenter11 & temp
            str1 &= .CanConfigure11 & temp2

            str1 &= .Autoanswer12 & temp
            str1 &= .IsCenter12 & temp
            str1 &= .CanConfigure12 & temp2

            str1 &= .Autoanswer13 & temp
            str1 &= .IsCenter13 & temp
            str1 &= .CanConfigure13 & temp2

            str1 &= .Autoanswer14 & temp
            str1 &= .IsCenter14 & temp
            str1 &= .CanConfigure14 & temp2

            str1 &= .Autoanswer15 & temp
            str1 &= .IsCenter15 & temp
            str1 &= .CanConfigure15 & temp2

            str1 &= .Autoanswer16 & temp
            str1 &= .IsCenter16 & temp
            str1 &= .CanConfigure16 & temp3
            temp4 = str1

        End With

        Return temp4


    End Function

    ''' <summary>
    ''' Serializes the two wait values followed by sixteen DTMF tone slots: eighteen comma-separated
    ''' values closed by ';'. Before writing, any slot holding exactly '0' is replaced by '%', so
    ''' '0' never appears as a slot value; all other contents, including an empty string, are sent
    ''' unchanged.
    ''' </summary>
    Public Shared Function BuildKXGOutSMS(ByVal KXGOut As KXG, ByVal Password As String) As String ' Erstellung des KXG SMS 4711; &KXG 1,0,255,255,255,255,255,255,255,255,255,255,255,255,255,255,255,255;
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXG ", Password)

        Dim temp5 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXGOut
            ' The replacement is written back into the passed record, so a later call finds '%'
            ' and leaves it unchanged. Only the exact string '0' matches, so '00' or ' 0' pass
            ' through. A slot that is Nothing compares like an empty string in VB and is also left
            ' alone.
            If .DTMFToneSlot1 = "0" Then .DTMFToneSlot1 = "%"
            If .DTMFToneSlot2 = "0" Then .DTMFToneSlot2 = "%"
            If .DTMFToneSlot3 = "0" Then .DTMFToneSlot3 = "%"
            If .DTMFToneSlot4 = "0" Then .DTMFToneSlot4 = "%"
            If .DTMFToneSlot5 = "0" Then .DTMFToneSlot5 = "%"
            If .DTMFToneSlot6 = "0" Then .DTMFToneSlot6 = "%"
            If .DTMFToneSlot7 = "0" Then .DTMFToneSlot7 = "%"
            If .DTMFToneSlot8 = "0" Then .DTMFToneSlot8 = "%"
            If .DTMFToneSlot9 = "0" Then .DTMFToneSlot9 = "%"
            If .DTMFToneSlot10 = "0" Then .DTMFToneSlot10 = "%"
            If .DTMFToneSlot11 = "0" Then .DTMFToneSlot11 = "%"
            If .DTMFToneSlot12 = "0" Then .DTMFToneSlot12 = "%"
            If .DTMFToneSlot13 = "0" Then .DTMFToneSlot13 = "%"
            If .DTMFToneSlot14 = "0" Then .DTMFToneSlot14 = "%"
            If .DTMFToneSlot15 = "0" Then .DTMFToneSlot15 = "%"
            If .DTMFToneSlot16 = "0" Then .DTMFToneSlot16 = "%"

        End With

        With KXGOut
            str1 &= str2
            str1 &= .WaitUntilHumanKeyPress & temp
            str1 &= .WaitUntilMachinePlayedTone & temp
            str1 &= .DTMFToneSlot1 & temp
            str1 &= .DTMFToneSlot2 & temp
            str1 &= .DTMFToneSlot3 & temp
            str1 &= .DTMFToneSlot4 & temp
            str1 &= .DTMFToneSlot5 & temp
            str1 &= .DTMFToneSlot6 & temp
            str1 &= .DTMFToneSlot7 & temp
            str1 &= .DTMFToneSlot8 & temp
            str1 &= .DTMFToneSlot9 & temp
            str1 &= .DTMFToneSlot10 & temp
            str1 &= .DTMFToneSlot11 & temp
            str1 &= .DTMFToneSlot12 & temp
            str1 &= .DTMFToneSlot13 & temp
            str1 &= .DTMFToneSlot14 & temp
            str1 &= .DTMFToneSlot15 & temp
            ' The last slot has no trailing comma; the terminator is appended separately.
            str1 &= .DTMFToneSlot16
            str1 &= temp2
            temp5 = str1

        End With

        Dim temp4 As String
        temp4 = temp5

        Return temp4


    End Function

    ''' <summary>
    ''' Serializes twenty comma-separated values: the four slot assignments (SlotSOS,
    ''' SlotLifecheckVoice, SlotGreen, SlotBlack) followed by PrioRedPhoneSlot1 to
    ''' PrioRedPhoneSlot16, closed by ';'.
    ''' </summary>
    Public Shared Function BuildKXVCOutSMS(ByVal KXVCOut As KXVC, ByVal Password As String) As String ' Erstellung des KXVC SMS "4711; &KXVC 0,0,7,8,113,112,111,112,122,132,232,666,222,444,444,555,111;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXVC ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXVCOut
            str1 &= str2
            str1 &= .SlotSOS & temp
            str1 &= .SlotLifecheckVoice & temp
            str1 &= .SlotGreen & temp
            str1 &= .SlotBlack & temp
            str1 &= .PrioRedPhoneSlot1 & temp
            str1 &= .PrioRedPhoneSlot2 & temp
            str1 &= .PrioRedPhoneSlot3 & temp
            str1 &= .PrioRedPhoneSlot4 & temp
            str1 &= .PrioRedPhoneSlot5 & temp
            str1 &= .PrioRedPhoneSlot6 & temp
            str1 &= .PrioRedPhoneSlot7 & temp
            str1 &= .PrioRedPhoneSlot8 & temp
            str1 &= .PrioRedPhoneSlot9 & temp
            str1 &= .PrioRedPhoneSlot10 & temp
            str1 &= .PrioRedPhoneSlot11 & temp
            str1 &= .PrioRedPhoneSlot12 & temp
            str1 &= .PrioRedPhoneSlot13 & temp
            str1 &= .PrioRedPhoneSlot14 & temp
            str1 &= .PrioRedPhoneSlot15 & temp
            str1 &= .PrioRedPhoneSlot16 & temp2
            temp3 = str1

        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Serializes nineteen Prio,Type,Lang groups: the sixteen SMS phone slots in order, then HTTP,
    ''' TCP and the ISM gateway. Groups are separated by ';' and the last is also closed by ';', so
    ''' the message holds 57 values: 'pw;&amp;KXS p1,t1,l1;...;pI,tI,lI;'.
    ''' </summary>
    Public Shared Function BuildKXSOutSMS(ByVal KXSOut As KXS, ByVal Password As String) As String ' Erstellung des KXS SMS 4711; &KXS 0,0,1,8,0,0,7,1,0,0,6,3,4,1,2,1,4,5,0,8,2,0,9,2,0,1,3;
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile
        Dim temp3 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXS ", Password)

        Dim temp4 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXSOut
            str1 &= str2
            str1 &= .PrioSMSPhone1 & temp
            str1 &= .TypeSMSPhone1 & temp
            str1 &= .LangSMSPhone1 & temp2
            str1 &= .PrioSMSPhone2 & temp
            str1 &= .TypeSMSPhone2 & temp
            str1 &= .LangSMSPhone2 & temp2
            str1 &= .PrioSMSPhone3 & temp
            str1 &= .TypeSMSPhone3 & temp
            str1 &= .LangSMSPhone3 & temp2
            str1 &= .PrioSMSPhone4 & temp
            str1 &= .TypeSMSPhone4 & temp
            str1 &= .LangSMSPhone4 & temp2
            str1 &= .PrioSMSPhone5 & temp
            str1 &= .TypeSMSPhone5 & temp
            str1 &= .LangSMSPhone5 & temp2
            str1 &= .PrioSMSPhone6 & temp
            str1 &= .TypeSMSPhone6 & temp
            str1 &= .LangSMSPhone6 & temp2
            str1 &= .PrioSMSPhone7 & temp
            str1 &= .TypeSMSPhone7 & temp
            str1 &= .LangSMSPhone7 & temp2
            str1 &= .PrioSMSPhone8 & temp
            str1 &= .TypeSMSPhone8 & temp
            str1 &= .LangSMSPhone8 & temp2
            str1 &= .PrioSMSPhone9 & temp
            str1 &= .TypeSMSPhone9 & temp
            str1 &= .LangSMSPhone9 & temp2
            str1 &= .PrioSMSPhone10 & temp
            str1 &= .TypeSMSPhone10 & temp
            str1 &= .LangSMSPhone10 & temp2
            str1 &= .PrioSMSPhone11 & temp
            str1 &= .TypeSMSPhone11 & temp
            str1 &= .LangSMSPhone11 & temp2
            str1 &= .PrioSMSPhone12 & temp
            str1 &= .TypeSMSPhone12 & temp
            str1 &= .LangSMSPhone12 & temp2
            str1 &= .PrioSMSPhone13 & temp
            str1 &= .TypeSMSPhone13 & temp
            str1 &= .LangSMSPhone13 & temp2
            str1 &= .PrioSMSPhone14 & temp
            str1 &= .TypeSMSPhone14 & temp
            str1 &= .LangSMSPhone14 & temp2
            str1 &= .PrioSMSPhone15 & temp
            str1 &= .TypeSMSPhone15 & temp
            str1 &= .LangSMSPhone15 & temp2
            str1 &= .PrioSMSPhone16 & temp
            str1 &= .TypeSMSPhone16 & temp
            str1 &= .LangSMSPhone16 & temp2
            str1 &= .PrioHttp1 & temp
            str1 &= .TypeHttp1 & temp
            str1 &= .LangHttp1 & temp2
            str1 &= .PrioTCP & temp
            str1 &= .TypeTCP & temp
            str1 &= .LangTCP & temp2
            str1 &= .PrioISMGateway1 & temp
            str1 &= .TypeISMGateway1 & temp
            str1 &= .LangISMGateway1 & temp3
            temp4 = str1

        End With

        Dim temp5 As String
        temp5 = temp4

        Return temp5


    End Function

    ''' <summary>
    ''' Sends only the SMSTemplate value after '&amp;KXT ', followed by ';'.
    ''' </summary>
    Public Shared Function BuildKXTOutSMS(ByVal KXTOut As KXT, ByVal Password As String) As String ' Erstellung des KXT SMS "4711; &KXT 0;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXT ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXTOut
            str1 &= str2
            str1 &= .SMSTemplate & temp2
            temp3 = str1
        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function

    ''' <summary>
    ''' Serializes eight comma-separated values: the three panic-button behaviour settings followed
    ''' by PanicButtonSerNumber1 to PanicButtonSerNumber5, closed by ';'.
    ''' </summary>
    Public Shared Function BuildKXBOutSMS(ByVal KXBOut As KXB, ByVal Password As String) As String ' Erstellung des KXB SMS "4711; &KXB 0,1,1,0,0,0;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp As String = "," ' Trennungszeichen
        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&KXB ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With KXBOut
            str1 &= str2
            str1 &= .ReactToPanicButtons & temp
            str1 &= .HowToReactToPanicButtons & temp
            str1 &= .ForwardPanicButtonBatteryEmpty & temp
            str1 &= .PanicButtonSerNumber1 & temp
            str1 &= .PanicButtonSerNumber2 & temp
            str1 &= .PanicButtonSerNumber3 & temp
            str1 &= .PanicButtonSerNumber4 & temp
            str1 &= .PanicButtonSerNumber5 & temp2
            temp3 = str1
        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4

    End Function

    ''' <summary>
    ''' Sends a single value, PINInsideDevice, under '&amp;GP1 ' and closes it with ';'. The leading
    ''' Password argument is the header value, and the PIN is the value sent in the body.
    ''' </summary>
    Public Shared Function BuildGP1OutSMS(ByVal GP1Out As GP1, ByVal Password As String) As String ' Erstellung des GP1 SMS "4711; &GP1 5rt7Zv;"
        Dim str1 As String = "" ' Dialogtext lang
        Dim str2 As String = "" ' Kopfdaten

        Dim temp2 As String = ";" ' Ende der Eingabe / Dialogzeile

        str2 = String.Format("{0};&GP1 ", Password)

        Dim temp3 As String ' Zwischenspeicher für den ersten Dialog (eingabestring 1)

        With GP1Out
            str1 &= str2
            str1 &= .PINInsideDevice & temp2
            temp3 = str1
        End With

        Dim temp4 As String
        temp4 = temp3

        Return temp4


    End Function


End Class
